namespace DXVUMeter3
{
	internal sealed partial class __CMain_EventProvider
	{
		/// <summary>
		/// The __CMain_Event events, each kept by the add_ and remove_ methods of the other half.
		/// </summary>
		event __CMain_eDisplayBarsEventHandler __CMain_Event.eDisplayBars { add { add_eDisplayBars(value); } remove { remove_eDisplayBars(value); } }
		event __CMain_ePeakValuesEventHandler __CMain_Event.ePeakValues { add { add_ePeakValues(value); } remove { remove_ePeakValues(value); } }
		event __CMain_eRaiseErrHandlerEventHandler __CMain_Event.eRaiseErrHandler { add { add_eRaiseErrHandler(value); } remove { remove_eRaiseErrHandler(value); } }
		event __CMain_eStopRecordingEventHandler __CMain_Event.eStopRecording { add { add_eStopRecording(value); } remove { remove_eStopRecording(value); } }
		event __CMain_eStopPlayingEventHandler __CMain_Event.eStopPlaying { add { add_eStopPlaying(value); } remove { remove_eStopPlaying(value); } }
		event __CMain_eSavedBytesEventHandler __CMain_Event.eSavedBytes { add { add_eSavedBytes(value); } remove { remove_eSavedBytes(value); } }

		~__CMain_EventProvider()
		{
			Disconnect();
		}

		/// <summary>
		/// What Dispose and the finalizer do: unadvise every sink still connected and release the
		/// connection point. Errors are dropped, as a finalizer must not throw.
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
				foreach (__CMain_SinkHelper eventSinkHelper in m_aEventSinkHelpers)
				{
					m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);
				}
				System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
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
