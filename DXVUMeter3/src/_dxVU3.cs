/*
 * Declares the managed view of the meter control's dual COM interface, through which callers start
 * and stop recording, playback and the VU display, pick a sound driver and read or set the meter's
 * colours and layout. Every member is supplied by the runtime, which turns each call into an
 * early-bound vtable call or a late-bound Invoke on the DispId. Most settable properties are
 * read-only in C# and have a companion set_ method that takes the value by reference, so a setting
 * is read as X but written as set_X(ref v). The start and stop methods come in pairs, and State
 * can only be read.
 */
namespace DXVUMeter3
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Dual dispatch interface of the meter control. The DispIds, not member order or names,
    /// identify each call to the COM object, so a getter and setter sharing one DispId must keep
    /// it; renumbering breaks late-bound calls.
    /// </summary>
    [ComImport, Guid("E6A90292-040E-4CC7-85A6-7D3325260991"), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    public interface _dxVU3
    {
        /// <summary>
        /// Member order here fixes the vtable layout for early-bound calls, so members must not be
        /// reordered, inserted or removed even though the DispIds are out of sequence.
        /// </summary>
        [DispId(0x60030039), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void PlayBackPause();
        /// <summary>
        /// Getter and setter of one property share DispId 0x68030038; the 0x6803 prefix marks
        /// property accessors and 0x6003 plain methods throughout this interface.
        /// </summary>
        [DispId(0x68030038)]
        double PlayBackPos { [DispId(0x68030038), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// A C# property setter cannot take its value by reference, so the write half of this
        /// in/out property is a separate method. Pass a variable, not a literal, and expect the
        /// control to be able to overwrite it when the call returns.
        /// </summary>
        [DispId(0x68030038), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_PlayBackPos([In, Out] ref double p0);
        /// <summary>
        /// Read-only: no set_ method exists under this DispId, so the duration can only be queried.
        /// </summary>
        [DispId(0x68030037)]
        double PlayBackDuration { [DispId(0x68030037), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// Takes and returns nothing, so anything the reset changes has to be read back through the
        /// properties.
        /// </summary>
        [DispId(0x6003003b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ResetEngine();
        /// <summary>
        /// The uint holds an OLE_COLOR, so a System.Drawing.Color must first be converted, for
        /// example with ColorTranslator.ToOle cast to uint, and then passed by reference to
        /// set_BackgroundColor.
        /// </summary>
        [DispId(0x68030036)]
        uint BackgroundColor { [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_BackgroundColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// Typed as a 16-bit short, so a count outside -32768 to 32767 cannot even be passed to
        /// set_NumVUs.
        /// </summary>
        [DispId(0x68030035)]
        short NumVUs { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030035)] get; }
        [DispId(0x68030035), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_NumVUs([In, Out] ref short p0);
        /// <summary>
        /// Comes back as a BSTR that the marshaller copies into a managed string and frees, so the
        /// caller has nothing to release.
        /// </summary>
        [DispId(0x68030034)]
        string Version { [DispId(0x68030034), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// No PreserveSig is declared, so a failing HRESULT from this call, or from any other
        /// member here, surfaces as an exception rather than a return value.
        /// </summary>
        [DispId(0x6003003c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartVU();
        [DispId(0x6003003d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopVU();
        /// <summary>
        /// Both arguments are optional by-ref parameters with defaults 0 and false; from C# they
        /// still need variables when passed, since ref parameters cannot take the defaults
        /// implicitly before C# 4 COM omission.
        /// </summary>
        [DispId(0x6003003e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StartRecording([In, Out, Optional, DefaultParameterValue(0)] ref int Seconds, [In, Out, Optional, DefaultParameterValue(false)] ref bool Overwrite);
        [DispId(0x6003003f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopRecording();
        /// <summary>
        /// Unlike the recording options, this flag is passed by value and in only, so a literal
        /// works and the caller's variable is never written back.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030040)]
        void StartPlaying([In, Optional] bool PlayLooped);
        [DispId(0x60030041), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void StopPlaying();
        /// <summary>
        /// The enum is a 32-bit value in COM; set_Orientation passes it by reference, so cast an
        /// int only to a value the control defines.
        /// </summary>
        [DispId(0x68030033)]
        OrientationConstants Orientation { [DispId(0x68030033), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        [DispId(0x68030033), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_Orientation([In, Out] ref OrientationConstants p0);
        /// <summary>
        /// Despite its name it takes no argument and returns nothing, and it uses a plain method id
        /// rather than a property id.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030060)]
        void GetFileQuality();
        [DispId(0x68030032)]
        QualityConstants Quality { [DispId(0x68030032), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        [DispId(0x68030032), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_Quality([In, Out] ref QualityConstants p0);
        [DispId(0x68030031)]
        StyleConstants Style { [DispId(0x68030031), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        [DispId(0x68030031), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_Style([In, Out] ref StyleConstants p0);
        /// <summary>
        /// Read-only: there is neither a setter nor a set_ method, so the control alone changes it.
        /// </summary>
        [DispId(0x68030030)]
        StateConstants State { [DispId(0x68030030), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// FileName, SoundDriver, Calibration and DrawGrid are the only properties with an ordinary
        /// setter. Its value is marshalled in only, here as a BSTR, so plain assignment works.
        /// </summary>
        [DispId(0x6803002f)]
        string FileName { [DispId(0x6803002f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)][DispId(0x6803002f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// The setter is declared ahead of the getter here, unlike the other properties; the order
        /// is part of the vtable and must stay as it is.
        /// </summary>
        [DispId(0x6803002e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_EnableRendering([In, Out] ref bool p0);
        /// <summary>
        /// The getter under the same DispId as the set_EnableRendering method just above; reading
        /// and writing go to the same id.
        /// </summary>
        [DispId(0x6803002e)]
        bool EnableRendering { [DispId(0x6803002e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// A string, separate from the OLE_COLOR BackgroundColor. Its set_ method passes the string
        /// by reference as a BSTR, so the caller's variable may be replaced by what the control
        /// leaves in it.
        /// </summary>
        [DispId(0x6803002d)]
        string Background { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803002d)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x6803002d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_Background([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        /// <summary>
        /// Six OLE_COLOR properties follow, an ON and an OFF colour for red, green and yellow, each
        /// with a by-ref set_ companion under its own DispId.
        /// </summary>
        [DispId(0x6803002c)]
        uint RedOFF { [DispId(0x6803002c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x6803002c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RedOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x6803002b)]
        uint RedON { [DispId(0x6803002b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x6803002b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_RedON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x6803002a)]
        uint GreenOFF { [DispId(0x6803002a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x6803002a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_GreenOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030029)]
        uint GreenON { [DispId(0x68030029), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030029), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_GreenON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030028)]
        uint YellowOFF { [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_YellowOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030027)]
        uint YellowON { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030027)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030027), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_YellowON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// A getter with a parameter, so C# sees it as a method. The result is a SAFEARRAY
        /// delivered as System.Array; check its rank and element type before casting. TimeFormat is
        /// in/out and may be rewritten.
        /// </summary>
        [DispId(0x68030026), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        Array get_SavedTime([In, Out] ref ReturnTimeFormatConstants TimeFormat);
        /// <summary>
        /// Read-only driver count; SoundDriver and the three indexed getters below take int values
        /// whose accepted range is decided by the control.
        /// </summary>
        [DispId(0x68030025)]
        int SoundDriversCount { [DispId(0x68030025), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// Ordinary get and set with an in-only int, so a driver is chosen by plain assignment.
        /// </summary>
        [DispId(0x68030024)]
        int SoundDriver { [DispId(0x68030024), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x68030024), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// The index is passed by value and in only; the name arrives as a BSTR that the marshaller
        /// converts and frees.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030023)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SoundDriverName([In] int idx);
        [DispId(0x68030022), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        SoundDriverTypeConstants get_SoundDriverType([In] int idx);
        [DispId(0x68030021), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SoundDriverDescription([In] int idx);
        /// <summary>
        /// Single precision, with an in-only setter, so it can be assigned directly.
        /// </summary>
        [DispId(0x68030020)]
        float Calibration { [DispId(0x68030020), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x68030020), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        [DispId(0x6803001f)]
        bool DrawGrid { [DispId(0x6803001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x6803001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
    }
}
