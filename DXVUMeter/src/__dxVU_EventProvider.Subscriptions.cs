/*
 * Bridges COM connection-point events to .NET delegates, one COM sink per subscription. The first
 * add_* call runs Init, which uses the container passed to the constructor to find the connection
 * point for the GUID of __dxVU. Each add_* call then advises a new __dxVU_SinkHelper, stores the
 * returned cookie and the single delegate in it, and appends it to a shared list. Each remove_*
 * call unadvises the first helper holding an equal delegate of its kind, and once the last helper
 * is gone it releases the connection point so a later add starts over through Init. Every add and
 * remove holds lock(this) while reading or changing the shared fields.
 */
#pragma warning disable 1591

namespace DXVUMeter {
    using System;
    using System.Runtime.InteropServices;

    internal sealed partial class __dxVU_EventProvider : __dxVU_Event, IDisposable
    {
        /// <summary>
        /// Set only by the constructor and read only by Init, so the container must stay usable
        /// until the first subscription is made.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One helper per advised sink, each carrying its cookie and exactly one non-null delegate.
        /// It is null before the first add and again after the last removal.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value means "not connected". The add_* methods test it to decide whether Init
        /// must run first, and the remove_* methods set it back to null after the final Unadvise.
        /// </summary>
        private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only while m_ConnectionPoint is null and under the caller's lock. If
        /// FindConnectionPoint throws, the field is not assigned, so the next add_* call tries Init
        /// again.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.UCOMIConnectionPoint connectionPoint = null;
            System.Guid eventsInterfaceId = typeof(__dxVU).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsInterfaceId, out connectionPoint);
            m_ConnectionPoint = connectionPoint;

            // A new list is needed here because the last removal sets the list to null along with
            // the connection point.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        #region IDisposable

        public void Dispose()
        {
            // Runs before SuppressFinalize, so finalization is suppressed only if Disconnect
            // returns without throwing.
            Disconnect();
            System.GC.SuppressFinalize(this);
        }
        #endregion

        #region __dxVU_Event Members

        /// <summary>
        /// Adding the same handler twice advises two separate sinks. That produces two helpers and
        /// needs two remove_MouseUp calls to undo.
        /// </summary>
        public void add_MouseUp(__dxVU_MouseUpEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper is never added to the list. After a first-time
                // Init, the connection point stays set and the list stays empty.
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The helper's other delegate fields stay null, so the remove_* methods for other
                // events skip it through their null checks.
                sinkHelper.m_MouseUpDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removing a handler that was never added, or removing it when nothing is subscribed,
        /// finds no match and does nothing.
        /// </summary>
        public void remove_MouseUp(__dxVU_MouseUpEventHandler eventToRemove)
        {
            lock (this) {
                // The count is taken once before the loop. That is safe only because the loop
                // breaks right after RemoveAt and never reads the list again.
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                    m_aEventSinkHelpers[i];

                    // Delegate Equals compares the method and the target, so a new delegate built
                    // from the same method and object matches. Only the first matching helper is
                    // removed.
                    if (null != sinkHelper.m_MouseUpDelegate && sinkHelper.m_MouseUpDelegate.Equals(eventToRemove)) {
                        // The helper leaves the list before Unadvise. If Unadvise throws, the list
                        // no longer tracks that sink.
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // helperCount counts helpers for all events, not just MouseUp. With two
                        // Click helpers and one MouseUp helper it is 3, so the connection stays.
                        // Teardown happens only when this was the sole helper of any kind.
                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Advise uses the same shared connection point as the other add_* methods, so Init runs at
        /// most once per connected period.
        /// </summary>
        public void add_MouseMove(__dxVU_MouseMoveEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_MouseMoveDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Handlers of other event types are never inspected, because their helpers keep
        /// m_MouseMoveDelegate null.
        /// </summary>
        public void remove_MouseMove(__dxVU_MouseMoveEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                    m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_MouseMoveDelegate && sinkHelper.m_MouseMoveDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// A null newEvent is still advised and stored. Its helper has no non-null delegate, so no
        /// remove_* method can ever match it.
        /// </summary>
        public void add_MouseDown(__dxVU_MouseDownEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_MouseDownDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// When two equal MouseDown delegates were added, the one added first sits at the lower
        /// index and is removed first.
        /// </summary>
        public void remove_MouseDown(__dxVU_MouseDownEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                    m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_MouseDownDelegate && sinkHelper.m_MouseDownDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// The cookie returned by Advise is the only handle later used to Unadvise this sink, so it
        /// must be stored before the helper joins the list.
        /// </summary>
        public void add_DblClick(__dxVU_DblClickEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_DblClickDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// When the last subscription of any kind is removed, the whole connection point is
        /// released, not just the DblClick sink.
        /// </summary>
        public void remove_DblClick(__dxVU_DblClickEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                    m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_DblClickDelegate && sinkHelper.m_DblClickDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Because the whole body runs under the lock, a concurrent remove_* cannot null the list
        /// between Init and Add.
        /// </summary>
        public void add_Click(__dxVU_ClickEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ClickDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// For example, with a single Click helper, helperCount is 1. After Unadvise the connection
        /// point is released and both fields return to null.
        /// </summary>
        public void remove_Click(__dxVU_ClickEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                    m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_ClickDelegate && sinkHelper.m_ClickDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Each peak-values subscription gets its own sink, so every advised sink has its own entry
        /// in the shared list.
        /// </summary>
        public void add_PeakValues(__dxVU_PeakValuesEventHandler newEvent)
        {
            lock (this)
            {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_PeakValuesDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// When it matches, the removed helper's cookie is passed to Unadvise on the connection
        /// point that issued it, because the connection point is reset only after that call.
        /// </summary>
        public void remove_PeakValues(__dxVU_PeakValuesEventHandler eventToRemove)
        {
            lock (this)
            {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                        m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_PeakValuesDelegate && sinkHelper.m_PeakValuesDelegate.Equals(eventToRemove))
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Its sink is registered through the same connection point as the mouse, click and peak
        /// events, since Init looks up only one interface GUID.
        /// </summary>
        public void add_StateChanged(__dxVU_StateChangedEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_StateChangedDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Releasing the connection point happens before the fields are nulled. If ReleaseComObject
        /// throws, m_aEventSinkHelpers keeps an empty list while the connection point is still set.
        /// </summary>
        public void remove_StateChanged(__dxVU_StateChangedEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                        m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_StateChangedDelegate && sinkHelper.m_StateChangedDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// The pattern here is the same as in add_MouseUp. Init runs only when there is no live
        /// connection point.
        /// </summary>
        public void add_Error(__dxVU_ErrorEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_ErrorDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Removing an Error handler while other event handlers remain leaves the connection and
        /// the other helpers untouched.
        /// </summary>
        public void remove_Error(__dxVU_ErrorEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                        m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_ErrorDelegate && sinkHelper.m_ErrorDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// The helper is appended last, so it can be matched by remove_SavedBytes only after Advise
        /// has succeeded.
        /// </summary>
        public void add_SavedBytes(__dxVU_SavedBytesEventHandler newEvent)
        {
            lock (this) {
                if (null == m_ConnectionPoint)
                    Init();

                __dxVU_SinkHelper sinkHelper = new __dxVU_SinkHelper();
                int cookie = 0;
                m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_SavedBytesDelegate = newEvent;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// If nothing is connected, helperCount is 0 and the loop body never runs.
        /// </summary>
        public void remove_SavedBytes(__dxVU_SavedBytesEventHandler eventToRemove)
        {
            lock (this) {
                int helperCount = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;

                for (int i = 0; i < helperCount; i++) {
                    __dxVU_SinkHelper sinkHelper = (__dxVU_SinkHelper)
                        m_aEventSinkHelpers[i];

                    if (null != sinkHelper.m_SavedBytesDelegate && sinkHelper.m_SavedBytesDelegate.Equals(eventToRemove)) {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (helperCount <= 1) {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        #endregion

        /// <summary>
        /// The cast throws InvalidCastException unless container implements
        /// UCOMIConnectionPointContainer. No connection point is looked up until the first add_*
        /// call.
        /// </summary>
        public __dxVU_EventProvider(object container)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)container;
        }
    }
}
