/*
 * Bridges a COM component's connection-point events to .NET delegates. The constructor only stores
 * the connection point container. The first add_ call runs Init, which looks up the connection
 * point and creates the helper list. Every add_ method advises one new __CMain_SinkHelper that
 * carries a single delegate and keeps its cookie. Each remove_ method unadvises the first helper
 * whose matching delegate equals the argument. When the last helper of any event type goes, the
 * connection point is released and both fields are nulled, so a later add starts over; all adds
 * and removes lock on this instance.
 */
namespace DXVUMeter3
{
	internal sealed partial class __CMain_EventProvider : global::DXVUMeter3.__CMain_Event, System.IDisposable
	{
		/// <summary>
		/// Set once by the constructor and kept for the provider's lifetime; Init asks it for the
		/// connection point each time the point has been released.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPointContainer m_ConnectionPointContainer;

		/// <summary>
		/// Holds one entry per successful add_ call, for every event type together, in advise
		/// order. It is null before the first add and again after the last remove.
		/// </summary>
		private System.Collections.ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Null until Init runs and again after the last helper is removed; the add_ methods test
		/// it to decide whether Init is needed.
		/// </summary>
		private System.Runtime.InteropServices.UCOMIConnectionPoint m_ConnectionPoint;

		/// <summary>
		/// Called under the lock only from the add_ methods, and only when m_ConnectionPoint is
		/// null. Replacing the list with an empty one loses nothing, because the list is only
		/// nulled together with the connection point.
		/// </summary>
		private void Init()
		{
			System.Runtime.InteropServices.UCOMIConnectionPoint eventInterfaceConnectionPoint = null;
			// Interface ID of the component's event interface.
			System.Guid interface_guid = typeof(__CMain).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref interface_guid, out eventInterfaceConnectionPoint);
			this.m_ConnectionPoint = eventInterfaceConnectionPoint;
			this.m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		public void add_eDisplayBars(__CMain_eDisplayBarsEventHandler eDisplayBarsDelegate)
		{
			// Locking on this makes the lazy Init, the list and the connection point change
			// together across concurrent add and remove calls.
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				// Each subscription gets its own sink and its own Advise cookie, so adding the
				// same delegate twice advises twice and needs two removes.
				__CMain_SinkHelper eventSinkHelper = new __CMain_SinkHelper();
				int cookie = 0;
				// If Advise throws, the helper is never added to the list, so the list holds no
				// entry without a cookie.
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_eDisplayBarsDelegate = eDisplayBarsDelegate;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void remove_eDisplayBars(__CMain_eDisplayBarsEventHandler eDisplayBarsDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// The list is null before any add or after the last remove; count 0 skips the
				// search, so removing a delegate that was never added does nothing.
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do
					{
						__CMain_SinkHelper eventSinkHelper = (__CMain_SinkHelper)m_aEventSinkHelpers[index];
						// Sinks made for other events leave this field null, so only sinks from
						// add_eDisplayBars can match. Delegate Equals compares target and method,
						// and the loop stops at the first hit.
						if (eventSinkHelper.m_eDisplayBarsDelegate != null && eventSinkHelper.m_eDisplayBarsDelegate.Equals(eDisplayBarsDelegate))
						{
							// Taken out of the list before Unadvise, so the list no longer holds
							// this sink even if Unadvise throws.
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							// count was read before RemoveAt and covers helpers of every event
							// type, so 1 here means the list is now empty. Example: with two
							// helpers, removing one sees count 2 and keeps the connection;
							// removing the other sees count 1 and releases it.
							if (count <= 1)
							{
								// Releases the runtime callable wrapper of the connection point;
								// nulling both fields afterwards lets the next add_ call run Init
								// again.
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
					while (index < count);
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void add_ePeakValues(__CMain_ePeakValuesEventHandler ePeakValuesDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__CMain_SinkHelper eventSinkHelper = new __CMain_SinkHelper();
				int cookie = 0;
				// Same pattern as add_eDisplayBars: one advised sink per delegate, kept with its
				// cookie for the matching remove.
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_ePeakValuesDelegate = ePeakValuesDelegate;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void remove_ePeakValues(__CMain_ePeakValuesEventHandler ePeakValuesDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do
					{
						__CMain_SinkHelper eventSinkHelper = (__CMain_SinkHelper)m_aEventSinkHelpers[index];
						// Only sinks created by add_ePeakValues have this field set, so handlers
						// of other events are never removed here.
						if (eventSinkHelper.m_ePeakValuesDelegate != null && eventSinkHelper.m_ePeakValuesDelegate.Equals(ePeakValuesDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							// The last helper overall was just removed, even if it was the only
							// peak-values one among several of other events being already gone.
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
					while (index < count);
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void add_eRaiseErrHandler(__CMain_eRaiseErrHandlerEventHandler eRaiseErrHandlerDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__CMain_SinkHelper eventSinkHelper = new __CMain_SinkHelper();
				int cookie = 0;
				// Advise happens before the delegate is stored, so a failed Advise leaves no
				// half-filled helper in the list.
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_eRaiseErrHandlerDelegate = eRaiseErrHandlerDelegate;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void remove_eRaiseErrHandler(__CMain_eRaiseErrHandlerEventHandler eRaiseErrHandlerDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do
					{
						__CMain_SinkHelper eventSinkHelper = (__CMain_SinkHelper)m_aEventSinkHelpers[index];
						// Matches on the error-handler field only; the other delegate fields of
						// this sink stay null.
						if (eventSinkHelper.m_eRaiseErrHandlerDelegate != null && eventSinkHelper.m_eRaiseErrHandlerDelegate.Equals(eRaiseErrHandlerDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
					while (index < count);
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void add_eStopRecording(__CMain_eStopRecordingEventHandler eStopRecordingDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__CMain_SinkHelper eventSinkHelper = new __CMain_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_eStopRecordingDelegate = eStopRecordingDelegate;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void remove_eStopRecording(__CMain_eStopRecordingEventHandler eStopRecordingDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do
					{
						__CMain_SinkHelper eventSinkHelper = (__CMain_SinkHelper)m_aEventSinkHelpers[index];
						// Only the first equal delegate is removed; a second subscription of the
						// same handler stays advised.
						if (eventSinkHelper.m_eStopRecordingDelegate != null && eventSinkHelper.m_eStopRecordingDelegate.Equals(eStopRecordingDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
					while (index < count);
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void add_eStopPlaying(__CMain_eStopPlayingEventHandler eStopPlayingDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__CMain_SinkHelper eventSinkHelper = new __CMain_SinkHelper();
				int cookie = 0;
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_eStopPlayingDelegate = eStopPlayingDelegate;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void remove_eStopPlaying(__CMain_eStopPlayingEventHandler eStopPlayingDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do
					{
						__CMain_SinkHelper eventSinkHelper = (__CMain_SinkHelper)m_aEventSinkHelpers[index];
						// Matches sinks created by add_eStopPlaying; an unmatched delegate leaves
						// the list and connection unchanged.
						if (eventSinkHelper.m_eStopPlayingDelegate != null && eventSinkHelper.m_eStopPlayingDelegate.Equals(eStopPlayingDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
					while (index < count);
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void add_eSavedBytes(__CMain_eSavedBytesEventHandler eSavedBytesDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__CMain_SinkHelper eventSinkHelper = new __CMain_SinkHelper();
				int cookie = 0;
				// The cookie written here is the only value Unadvise later accepts for this sink.
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				eventSinkHelper.m_eSavedBytesDelegate = eSavedBytesDelegate;
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		public void remove_eSavedBytes(__CMain_eSavedBytesEventHandler eSavedBytesDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				int index = 0;
				if (0 < count)
				{
					do
					{
						__CMain_SinkHelper eventSinkHelper = (__CMain_SinkHelper)m_aEventSinkHelpers[index];
						// Matches sinks created by add_eSavedBytes and stops at the first equal
						// delegate.
						if (eventSinkHelper.m_eSavedBytesDelegate != null && eventSinkHelper.m_eSavedBytesDelegate.Equals(eSavedBytesDelegate))
						{
							m_aEventSinkHelpers.RemoveAt(index);
							m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
							if (count <= 1)
							{
								System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
								m_ConnectionPoint = null;
								m_aEventSinkHelpers = null;
							}
							break;
						}
						index++;
					}
					while (index < count);
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Stores the container without contacting it; the cast throws InvalidCastException if the
		/// object does not expose UCOMIConnectionPointContainer.
		/// </summary>
		public __CMain_EventProvider(object connectionPointContainer_in)
		{
			m_ConnectionPointContainer = (System.Runtime.InteropServices.UCOMIConnectionPointContainer)connectionPointContainer_in;
		}

		/// <summary>
		/// Calls Disconnect first, then tells the runtime not to call a finalizer for this already
		/// disposed instance.
		/// </summary>
		public void Dispose()
		{
			Disconnect();
			System.GC.SuppressFinalize(this);
		}
	}
}
