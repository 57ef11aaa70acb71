/*
 * Keeps the managed events of __dxVU3_Event in step with the control's COM connection point. Every
 * add and remove runs under a lock on the provider. The first add looks up the connection point,
 * each add advises one new sink helper holding one delegate and its cookie, and each remove
 * unadvises the first matching helper. The nine event accessors share the private Add and Remove,
 * which differ per event only in which helper field a lambda writes or reads. Dispose or the
 * finalizer unadvises whatever helpers remain.
 */
namespace DXVUMeter3
{
	using System.Runtime.InteropServices;

	/// <summary>
	/// Connects the handlers of __dxVU3_Event to the control's connection point for __dxVU3 the
	/// way __CMain_EventProvider does: each added handler gets its own sink helper and cookie, and
	/// removing the last one releases the connection point.
	/// </summary>
	internal sealed class __dxVU3_EventProvider : global::DXVUMeter3.__dxVU3_Event, System.IDisposable
	{
		private UCOMIConnectionPointContainer m_ConnectionPointContainer;

		private System.Collections.ArrayList m_aEventSinkHelpers;

		/// <summary>
		/// Null while no sink is advised. Add tests it to decide whether Init must run first.
		/// </summary>
		private UCOMIConnectionPoint m_ConnectionPoint;

		public __dxVU3_EventProvider(object connectionPointContainer_in)
		{
			m_ConnectionPointContainer = (UCOMIConnectionPointContainer)connectionPointContainer_in;
		}

		private void Init()
		{
			UCOMIConnectionPoint eventInterfaceConnectionPoint = null;
			System.Guid interface_guid = typeof(__dxVU3).GUID;
			m_ConnectionPointContainer.FindConnectionPoint(ref interface_guid, out eventInterfaceConnectionPoint);
			m_ConnectionPoint = eventInterfaceConnectionPoint;
			m_aEventSinkHelpers = new System.Collections.ArrayList();
		}

		/// <summary>
		/// Advises a new sink helper, whose one delegate field set fills.
		/// </summary>
		private void Add(System.Action<__dxVU3_SinkHelper> set)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// True on the first add, and on the first add after Remove has released the
				// connection point.
				if (m_ConnectionPoint == null)
				{
					Init();
				}
				__dxVU3_SinkHelper eventSinkHelper = new __dxVU3_SinkHelper();
				int cookie = 0;
				// If Advise throws, the helper never reaches the list, so no later Remove or
				// Disconnect will unadvise it.
				m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
				eventSinkHelper.m_dwCookie = cookie;
				set(eventSinkHelper);
				m_aEventSinkHelpers.Add(eventSinkHelper);
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Unadvises the first sink helper whose delegate field, read by get, equals eventDelegate.
		/// </summary>
		private void Remove(System.Func<__dxVU3_SinkHelper, System.Delegate> get, System.Delegate eventDelegate)
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				// This is the size before any removal. The loop breaks right after RemoveAt, so it
				// never reads an index past the shrunk list.
				int count = m_aEventSinkHelpers == null ? 0 : m_aEventSinkHelpers.Count;
				for (int index = 0; index < count; index++)
				{
					__dxVU3_SinkHelper eventSinkHelper = (__dxVU3_SinkHelper)m_aEventSinkHelpers[index];
					// A helper made for another event returns null from get and is skipped. Equals
					// on delegates matches the same target and method.
					if (get(eventSinkHelper) != null && get(eventSinkHelper).Equals(eventDelegate))
					{
						m_aEventSinkHelpers.RemoveAt(index);
						m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
						// With count 1 the list is now empty. For example, removing the only
						// PeakValues handler unadvises it, releases the connection point and nulls
						// both fields, so the next add runs Init again.
						if (count <= 1)
						{
							Marshal.ReleaseComObject(m_ConnectionPoint);
							m_ConnectionPoint = null;
							m_aEventSinkHelpers = null;
						}
						break;
					}
				}
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}

		/// <summary>
		/// Each add stores value in one field of a fresh helper, and each remove reads that field
		/// back, so adding the same handler twice needs two removes.
		/// </summary>
		public event __dxVU3_MouseUpEventHandler MouseUp { add { Add(h => h.m_MouseUpDelegate = value); } remove { Remove(h => h.m_MouseUpDelegate, value); } }
		public event __dxVU3_MouseMoveEventHandler MouseMove { add { Add(h => h.m_MouseMoveDelegate = value); } remove { Remove(h => h.m_MouseMoveDelegate, value); } }
		public event __dxVU3_MouseDownEventHandler MouseDown { add { Add(h => h.m_MouseDownDelegate = value); } remove { Remove(h => h.m_MouseDownDelegate, value); } }
		public event __dxVU3_DblClickEventHandler DblClick { add { Add(h => h.m_DblClickDelegate = value); } remove { Remove(h => h.m_DblClickDelegate, value); } }
		public event __dxVU3_ClickEventHandler Click { add { Add(h => h.m_ClickDelegate = value); } remove { Remove(h => h.m_ClickDelegate, value); } }
		public event __dxVU3_PeakValuesEventHandler PeakValues { add { Add(h => h.m_PeakValuesDelegate = value); } remove { Remove(h => h.m_PeakValuesDelegate, value); } }
		public event __dxVU3_StateChangedEventHandler StateChanged { add { Add(h => h.m_StateChangedDelegate = value); } remove { Remove(h => h.m_StateChangedDelegate, value); } }
		public event __dxVU3_ErrorEventHandler Error { add { Add(h => h.m_ErrorDelegate = value); } remove { Remove(h => h.m_ErrorDelegate, value); } }
		public event __dxVU3_SavedBytesEventHandler SavedBytes { add { Add(h => h.m_SavedBytesDelegate = value); } remove { Remove(h => h.m_SavedBytesDelegate, value); } }

		public void Dispose()
		{
			Disconnect();
			// Keeps the garbage collector from calling Disconnect a second time through the
			// finalizer.
			System.GC.SuppressFinalize(this);
		}

		~__dxVU3_EventProvider()
		{
			Disconnect();
		}

		/// <summary>
		/// Unadvises every sink still connected and releases the connection point. Errors are
		/// dropped, as a finalizer must not throw.
		/// </summary>
		private void Disconnect()
		{
			System.Threading.Monitor.Enter(this);
			try
			{
				if (m_ConnectionPoint == null)
				{
					return;
				}
				foreach (__dxVU3_SinkHelper eventSinkHelper in m_aEventSinkHelpers)
				{
					m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
				}
				Marshal.ReleaseComObject(m_ConnectionPoint);
			}
			catch (System.Exception)
			{
			}
			finally
			{
				System.Threading.Monitor.Exit(this);
			}
		}
	}
}
