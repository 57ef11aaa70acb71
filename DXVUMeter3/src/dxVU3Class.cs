/*
 * Binds the meter control's coclass so that managed code can create it and reach every member of
 * its interfaces through one object. Each method, property accessor and event is extern with a
 * runtime implementation, so a call passes straight to the COM object under the same DispId that
 * _dxVU3 gives it. Settings follow the interface's split into a read-only property plus a by-ref
 * set_ method, except for the four properties that have ordinary setters. Control notifications
 * come back as the nine events at the end, while DirectX reaches the object through DXCallback.
 */
namespace DXVUMeter3
{
    using DxVBLibA;
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Coclass for the licensed ActiveX control. It exposes the default interface, the event source
    /// __dxVU3 named in ComSourceInterfaces and DirectXEvent8, so one object both raises control
    /// events and receives DirectX callbacks.
    /// </summary>
    [ComImport, Guid("A6A11587-895E-493F-87A8-7409DFD29E65"), ComSourceInterfaces("DXVUMeter3.__dxVU3\0\0"), TypeLibType(TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl), ClassInterface(ClassInterfaceType.None)]
    public class dxVU3Class : _dxVU3, dxVU3, __dxVU3_Event, DirectXEvent8
    {
        /// <summary>
        /// All members are extern and implemented by the runtime, forwarding into the COM object;
        /// none of them contain managed code that could be changed here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030039)]
        public virtual extern void PlayBackPause();
        /// <summary>
        /// Declared out of interface order. C# matches it to the interface member by name and
        /// signature, and with ClassInterfaceType.None no class interface is generated, so its
        /// position here sets no vtable layout.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60030041)]
        public virtual extern void StopPlaying();
        /// <summary>
        /// Shares DispId 0x68030038 with set_PlayBackPos, matching the interface property pair.
        /// </summary>
        [DispId(0x68030038)]
        public virtual extern double PlayBackPos { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030038)] get; }
        /// <summary>
        /// The value is by reference to mirror the in/out declaration; a different parameter mode
        /// would not match the interface method it implements.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030038)]
        public virtual extern void set_PlayBackPos([In, Out] ref double p0);
        /// <summary>
        /// Read-only here as on the interface: no set_ method exists under DispId 0x68030037.
        /// </summary>
        [DispId(0x68030037)]
        public virtual extern double PlayBackDuration { [DispId(0x68030037), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// Takes and returns nothing; a failing HRESULT is raised as an exception because no member
        /// here uses PreserveSig.
        /// </summary>
        [DispId(0x6003003b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ResetEngine();
        /// <summary>
        /// The getter returns the OLE_COLOR as a uint. To write a Color, convert it with
        /// ColorTranslator.ToOle, cast to uint, store it in a variable and pass that by reference.
        /// </summary>
        [DispId(0x68030036)]
        public virtual extern uint BackgroundColor { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030036)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030036), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_BackgroundColor([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// A 16-bit short, so a caller holding an int must cast it, and values beyond the short
        /// range cannot be expressed.
        /// </summary>
        [DispId(0x68030035)]
        public virtual extern short NumVUs { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030035)] get; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030035)]
        public virtual extern void set_NumVUs([In, Out] ref short p0);
        /// <summary>
        /// The BSTR is copied into a managed string and freed by the marshaller; there is no
        /// setter.
        /// </summary>
        [DispId(0x68030034)]
        public virtual extern string Version { [DispId(0x68030034), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// StartVU and StopVU take no arguments and share the plain method id range with the
        /// recording and playback calls.
        /// </summary>
        [DispId(0x6003003c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StartVU();
        [DispId(0x6003003d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StopVU();
        /// <summary>
        /// The optional defaults must stay identical to those on _dxVU3 so callers through the
        /// class and through the interface see the same behaviour.
        /// </summary>
        [DispId(0x6003003e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StartRecording([In, Out, Optional, DefaultParameterValue(0)] ref int Seconds, [In, Out, Optional, DefaultParameterValue(false)] ref bool Overwrite);
        /// <summary>
        /// Takes no arguments, unlike StartRecording with its two optional by-ref parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6003003f)]
        public virtual extern void StopRecording();
        /// <summary>
        /// The flag is by value and in only, so a literal such as true can be passed directly.
        /// </summary>
        [DispId(0x60030040), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void StartPlaying([In, Optional] bool PlayLooped);
        /// <summary>
        /// Read through this getter; writes go through set_Orientation below, which takes the enum
        /// by reference.
        /// </summary>
        [DispId(0x68030033)]
        public virtual extern OrientationConstants Orientation { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030033)] get; }
        /// <summary>
        /// Pass a variable of the enum type; because of the in/out mode the control may write a
        /// value back into it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030033)]
        public virtual extern void set_Orientation([In, Out] ref OrientationConstants p0);
        /// <summary>
        /// DispId 0x60030060 lies well beyond the other method ids; keep it as declared, since
        /// late-bound callers look it up by this number.
        /// </summary>
        [DispId(0x60030060), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GetFileQuality();
        /// <summary>
        /// Same split as Orientation: the enum is read here and written through set_Quality.
        /// </summary>
        [DispId(0x68030032)]
        public virtual extern QualityConstants Quality { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030032)] get; }
        [DispId(0x68030032), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Quality([In, Out] ref QualityConstants p0);
        /// <summary>
        /// Read through this getter and written through set_Style by reference.
        /// </summary>
        [DispId(0x68030031)]
        public virtual extern StyleConstants Style { [DispId(0x68030031), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030031)]
        public virtual extern void set_Style([In, Out] ref StyleConstants p0);
        /// <summary>
        /// Neither a setter nor a set_ method exists, so managed code can only observe this value.
        /// </summary>
        [DispId(0x68030030)]
        public virtual extern StateConstants State { [DispId(0x68030030), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// One of the four properties with an ordinary setter. The string is marshalled in only as
        /// a BSTR, so assignment does not modify the caller's string.
        /// </summary>
        [DispId(0x6803002f)]
        public virtual extern string FileName { [DispId(0x6803002f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)][DispId(0x6803002f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// As on the interface, the setter comes before the getter for EnableRendering.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803002e)]
        public virtual extern void set_EnableRendering([In, Out] ref bool p0);
        /// <summary>
        /// Pairs with set_EnableRendering above under DispId 0x6803002e.
        /// </summary>
        [DispId(0x6803002e)]
        public virtual extern bool EnableRendering { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803002e)] get; }
        /// <summary>
        /// A string property, separate from the OLE_COLOR BackgroundColor.
        /// </summary>
        [DispId(0x6803002d)]
        public virtual extern string Background { [DispId(0x6803002d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// The string goes by reference as a BSTR, so the caller's variable can be replaced by the
        /// control's value after the call.
        /// </summary>
        [DispId(0x6803002d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_Background([In, Out, MarshalAs(UnmanagedType.BStr)] ref string p0);
        /// <summary>
        /// The red OFF colour, as an OLE_COLOR uint; the five colour properties after it follow the
        /// same getter and set_ pattern.
        /// </summary>
        [DispId(0x6803002c)]
        public virtual extern uint RedOFF { [DispId(0x6803002c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x6803002c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_RedOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// Set through set_RedON with a uint variable passed by reference.
        /// </summary>
        [DispId(0x6803002b)]
        public virtual extern uint RedON { [DispId(0x6803002b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x6803002b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_RedON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x6803002a)]
        public virtual extern uint GreenOFF { [DispId(0x6803002a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x6803002a)]
        public virtual extern void set_GreenOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030029)]
        public virtual extern uint GreenON { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030029)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030029), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_GreenON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030028)]
        public virtual extern uint YellowOFF { [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [DispId(0x68030028), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void set_YellowOFF([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        [DispId(0x68030027)]
        public virtual extern uint YellowON { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030027)] [return: ComAliasName("stdole.OLE_COLOR")] get; }
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030027)]
        public virtual extern void set_YellowON([In, Out, ComAliasName("stdole.OLE_COLOR")] ref uint p0);
        /// <summary>
        /// Returns a SAFEARRAY as System.Array; TimeFormat is passed in and out, so the enum
        /// variable may be changed by the call.
        /// </summary>
        [DispId(0x68030026), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern Array get_SavedTime([In, Out] ref ReturnTimeFormatConstants TimeFormat);
        /// <summary>
        /// Read-only count, with no setter under DispId 0x68030025.
        /// </summary>
        [DispId(0x68030025)]
        public virtual extern int SoundDriversCount { [DispId(0x68030025), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// Ordinary get and in-only set, so a driver number is chosen by assignment.
        /// </summary>
        [DispId(0x68030024)]
        public virtual extern int SoundDriver { [DispId(0x68030024), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x68030024), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// The three driver getters take the same idx and are indexed properties in COM, exposed
        /// here as get_ methods because C# cannot declare indexed properties.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030023)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SoundDriverName([In] int idx);
        /// <summary>
        /// Returns the enum for the driver at idx; the index is passed by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030022)]
        public virtual extern SoundDriverTypeConstants get_SoundDriverType([In] int idx);
        /// <summary>
        /// Same idx as the name and type getters; the result is a BSTR that is converted to a
        /// managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x68030021)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_SoundDriverDescription([In] int idx);
        /// <summary>
        /// A single-precision value with an ordinary in-only setter.
        /// </summary>
        [DispId(0x68030020)]
        public virtual extern float Calibration { [DispId(0x68030020), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x68030020), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// Ordinary get and in-only set, so assignment works without a set_ method.
        /// </summary>
        [DispId(0x6803001f)]
        public virtual extern bool DrawGrid { [DispId(0x6803001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [param: In][DispId(0x6803001f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
        /// <summary>
        /// Implements DirectXEvent8 and carries no DispId, so it is reached through the vtable by
        /// DirectX rather than by late-bound dispatch; eventid identifies which event fired.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void DXCallback([In] int eventid);
        /// <summary>
        /// The __dxVU3_Event events, connected by the runtime through __dxVU3_EventProvider.
        /// </summary>
        public virtual extern event __dxVU3_MouseUpEventHandler MouseUp;
        /// <summary>
        /// Each event has its own delegate type, so handler signatures differ per event; the add
        /// and remove accessors are supplied by the runtime like the other members.
        /// </summary>
        public virtual extern event __dxVU3_MouseMoveEventHandler MouseMove;
        public virtual extern event __dxVU3_MouseDownEventHandler MouseDown;
        public virtual extern event __dxVU3_DblClickEventHandler DblClick;
        public virtual extern event __dxVU3_ClickEventHandler Click;
        /// <summary>
        /// A handler must be attached to receive these notifications; nothing is delivered to
        /// managed code without a subscriber.
        /// </summary>
        public virtual extern event __dxVU3_PeakValuesEventHandler PeakValues;
        public virtual extern event __dxVU3_StateChangedEventHandler StateChanged;
        /// <summary>
        /// Delivered as an event, not as a return value, so a caller that wants these notifications
        /// has to subscribe.
        /// </summary>
        public virtual extern event __dxVU3_ErrorEventHandler Error;
        /// <summary>
        /// The last of the nine events; each declaration follows the same extern pattern.
        /// </summary>
        public virtual extern event __dxVU3_SavedBytesEventHandler SavedBytes;
    }
}
