/*
 * Declares the IDispatch event interface of the same object. Its six methods deliver the
 * saved-file size, stop of playing, stop of recording, errors, peak-value arrays and left/right
 * bar values. Each method has a handler delegate with a matching parameter list. Dispatch is by
 * DispId, not by declaration order.
 */
namespace DXVUMeter3 {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    /// <summary>
    /// Handler types are kept out of COM with ComVisible(false); each mirrors the ref parameters of
    /// the like-named interface method.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void __CMain_eDisplayBarsEventHandler(
                    [In()] [Out()] ref int l,
                    [In()] [Out()] ref int r);

    [ComVisibleAttribute(false)]
    public delegate void __CMain_ePeakValuesEventHandler(
                    [In()] [Out()] ref Array Values,
                    [In()] [Out()] ref int FromPos,
                    [In()] [Out()] ref int ToPos);

    [ComVisibleAttribute(false)]
    public delegate void __CMain_eRaiseErrHandlerEventHandler(
                    [In()] [Out()] ref int Number,
                    [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Message);

    [ComVisibleAttribute(false)]
    public delegate void __CMain_eSavedBytesEventHandler(
                    [In()] [Out()] ref double FileSize);

    [ComVisibleAttribute(false)]
    public delegate void __CMain_eStopPlayingEventHandler();

    [ComVisibleAttribute(false)]
    public delegate void __CMain_eStopRecordingEventHandler();

    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [GuidAttribute("16FC383C-F0A9-4E36-B59A-0A3C9A3C9BDE")]
    [ComImport()]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    public interface __CMain {

        /// <summary>
        /// InterfaceIsIDispatch routes calls through IDispatch::Invoke using IDs 1 to 6.
        /// PreserveSig keeps each signature as declared, with no HRESULT-to-exception mapping.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void eSavedBytes(
                        [In()] [Out()] ref double FileSize);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void eStopPlaying();

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void eStopRecording();

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void eRaiseErrHandler(
                        [In()] [Out()] ref int Number,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Message);

        /// <summary>
        /// Values arrives as a SAFEARRAY wrapped in System.Array, so its rank, bounds and element
        /// type must be checked at run time. FromPos and ToPos share names with the parameters of
        /// DoRender.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void ePeakValues(
                        [In()] [Out()] ref System.Array Values,
                        [In()] [Out()] ref int FromPos,
                        [In()] [Out()] ref int ToPos);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void eDisplayBars(
                        [In()] [Out()] ref int l,
                        [In()] [Out()] ref int r);
    }
}
