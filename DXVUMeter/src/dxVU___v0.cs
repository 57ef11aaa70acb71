/*
 * Declares the managed view of a COM object that records, plays and meters audio, exposing VU
 * display colours, orientation, style, resolution, quality, file name, state and sound driver
 * queries. The runtime binds each member to the object's vtable by its position in the interface,
 * so the order of declarations, including the leading gap, is part of the contract. Most
 * properties are written as get_/set_ method pairs with SpecialName, and their setters take the
 * value by reference. A few are plain C# properties instead.
 */
namespace DXVUMeter
{

    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// The Guid must match the interface identifier the COM object answers to when queried.
    /// TypeLibType 0x10 is the hidden flag of TypeLibTypeFlags.
    /// </summary>
    [ComImport, Guid("7BE87881-E673-4866-8650-99920D85FADF"), TypeLibType(0x10)]
    public interface dxVU___v0
    {
        /// <summary>
        /// Stands in for the vtable slots that come before the first real member, so that
        /// get_BackgroundColor lands on the right slot. Removing or moving it shifts every later
        /// call onto a different native method.
        /// </summary>
        [SpecialName]
        void _VtblGap7_485();
        /// <summary>
        /// A getter and its setter share one DispId, as the two halves of one COM property. Colours
        /// travel as OLE_COLOR in a uint.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006F)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_BackgroundColor();
        /// <summary>
        /// The value is passed by reference with In and Out, so the marshaler hands it to the
        /// object and copies it back afterwards. Callers must pass a variable, not a literal.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006F)]
        void set_BackgroundColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// The number of meters is a 16-bit short here, so values beyond short's range cannot be
        /// passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006E)]
        short get_NumVUs();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006E)]
        void set_NumVUs([In, Out] ref short p0);
        /// <summary>
        /// Read-only; the string comes back as a BSTR and is marshaled to a managed string.
        /// </summary>
        [DispId(0x6803006D)]
        string Version { [DispId(0x6803006D), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Declared without parameters or a result; any failure reported by the object surfaces as
        /// an exception rather than a return value.
        /// </summary>
        [DispId(0x60030070), MethodImpl(MethodImplOptions.InternalCall)]
        void StartVU();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030071)]
        void StopVU();
        /// <summary>
        /// Seconds is marked Optional in the type information but is still a ref int in this
        /// signature.
        /// </summary>
        [DispId(0x60030072), MethodImpl(MethodImplOptions.InternalCall)]
        void StartRecording([In, Out, Optional] ref int Seconds);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030073)]
        void StopRecording();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030074)]
        void StartPlaying([In, Out, Optional] ref bool PlayLooped);
        [DispId(0x60030075), MethodImpl(MethodImplOptions.InternalCall)]
        void StopPlaying();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006C)]
        OrientationConstants get_Orientation();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006C)]
        void set_Orientation([In, Out] ref OrientationConstants p0);
        /// <summary>
        /// Takes and returns nothing, so any outcome is visible only through other members such as
        /// Quality or State.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030084)]
        void GetFileQuality();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006B)]
        QualityConstants get_Quality();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006B)]
        void set_Quality([In, Out] ref QualityConstants p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006A)]
        StyleConstants get_Style();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803006A)]
        void set_Style([In, Out] ref StyleConstants p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030069)]
        ResolutionConstants get_Resolution();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030069)]
        void set_Resolution([In, Out] ref ResolutionConstants p0);
        /// <summary>
        /// Only a getter is declared, so State cannot be written through this interface.
        /// </summary>
        [DispId(0x68030068)]
        StateConstants State { [DispId(0x68030068), MethodImpl(MethodImplOptions.InternalCall)] get; }
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030067)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_FileName();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030067)]
        void set_FileName([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        /// <summary>
        /// Here the setter is declared before the getter, unlike the other pairs. Because binding
        /// is positional, swapping them would swap the native slots.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030066)]
        void set_EnableRendering([In, Out] ref bool p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030066)]
        bool get_EnableRendering();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030065)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_Background();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030065)]
        void set_Background([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030064)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_RedOFF();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030064)]
        void set_RedOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030063)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_RedON();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030063)]
        void set_RedON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030062)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_GreenOFF();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030062)]
        void set_GreenOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030061)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_GreenON();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030061)]
        void set_GreenON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030060)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_YellowOFF();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x68030060)]
        void set_YellowOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803005F)]
        [return: ComAliasName("stdole.OLE_COLOR")]
        uint get_YellowON();
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803005F)]
        void set_YellowON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// TimeFormat is passed by reference, and the result comes back as a SAFEARRAY exposed as
        /// System.Array. Its element type is not fixed by this signature.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName, DispId(0x6803005E)]
        Array get_SavedTime([In, Out] ref ReturnTimeFormatConstants TimeFormat);
        [DispId(0x6803005D)]
        int SoundDriversCount { [DispId(0x6803005D), MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Unlike the ref-based setters above, this setter receives its int as an ordinary in-only
        /// value.
        /// </summary>
        [DispId(0x6803005C)]
        int SoundDriver { [DispId(0x6803005C), MethodImpl(MethodImplOptions.InternalCall)] get; [param: In][DispId(0x6803005C), MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// These three indexed getters take idx by value and return one field of a driver
        /// description each.
        /// </summary>
        [SpecialName, DispId(0x6803005B), MethodImpl(MethodImplOptions.InternalCall)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SoundDriverName([In] int idx);
        [DispId(0x6803005A), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        SoundDriverTypeConstants get_SoundDriverType([In] int idx);
        [DispId(0x68030059), MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_SoundDriverDescription([In] int idx);
        /// <summary>
        /// A read-write float property whose getter and setter share one DispId.
        /// </summary>
        [DispId(0x68030058)]
        float Calibration { [DispId(0x68030058), MethodImpl(MethodImplOptions.InternalCall)] get; [param: In][DispId(0x68030058), MethodImpl(MethodImplOptions.InternalCall)] set; }
    }
}
