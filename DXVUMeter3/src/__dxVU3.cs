/*
 * Declares the IDispatch event interface of dxVU3 together with a handler delegate for each of its
 * nine events. The events are saved bytes, error, state change, peak values, click, double-click,
 * and mouse down, move and up. The error, peak-value and saved-bytes events carry the same
 * parameter lists as eRaiseErrHandler, ePeakValues and eSavedBytes on __CMain, though the byte
 * count is named Bytes here. Each delegate is a separate type, so handlers with identical shapes
 * still need distinct delegate instances.
 */
namespace DXVUMeter3 {
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_ClickEventHandler();

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_DblClickEventHandler();

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_ErrorEventHandler(
                    [In()] [Out()] ref int Number,
                    [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Message);

    /// <summary>
    /// The three mouse delegates share one signature. Button and Shift arrive as 16-bit shorts, and
    /// the pointer position arrives as single-precision x and y.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_MouseDownEventHandler(
                    [In()] [Out()] ref short Button,
                    [In()] [Out()] ref short Shift,
                    [In()] [Out()] ref float x,
                    [In()] [Out()] ref float y);

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_MouseMoveEventHandler(
                    [In()] [Out()] ref short Button,
                    [In()] [Out()] ref short Shift,
                    [In()] [Out()] ref float x,
                    [In()] [Out()] ref float y);

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_MouseUpEventHandler(
                    [In()] [Out()] ref short Button,
                    [In()] [Out()] ref short Shift,
                    [In()] [Out()] ref float x,
                    [In()] [Out()] ref float y);

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_PeakValuesEventHandler(
                    [In()] [Out()] ref Array Values,
                    [In()] [Out()] ref int FromPos,
                    [In()] [Out()] ref int ToPos);

    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_SavedBytesEventHandler(
                    [In()] [Out()] ref double Bytes);

    /// <summary>
    /// NewState is typed with the StateConstants enumeration rather than a raw integer.
    /// </summary>
    [ComVisibleAttribute(false)]
    public delegate void __dxVU3_StateChangedEventHandler(
                    [In()] [Out()] ref StateConstants NewState);

    [GuidAttribute("EC4506F4-1C06-41C9-9158-7A0D2F7856C3")]
    [ComImport()]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibTypeAttribute(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface __dxVU3 {

        /// <summary>
        /// DispIds run 1 to 9 in declaration order here, unlike the delegate list above. Sinks are
        /// matched by ID, so reordering these methods leaves binding intact, but renumbering them
        /// breaks it.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void SavedBytes(
                        [In()] [Out()] ref double Bytes);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void Error(
                        [In()] [Out()] ref int Number,
                        [In()] [Out()] [MarshalAs(UnmanagedType.BStr)] ref string Message);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void StateChanged(
                        [In()] [Out()] ref StateConstants NewState);

        /// <summary>
        /// As in __CMain, Values is a SAFEARRAY surfaced as System.Array, and its bounds need not
        /// start at zero.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void PeakValues(
                        [In()] [Out()] ref System.Array Values,
                        [In()] [Out()] ref int FromPos,
                        [In()] [Out()] ref int ToPos);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void Click();

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void DblClick();

        /// <summary>
        /// Like the mouse delegates, each mouse method passes all four values by reference in both
        /// directions.
        /// </summary>
        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        void MouseDown(
                        [In()] [Out()] ref short Button,
                        [In()] [Out()] ref short Shift,
                        [In()] [Out()] ref float x,
                        [In()] [Out()] ref float y);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        void MouseMove(
                        [In()] [Out()] ref short Button,
                        [In()] [Out()] ref short Shift,
                        [In()] [Out()] ref float x,
                        [In()] [Out()] ref float y);

        [MethodImplAttribute(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        void MouseUp(
                        [In()] [Out()] ref short Button,
                        [In()] [Out()] ref short Shift,
                        [In()] [Out()] ref float x,
                        [In()] [Out()] ref float y);
    }
}
