/*
 * Declares the managed side of a COM component: a packed WAVE file header struct, several
 * int-backed enums, and the coclass CMainClass, whose members all have their bodies in the COM
 * object. Each method is extern with InternalCall and a DispId, so the runtime forwards calls to
 * the object registered under the class Guid. Every method parameter is passed by reference in
 * both directions, so callers must supply variables and may read back values the component writes.
 * Events from the component's source interface reach managed handlers through the event members at
 * the end of the class.
 */
namespace DXVUMeter3
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	
	/// <summary>
	/// Sequential layout with Pack=4 keeps declaration order, and the shorts sit in adjacent pairs,
	/// so no padding is added and the struct is 44 bytes (5×4 + 2+2+4+4+2+2 + 4+4), the size of the
	/// canonical RIFF/WAVE header.
	/// </summary>
	[Guid("3B2C2373-F4BA-4451-BCC3-154033CCDEAE")]
	[StructLayout(LayoutKind.Sequential, Pack=4)]
	public struct FileHeader
	{
		public int dwRiff;
		
		/// <summary>
		/// Under the RIFF format this counts the bytes after the first eight, so it is the total
		/// file length minus 8.
		/// </summary>
		public int dwFileSize;
		
		public int dwWave;
		
		public int dwFormat;
		
		public int dwFormatLength;
		
		/// <summary>
		/// These six fields form the WAVE format block; by the standard nBlockAlign is nChannels ×
		/// wBitsPerSample / 8 (stereo 16-bit gives 4) and nAvgBytesPerSec is nSamplesPerSec ×
		/// nBlockAlign (44100 × 4 = 176400).
		/// </summary>
		public short wFormatTag;
		
		public short nChannels;
		
		public int nSamplesPerSec;
		
		public int nAvgBytesPerSec;
		
		public short nBlockAlign;
		
		public short wBitsPerSample;
		
		public int dwData;
		
		/// <summary>
		/// Holds the byte count of the sample data that follows the header.
		/// </summary>
		public int dwDataLength;
	}
	
	[Guid("CA7C9740-80F7-4BEC-8B5C-9E0E68A9AF51")]
	public enum OrientationConstants : int
	{
		/// <summary>
		/// Members take the implicit values 0 and 1.
		/// </summary>
		ocVertical,
		ocHorizontal,
	}
	
	[Guid("CBFE6A32-8DBB-4298-8958-0BEBCBB49A92")]
	public enum QualityConstants : int
	{
		/// <summary>
		/// Each of the twelve members is a distinct single bit from 1 to 2048, so several can be
		/// OR-ed into one int mask, e.g. 4 | 1024 = 1028.
		/// </summary>
		qc11M08 = 1,
		qc11S08 = 2,
		qc11M16 = 4,
		qc11S16 = 8,
		qc22M08 = 16,
		qc22S08 = 32,
		qc22M16 = 64,
		qc22S16 = 128,
		qc44M08 = 256,
		qc44S08 = 512,
		qc44M16 = 1024,
		qc44S16 = 2048,
	}
	
	[Guid("EA5CDED2-7F73-4379-9042-81B3A2D3126E")]
	public enum ReturnTimeFormatConstants : int
	{
		rtfcSimple,
		rtfcFull,
	}
	
	[Guid("7D034094-A5E2-4836-8AC7-9DBCAC08BBD1")]
	public enum SoundDriverTypeConstants : int
	{
		sdtcOutput,
		sdtcInput,
	}
	
	[Guid("894848B0-4CB6-4C85-AA1F-109CADCC7715")]
	public enum StateConstants : int
	{
		/// <summary>
		/// Values run 0 to 5 in declared order.
		/// </summary>
		scIdle,
		scRunning,
		scSaving,
		scStopSaving,
		scPlaying,
		scStopPlaying,
	}
	
	[Guid("B982318D-D049-45E6-80E5-C600209DEA47")]
	public enum StyleConstants : int
	{
		scvu,
		scOsc,
	}
	
	/// <summary>
	/// With ComImport and ClassInterface None there is no managed implementation; constructing
	/// CMainClass makes the runtime create the COM object by this Guid.
	/// </summary>
	[ComImport()]
	[Guid("B3BD1C02-8205-45CA-8F8B-9F576D064D4C")]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("DXVUMeter3.__CMain\0\0")]
	public class CMainClass : _CMain, CMain, __CMain_Event
	{
		
		/// <summary>
		/// String parameters are marshaled as BSTRs both ways, so the component can replace the
		/// caller's strings.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809365)]
		public virtual extern void SetPreferences([In, Out, MarshalAs(UnmanagedType.BStr)] ref string CurFormat, [In, Out] ref short mStyle, [In, Out] ref float Calibration, [In, Out] ref bool DisableRendering, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string FileName, [In, Out] ref short NumVUs);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809367)]
		public virtual extern void ResetD3DRenderEngine();
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809368)]
		public virtual extern void UnloadObjects();
		
		/// <summary>
		/// The window handle travels as a 32-bit int, and the colors as uint values aliased to
		/// OLE_COLOR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		public virtual extern bool InitD3DRenderEngine([In, Out] ref int hWnd, [In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint LeftColor, [In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint RightColor, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string BackImage, [In, Out] ref bool DrawGrid, [In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint BackColor);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809370)]
		public virtual extern void CtrlResize();
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809373)]
		public virtual extern void RenderWaveForm([In, Out] ref int FromPos, [In, Out] ref int ToPos, [In, Out] ref int EOB);
		
		/// <summary>
		/// Reset and IsClosing fall back to false when omitted; SecondHalf must always be supplied.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809376)]
		public virtual extern void SaveDXBuffer([In, Out] ref bool SecondHalf, [In, Out, Optional, DefaultParameterValue(false)] ref bool Reset, [In, Out, Optional, DefaultParameterValue(false)] ref bool IsClosing);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809378)]
		public virtual extern bool InitDXCapture([In, Out] ref int Q, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string sQ, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string SoundDriverID);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809379)]
		public virtual extern bool InitDXPlay([In, Out] ref int hWnd, [In, Out, MarshalAs(UnmanagedType.BStr)] ref string SoundDriverID);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809381)]
		public virtual extern bool CloseStream();
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809382)]
		public virtual extern bool CreateStream();
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809383)]
		public virtual extern void InitRenderResolution([In, Out, Optional] ref bool IsPlaying);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809384)]
		public virtual extern bool DoRender([In, Out] ref int FromPos, [In, Out] ref int ToPos);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809385)]
		public virtual extern void HandleDXEvent([In, Out] ref int eventid);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809386)]
		public virtual extern void UnsetDXCaptureEvents();
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809387)]
		public virtual extern void UnsetDXPlayEvents();
		
		/// <summary>
		/// SrcObj is marshaled as an IDispatch pointer, so the object passed must be visible to
		/// COM.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809388)]
		public virtual extern void SetDXCaptureEvents([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object SrcObj);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809389)]
		public virtual extern void SetDXPlayEvents([In, Out, MarshalAs(UnmanagedType.IDispatch)] ref object SrcObj);
		
		/// <summary>
		/// The result comes back as an untyped System.Array, so callers must cast its elements
		/// themselves.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809390)]
		public virtual extern System.Array GetSavedTime([In, Out] ref short TimeFormat);
		
		/// <summary>
		/// The __CMain_Event events, connected by the runtime through __CMain_EventProvider.
		/// </summary>
		public virtual extern event __CMain_eDisplayBarsEventHandler eDisplayBars;
		public virtual extern event __CMain_ePeakValuesEventHandler ePeakValues;
		public virtual extern event __CMain_eRaiseErrHandlerEventHandler eRaiseErrHandler;
		public virtual extern event __CMain_eStopRecordingEventHandler eStopRecording;
		public virtual extern event __CMain_eStopPlayingEventHandler eStopPlaying;
		public virtual extern event __CMain_eSavedBytesEventHandler eSavedBytes;
	}
}
