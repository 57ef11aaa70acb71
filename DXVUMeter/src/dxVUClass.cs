/*
 * Declares a managed class for a COM VU meter control in which no member has a managed body. Each
 * extern method is passed by the runtime to the wrapped COM object, so the metering, recording,
 * playback and drawing all happen inside that object. Settings are read and written as get_/set_
 * method pairs that share one dispatch id. The sound driver list is read by index. The control
 * reports back through events raised from its source interface, and through the DXCallback entry
 * it implements for the DirectX library. The class keeps no state of its own and enforces no call
 * order, so any such rules belong to the COM object.
 */
namespace DXVUMeter {

    /// <summary>
    /// ComImport makes the runtime create the real object from the GUID below instead of running
    /// managed code, so every member here must stay extern. The class implements the control's
    /// default interfaces, its event interface and the DirectX event interface, so one instance can
    /// be cast to any of them. ComSourceInterfaces lists the event source interfaces separated by
    /// nulls and ended by two nulls. That is how the runtime finds the interface whose events are
    /// wired to the extern events at the end of the class.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.GuidAttribute("68266C62-71B0-4D73-ACD9-1938EE267314")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(36)]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(((System.Int16)(0)))]
    [System.Runtime.InteropServices.ComSourceInterfacesAttribute("DXVUMeter.__dxVU\0\0")]
    public class dxVUClass : object, DXVUMeter._dxVU, DXVUMeter.dxVU, DXVUMeter.__dxVU_Event, DxVBLibA.DirectXEvent8 {
        
        /// <summary>
        /// Colors are carried as OLE_COLOR in a 32-bit unsigned integer, the same alias used by
        /// every color getter and setter below. A property's getter and setter share a dispatch id,
        /// which is how late-bound callers see them as one property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027183)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_BackgroundColor();
        
        /// <summary>
        /// Setters take the new value by ref marked In and Out. The value is marshaled to the COM
        /// object and copied back afterward, so the caller must pass a variable, not a literal, and
        /// that variable may hold a changed value after the call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027183)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_BackgroundColor(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// Number of meters, as a 16-bit value. No range is checked here, so the COM object alone
        /// decides what happens with zero, negative or large counts.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027182)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern short get_NumVUs();
        
        /// <summary>
        /// The parameter stays short to match the interface signature, because a wider type would
        /// change how the argument is marshaled.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027182)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_NumVUs([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref short p0);
        
        /// <summary>
        /// StartVU and StopVU take no arguments and return nothing. A failure can surface only as
        /// an exception the runtime raises from a failing COM result, or through the Error event.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809456)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StartVU();
        
        /// <summary>
        /// Nothing here ties this call to an earlier StartVU, so the COM object alone handles a
        /// call made out of order.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809457)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StopVU();
        
        /// <summary>
        /// Seconds is optional in the type library, but C# sees a ref int, so a managed caller must
        /// still supply a variable. Because the parameter is In and Out, its value may be updated
        /// on return.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809458)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StartRecording(
            [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional()] ref int Seconds);
        
        /// <summary>
        /// Takes no arguments, so it acts on whatever recording the COM object has in progress; the
        /// class itself keeps no record of one.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809459)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StopRecording();
        
        /// <summary>
        /// PlayLooped is optional in the type library, but as a ref bool a managed caller must pass
        /// a variable. The marshaler converts it to and from the COM boolean form.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809460)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StartPlaying(
            [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.Optional()] ref bool PlayLooped);
        
        /// <summary>
        /// Like StopRecording, this takes no arguments and acts on the object's current playback.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809461)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void StopPlaying();
        
        /// <summary>
        /// Orientation, Quality, Style and Resolution are typed with enums from this namespace.
        /// What crosses to COM is the enum's underlying integer, so an out-of-range value cast to
        /// the enum reaches the COM object unchecked.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027180)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern OrientationConstants get_Orientation();
        
        /// <summary>
        /// The enum is passed by reference in both directions, so a caller cannot pass a constant
        /// directly and must read the variable again afterward if the object changes it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027180)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_Orientation([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref OrientationConstants p0);
        
        /// <summary>
        /// Neither takes nor returns a value, so nothing it determines is handed back to the caller
        /// by this call.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610809476)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void GetFileQuality();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027179)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern QualityConstants get_Quality();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027179)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_Quality([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref QualityConstants p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027178)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern StyleConstants get_Style();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027178)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_Style([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref StyleConstants p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027177)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern ResolutionConstants get_Resolution();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027177)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_Resolution([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref ResolutionConstants p0);
        
        /// <summary>
        /// Strings cross as BSTRs. A new managed string is built from the returned BSTR, so editing
        /// it does not affect the control until it is passed back through set_FileName.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027175)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern string get_FileName();
        
        /// <summary>
        /// The path travels by ref as a BSTR in both directions, so after the call the caller's
        /// variable holds whatever string the COM object left there.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027175)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_FileName(
            [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// Boolean switch passed by ref like the other setters. The getter below shares its
        /// dispatch id, so the two still form one property.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027174)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_EnableRendering([System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref bool p0);

        [System.Runtime.InteropServices.DispIdAttribute(1745027174)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern bool get_EnableRendering();
        
        /// <summary>
        /// Background is a string property, separate from the numeric BackgroundColor, and the
        /// class holds neither value itself.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027173)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern string get_Background();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027173)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_Background(
            [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out(), System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] ref string p0);
        
        /// <summary>
        /// Red, green and yellow each have an ON and an OFF color, six properties in all. Each
        /// follows the same OLE_COLOR pattern, with one dispatch id per getter and setter pair.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027172)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_RedOFF();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027172)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_RedOFF(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027171)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_RedON();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027171)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_RedON(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027170)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_GreenOFF();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027170)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_GreenOFF(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027169)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_GreenON();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027169)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_GreenON(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027168)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_YellowOFF();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027168)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_YellowOFF(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027167)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern uint get_YellowON();
        
        [System.Runtime.InteropServices.DispIdAttribute(1745027167)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern void set_YellowON(
            [System.Runtime.InteropServices.ComAliasNameAttribute("stdole.OLE_COLOR")] [System.Runtime.InteropServices.In(), System.Runtime.InteropServices.Out()] ref uint p0);
        
        /// <summary>
        /// The three driver getters are indexed properties: idx is passed in only and picks an
        /// entry from the control's driver list. No bounds are checked here, so an index out of
        /// range is reported, if at all, by the COM object, typically as an exception raised from
        /// its failing result.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027163)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern string get_SoundDriverName(
            [System.Runtime.InteropServices.In()] int idx);
        
        /// <summary>
        /// Takes the same idx as get_SoundDriverName, so one driver's name, type and description
        /// are all read with the same index.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027162)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern SoundDriverTypeConstants get_SoundDriverType(
            [System.Runtime.InteropServices.In()] int idx);

        /// <summary>
        /// Each call marshals a fresh BSTR into a new managed string, so callers that read
        /// descriptions often may want to cache them.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1745027161)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.SpecialName()]
        public virtual extern string get_SoundDriverDescription(
            [System.Runtime.InteropServices.In()] int idx);
        
        /// <summary>
        /// Implements DirectXEvent8, the callback interface of the DirectX library. Unlike the
        /// members above it carries no dispatch id attribute, and the event id is passed in only.
        /// Handling happens in the COM object, not in managed code.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void DXCallback([System.Runtime.InteropServices.In()] int eventid);
        
        /// <summary>
        /// The __dxVU_Event events, connected by the runtime through __dxVU_EventProvider.
        /// </summary>
        public virtual extern event DXVUMeter.__dxVU_MouseUpEventHandler MouseUp;
        /// <summary>
        /// These extern events have no managed backing field. Adding the first handler makes the
        /// runtime connect to the COM object's connection point for the source interface, and
        /// removing handlers disconnects again.
        /// </summary>
        public virtual extern event DXVUMeter.__dxVU_MouseMoveEventHandler MouseMove;
        public virtual extern event DXVUMeter.__dxVU_MouseDownEventHandler MouseDown;
        public virtual extern event DXVUMeter.__dxVU_DblClickEventHandler DblClick;
        public virtual extern event DXVUMeter.__dxVU_ClickEventHandler Click;
        /// <summary>
        /// PeakValues, StateChanged, Error and SavedBytes are raised from the COM object. Their
        /// argument lists are fixed by the delegate types and must match the source interface for
        /// the runtime to deliver them.
        /// </summary>
        public virtual extern event DXVUMeter.__dxVU_PeakValuesEventHandler PeakValues;
        public virtual extern event DXVUMeter.__dxVU_StateChangedEventHandler StateChanged;
        public virtual extern event DXVUMeter.__dxVU_ErrorEventHandler Error;
        /// <summary>
        /// The delegate types for these events follow one naming pattern, so any new event has to
        /// be declared on the source interface as well as here before it can be received.
        /// </summary>
        public virtual extern event DXVUMeter.__dxVU_SavedBytesEventHandler SavedBytes;
    }
}
