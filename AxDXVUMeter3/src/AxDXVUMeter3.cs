using System.ComponentModel;
#if AXHOST_STANDIN
using AxHost = AxHostStandIn.AxHost;
#else
using AxHost = System.Windows.Forms.AxHost;
#endif
using System;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using DXVUMeter3;


namespace AxDXVUMeter3
{
	/// <summary>
	/// The GUID here must match the one passed to the base constructor, or the designer and the
	/// runtime would create different components.
	/// </summary>
	[DefaultEvent("SavedBytes"), DesignTimeVisible(true), AxHost.ClsidAttribute("{a6a11587-895e-493f-87a8-7409dfd29e65}")]
	public class AxdxVU3 : AxHost
	{
		/// <summary>
		/// Set only by AttachInterfaces. While it is null, every property and method throws
		/// InvalidActiveXStateException, naming the member and whether it was a get, a set or a
		/// call.
		/// </summary>
		private DXVUMeter3._dxVU3 ocx = null;

		private AxdxVU3EventMulticaster eventMulticaster = null;

		private AxHost.ConnectionPointCookie cookie = null;

		/// <summary>
		/// AxHost creates the component from this class ID. The component is not usable until the
		/// handle is created and AttachInterfaces has run.
		/// </summary>
		public AxdxVU3()
			: base("a6a11587-895e-493f-87a8-7409dfd29e65")
		{
		}

		/// <summary>
		/// These properties are hidden from designer serialization, so they are read from the live
		/// component and never written into the form's code.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027127)]
		public virtual double PlayBackDuration
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("PlayBackDuration", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.PlayBackDuration;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027124)]
		public virtual string Version
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Version;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027120)]
		public virtual StateConstants CtlState
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("CtlState", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.State;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027119)]
		public virtual string FileName
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.FileName;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FileName", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.FileName = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027109)]
		public virtual int SoundDriversCount
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SoundDriversCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.SoundDriversCount;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027108)]
		public virtual int SoundDriver
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SoundDriver", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.SoundDriver;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("SoundDriver", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.SoundDriver = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027104)]
		public virtual float Calibration
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Calibration", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.Calibration;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Calibration", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.Calibration = value;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1745027103)]
		public virtual bool DrawGrid
		{
			get
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DrawGrid", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return ocx.DrawGrid;
			}
			set
			{
				if (ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DrawGrid", AxHost.ActiveXInvokeKind.PropertySet);
				}
				ocx.DrawGrid = value;
			}
		}

		/// <summary>
		/// Events that would clash with Control's own MouseUp, MouseMove, MouseDown and Click are
		/// renamed with an Event suffix. DblClick keeps its name.
		/// </summary>
		public event __dxVU3_MouseUpEventHandler MouseUpEvent;

		public event __dxVU3_MouseMoveEventHandler MouseMoveEvent;

		public event __dxVU3_MouseDownEventHandler MouseDownEvent;

		public event EventHandler DblClick;

		public event EventHandler ClickEvent;

		public event __dxVU3_PeakValuesEventHandler PeakValues;

		public event __dxVU3_StateChangedEventHandler StateChanged;

		public event __dxVU3_ErrorEventHandler Error;

		public event __dxVU3_SavedBytesEventHandler SavedBytes;

		/// <summary>
		/// idx is passed through unchecked. SoundDriversCount gives the number of drivers, and the
		/// range the component accepts is up to it.
		/// </summary>
		public virtual string get_SoundDriverDescription(int idx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_SoundDriverDescription", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_SoundDriverDescription(idx);
		}

		public virtual SoundDriverTypeConstants get_SoundDriverType(int idx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_SoundDriverType", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_SoundDriverType(idx);
		}

		public virtual string get_SoundDriverName(int idx)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_SoundDriverName", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.get_SoundDriverName(idx);
		}

		/// <summary>
		/// The returned array is not copied or checked here.
		/// </summary>
		public virtual Array get_SavedTime(ref ReturnTimeFormatConstants timeFormat)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_SavedTime", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// timeFormat is passed by reference and may come back changed. The result is an
			// untyped Array whose element type and rank are whatever the component returns.
			return ocx.get_SavedTime(ref timeFormat);
		}

		/// <summary>
		/// The colour, background, rendering, style, quality and orientation settings are exposed
		/// only as get_ methods, so this wrapper gives no way to set them.
		/// </summary>
		public virtual Color get_YellowON()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_YellowON", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			// The component reports colours as OLE colour values. GetColorFromOleColor turns them
			// into System.Drawing colours, so callers never see the raw number.
			return AxHost.GetColorFromOleColor(ocx.YellowON);
		}

		public virtual Color get_YellowOFF()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_YellowOFF", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(ocx.YellowOFF);
		}

		public virtual Color get_GreenON()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_GreenON", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(ocx.GreenON);
		}

		public virtual Color get_GreenOFF()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_GreenOFF", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(ocx.GreenOFF);
		}

		public virtual Color get_RedON()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_RedON", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(ocx.RedON);
		}

		public virtual Color get_RedOFF()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_RedOFF", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(ocx.RedOFF);
		}

		public virtual string get_Background()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Background", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Background;
		}

		public virtual bool get_EnableRendering()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_EnableRendering", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.EnableRendering;
		}

		public virtual StyleConstants get_Style()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Style", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Style;
		}

		public virtual QualityConstants get_Quality()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Quality", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Quality;
		}

		public virtual void GetFileQuality()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GetFileQuality", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.GetFileQuality();
		}

		public virtual OrientationConstants get_Orientation()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_Orientation", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.Orientation;
		}

		public virtual void StopPlaying()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("StopPlaying", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StopPlaying();
		}

		/// <summary>
		/// When playLooped is omitted, it takes the default false.
		/// </summary>
		public virtual void StartPlaying([Optional] bool playLooped)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("StartPlaying", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StartPlaying(playLooped);
		}

		public virtual void StopRecording()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("StopRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StopRecording();
		}

		/// <summary>
		/// Both arguments are passed by reference, so the component may write back to the caller's
		/// variables. When they are omitted, the defaults are 0 and false.
		/// </summary>
		public virtual void StartRecording([Optional] ref int seconds, [Optional] ref bool overwrite)
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("StartRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StartRecording(ref seconds, ref overwrite);
		}

		public virtual void StopVU()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("StopVU", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StopVU();
		}

		public virtual void StartVU()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("StartVU", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.StartVU();
		}

		public virtual short get_NumVUs()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_NumVUs", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.NumVUs;
		}

		public virtual Color get_BackgroundColor()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_BackgroundColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(ocx.BackgroundColor);
		}

		public virtual void ResetEngine()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ResetEngine", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.ResetEngine();
		}

		public virtual double get_PlayBackPos()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_PlayBackPos", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return ocx.PlayBackPos;
		}

		public virtual void PlayBackPause()
		{
			if (ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("PlayBackPause", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			ocx.PlayBackPause();
		}

		protected override void CreateSink()
		{
			try
			{
				// The multicaster gets this wrapper so that it can call back into the internal
				// RaiseOn methods below.
				eventMulticaster = new AxdxVU3EventMulticaster(this);
				// The multicaster must exist before the cookie, because the connection point hands
				// the component's events to it. If connecting fails, the error is dropped and none
				// of the public events ever fire.
				cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(__dxVU3));
			}
			catch (Exception)
			{
			}
		}

		protected override void DetachSink()
		{
			try
			{
				// Disconnect stops the component's events from reaching the multicaster. Any
				// exception is dropped, including the one raised when CreateSink never set the
				// cookie.
				cookie.Disconnect();
			}
			catch (Exception)
			{
			}
		}

		protected override void AttachInterfaces()
		{
			try
			{
				// If the cast fails, the exception is dropped and ocx stays null, so every later
				// member call throws InvalidActiveXStateException instead of reaching the
				// component.
				ocx = (_dxVU3)GetOcx();
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// These methods are called by the multicaster when the component raises an event. Each one
		/// forwards the original sender and event object unchanged.
		/// </summary>
		internal void RaiseOnMouseUpEvent(object sender, __dxVU3_MouseUpEvent e)
		{
			// If no handler is attached, the event is ignored.
			if (this.MouseUpEvent != null)
			{
				this.MouseUpEvent(sender, e);
			}
		}

		internal void RaiseOnMouseMoveEvent(object sender, __dxVU3_MouseMoveEvent e)
		{
			if (this.MouseMoveEvent != null)
			{
				this.MouseMoveEvent(sender, e);
			}
		}

		internal void RaiseOnMouseDownEvent(object sender, __dxVU3_MouseDownEvent e)
		{
			if (this.MouseDownEvent != null)
			{
				this.MouseDownEvent(sender, e);
			}
		}

		internal void RaiseOnDblClick(object sender, System.EventArgs e)
		{
			if (this.DblClick != null)
			{
				this.DblClick(sender, e);
			}
		}

		internal void RaiseOnClickEvent(object sender, System.EventArgs e)
		{
			if (this.ClickEvent != null)
			{
				this.ClickEvent(sender, e);
			}
		}

		internal void RaiseOnPeakValues(object sender, __dxVU3_PeakValuesEvent e)
		{
			if (this.PeakValues != null)
			{
				this.PeakValues(sender, e);
			}
		}

		internal void RaiseOnStateChanged(object sender, __dxVU3_StateChangedEvent e)
		{
			if (this.StateChanged != null)
			{
				this.StateChanged(sender, e);
			}
		}

		internal void RaiseOnError(object sender, __dxVU3_ErrorEvent e)
		{
			if (this.Error != null)
			{
				this.Error(sender, e);
			}
		}

		internal void RaiseOnSavedBytes(object sender, __dxVU3_SavedBytesEvent e)
		{
			if (this.SavedBytes != null)
			{
				this.SavedBytes(sender, e);
			}
		}
	}
	/// <summary>
	/// The mouse event classes keep the values the component sends. button and shift are short
	/// codes, and x and y are floats in the component's own units, not converted to Windows Forms
	/// types.
	/// </summary>
	public class __dxVU3_MouseUpEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;

		public __dxVU3_MouseUpEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public delegate void __dxVU3_MouseUpEventHandler(object sender, __dxVU3_MouseUpEvent e);

	public class __dxVU3_MouseMoveEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;

		public __dxVU3_MouseMoveEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public delegate void __dxVU3_MouseMoveEventHandler(object sender, __dxVU3_MouseMoveEvent e);
	public class __dxVU3_MouseDownEvent
	{
		public short button;
		public short shift;
		public float x;
		public float y;

		public __dxVU3_MouseDownEvent(short button, short shift, float x, float y)
		{
			this.button = button;
			this.shift = shift;
			this.x = x;
			this.y = y;
		}
	}

	public delegate void __dxVU3_MouseDownEventHandler(object sender, __dxVU3_MouseDownEvent e);

	/// <summary>
	/// values is the untyped array the component supplied. fromPos and toPos are passed on as
	/// received, and nothing here checks them against the array's bounds.
	/// </summary>
	public class __dxVU3_PeakValuesEvent
	{
		/// <summary>
		/// The caller receives the same array object, so any changes made to it are seen by every
		/// handler.
		/// </summary>
		public Array values;
		public int fromPos;
		public int toPos;

		public __dxVU3_PeakValuesEvent(Array values, int fromPos, int toPos)
		{
			this.values = values;
			this.fromPos = fromPos;
			this.toPos = toPos;
		}
	}

	public delegate void __dxVU3_PeakValuesEventHandler(object sender, __dxVU3_PeakValuesEvent e);

	public class __dxVU3_StateChangedEvent
	{
		public StateConstants newState;

		public __dxVU3_StateChangedEvent(StateConstants newState)
		{
			this.newState = newState;
		}
	}

	public delegate void __dxVU3_StateChangedEventHandler(object sender, __dxVU3_StateChangedEvent e);

	/// <summary>
	/// number and message come from the component as they are. This error is not turned into a .NET
	/// exception.
	/// </summary>
	public class __dxVU3_ErrorEvent
	{
		public int number;
		public string message;

		public __dxVU3_ErrorEvent(int number, string message)
		{
			this.number = number;
			this.message = message;
		}
	}

	public delegate void __dxVU3_ErrorEventHandler(object sender, __dxVU3_ErrorEvent e);

	/// <summary>
	/// The byte count is a double, so totals beyond the range of int still fit.
	/// </summary>
	public class __dxVU3_SavedBytesEvent
	{
		public double bytes;

		public __dxVU3_SavedBytesEvent(double bytes)
		{
			this.bytes = bytes;
		}
	}

	public delegate void __dxVU3_SavedBytesEventHandler(object sender, __dxVU3_SavedBytesEvent e);
}
