/*
 * Declares the COM dual interface through which managed code drives the native DXVUMeter3 object.
 * It covers preferences, a Direct3D render engine bound to a window handle, DirectX capture and
 * playback, streams, waveform rendering and buffer saving. Each method is an InternalCall stub, so
 * the runtime forwards the call to the COM object and no managed body exists. Every parameter is
 * passed by reference in both directions, so the object may rewrite the caller's variables.
 */
namespace DXVUMeter3 {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// The flags hide the interface from type browsers and mark it dual, non-extensible and
    /// callable through IDispatch.
    /// </summary>
    [ComConversionLossAttribute()]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [GuidAttribute("DDDE2665-2AB9-48F8-87E5-79D24A0ACAB1")]
    [ComImport()]
    public interface _CMain {

        /// <summary>
        /// Managed calls on this dual interface go through vtable slots in declaration order, so
        /// reordering methods breaks binding; the DispId values serve IDispatch callers. With no
        /// PreserveSig, a failing HRESULT surfaces as an exception.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        void SetPreferences(
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string CurFormat,
                        [In()] [Out()] ref short mStyle,
                        [In()] [Out()] ref float Calibration,
                        [In()] [Out()] ref bool DisableRendering,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string FileName,
                        [In()] [Out()] ref short NumVUs);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        void ResetD3DRenderEngine();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        void UnloadObjects();

        /// <summary>
        /// hWnd is a 32-bit int, and each colour uses the OLE_COLOR alias carried as uint; the bool
        /// result comes back as the COM return value, not the HRESULT.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        bool InitD3DRenderEngine(
                        [In()] [Out()] ref int hWnd,
                        [In()] [Out()] [ComAliasName("stdole.OLE_COLOR")] ref uint LeftColor,
                        [In()] [Out()] [ComAliasName("stdole.OLE_COLOR")] ref uint RightColor,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string BackImage,
                        [In()] [Out()] ref bool DrawGrid,
                        [In()] [Out()] [ComAliasName("stdole.OLE_COLOR")] ref uint BackColor);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        void CtrlResize();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809373)]
        void RenderWaveForm(
                        [In()] [Out()] ref int FromPos,
                        [In()] [Out()] ref int ToPos,
                        [In()] [Out()] ref int EOB);
        
        /// <summary>
        /// Reset and IsClosing are optional with a default of false, so C# callers of this imported
        /// COM method may omit them.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809376)]
        void SaveDXBuffer(
                        [In()] [Out()] ref bool SecondHalf,
                        [In()] [Out()] [Optional()] [DefaultParameterValue(false)] ref bool Reset,
                        [In()] [Out()] [Optional()] [DefaultParameterValue(false)] ref bool IsClosing);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809378)]
        bool InitDXCapture(
                        [In()] [Out()] ref int Q,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string sQ,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string SoundDriverID);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809379)]
        bool InitDXPlay(
                        [In()] [Out()] ref int hWnd,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string SoundDriverID);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809381)]
        bool CloseStream();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809382)]
        bool CreateStream();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809383)]
        void InitRenderResolution(
                        [In()] [Out()] [Optional()] ref bool IsPlaying);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809384)]
        bool DoRender(
                        [In()] [Out()] ref int FromPos,
                        [In()] [Out()] ref int ToPos);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809385)]
        void HandleDXEvent(
                        [In()] [Out()] ref int eventid);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809386)]
        void UnsetDXCaptureEvents();

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809387)]
        void UnsetDXPlayEvents();

        /// <summary>
        /// SrcObj is marshalled as an IDispatch pointer, so the object passed must be exposable
        /// through IDispatch.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809388)]
        void SetDXCaptureEvents(
                        [In()] [Out()] [MarshalAs(UnmanagedType.IDispatch)] ref object SrcObj);

        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809389)]
        void SetDXPlayEvents(
                        [In()] [Out()] [MarshalAs(UnmanagedType.IDispatch)] ref object SrcObj);

        /// <summary>
        /// The result is a SAFEARRAY surfaced as System.Array, so rank, bounds and element type are
        /// known only at run time; check GetLowerBound rather than assume zero-based indexing.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [DispId(1610809390)]
        Array GetSavedTime(
                        [In()] [Out()] ref short TimeFormat);
    }
}
