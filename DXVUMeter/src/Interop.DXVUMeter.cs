namespace DXVUMeter
{
    /// <summary>
    /// Orientation constants used to define the orientation of the peak meter control. You may use each of these
    /// constants to set the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("CA7C9740-80F7-4BEC-8B5C-9E0E68A9AF51")]
    public enum OrientationConstants
    {
        /// <summary>
        /// Vertical
        /// </summary>
        ocVertical = 0,
        /// <summary>
        /// Horizontal
        /// </summary>
        ocHorizontal = 1,
    }

    /// <summary>
    /// Quality and optimization constants used to define the quality and the optimization of the waveform audio buffer format. You may use each of these
    /// constants to set the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("CBFE6A32-8DBB-4298-8958-0BEBCBB49A92")]
    public enum QualityConstants
    {
        /// <summary>
        /// 11KHz Mono 8 bpp
        /// </summary>
        qc11M08 = 1,
        /// <summary>
        /// 11KHz Mono 16 bpp
        /// </summary>
        qc11M16 = 4,
        /// <summary>
        /// 11KHz Stereo 8 bpp
        /// </summary>
        qc11S08 = 2,
        /// <summary>
        /// 11KHz Stereo 16 bpp
        /// </summary>
        qc11S16 = 8,
        /// <summary>
        /// 22KHz Mono 8 bpp
        /// </summary>
        qc22M08 = 16,
        /// <summary>
        /// 22KHz Mono 16 bpp
        /// </summary>
        qc22M16 = 64,
        /// <summary>
        /// 22KHz Stereo 8 bpp
        /// </summary>
        qc22S08 = 32,
        /// <summary>
        /// 22KHz Stereo 16 bpp
        /// </summary>
        qc22S16 = 128,
        /// <summary>
        /// 44KHz Mono 8 bpp
        /// </summary>
        qc44M08 = 256,
        /// <summary>
        /// 44KHz Mono 16 bpp
        /// </summary>
        qc44M16 = 1024,
        /// <summary>
        /// 44KHz Stereo 8 bpp
        /// </summary>
        qc44S08 = 512,
        /// <summary>
        /// 44KHz Stereo 16 bpp
        /// </summary>
        qc44S16 = 2048,
    }

    /// <summary>
    /// Resolution constants used to define the resolution of the peak meter control. You may use each of these
    /// constants to set the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("E92DE7CF-ACCE-4873-9D23-AC159D430DE1")]
    public enum ResolutionConstants
    {
        /// <summary>
        /// Best
        /// </summary>
        rcBest = 1,
        /// <summary>
        /// Good
        /// </summary>
        rcGood = 3,
        /// <summary>
        /// Low
        /// </summary>
        rcLow = 6,
        /// <summary>
        /// Very Low
        /// </summary>
        rcVeryLow = 10,
    }

    /// <summary>
    /// Return Time constants used to define the return format of the recorder or player. You may use each of these
    /// constants to set the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("EA5CDED2-7F73-4379-9042-81B3A2D3126E")]
    public enum ReturnTimeFormatConstants
    {
        /// <summary>
        /// Simple
        /// </summary>
        rtfcSimple = 0,
        /// <summary>
        /// Full
        /// </summary>
        rtfcFull = 1,
    }

    /// <summary>
    /// Sound Driver constants used to define the type of the sound driver. You may use each of these constants to set
    /// the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("7D034094-A5E2-4836-8AC7-9DBCAC08BBD1")]
    public enum SoundDriverTypeConstants
    {
        /// <summary>
        /// Sound Card Output
        /// </summary>
        sdtcOutput = 0,
        /// <summary>
        /// Sound Card Input
        /// </summary>
        sdtcInput = 1,
    }

    /// <summary>
    /// State constants used to define the state of the recorder or player. You may use each of these
    /// constants to set the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("894848B0-4CB6-4C85-AA1F-109CADCC7715")]
    public enum StateConstants
    {
        /// <summary>
        /// Idle
        /// </summary>
        scIdle = 0,
        /// <summary>
        /// Running
        /// </summary>
        scRunning = 1,
        /// <summary>
        /// Saving
        /// </summary>
        scSaving = 2,
        /// <summary>
        /// Save Stop Request Pending
        /// </summary>
        scStopSaving = 3,
        /// <summary>
        /// Playing
        /// </summary>
        scPlaying = 4,
        /// <summary>
        /// Play Stop Request Pending
        /// </summary>
        scStopPlaying = 5,
    }

    /// <summary>
    /// Style constants used to define the display style of the oscilloscope control. You may use each of these
    /// constants to set the appropriate property.
    /// </summary>
    [System.Runtime.InteropServices.GuidAttribute("B982318D-D049-45E6-80E5-C600209DEA47")]
    public enum StyleConstants
    {
        /// <summary>
        /// VU-Meter
        /// </summary>
        scVU = 0,
        /// <summary>
        /// Electron Beam
        /// </summary>
        scOsc = 1,
    }

    /// <summary>
    /// Event sink that forwards the control's events to the assigned delegates.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class __dxVU_SinkHelper : __dxVU
    {
        /// <summary>
        /// Fired when the user releases a mouse button over an object.
        /// </summary>
        public __dxVU_MouseUpEventHandler m_MouseUpDelegate;
        /// <summary>
        /// Fired when the user moves the mouse cursor.
        /// </summary>
        public __dxVU_MouseMoveEventHandler m_MouseMoveDelegate;
        /// <summary>
        /// Fired when the user presses the mouse button while an object has the focus.
        /// </summary>
        public __dxVU_MouseDownEventHandler m_MouseDownDelegate;
        /// <summary>
        /// Fired when the user presses and releases a mouse button and then presses and releasesit again over an object.
        /// </summary>
        public __dxVU_DblClickEventHandler m_DblClickDelegate;
        /// <summary>
        /// Fired when the user presses and releases a mouse button over an object.
        /// </summary>
        public __dxVU_ClickEventHandler m_ClickDelegate;
        /// <summary>
        /// Fired when the peak meter was refreshed.
        /// </summary>
        public __dxVU_PeakValuesEventHandler m_PeakValuesDelegate;
        /// <summary>
        /// Fired when the peak mater has changed its state.
        /// </summary>
        public __dxVU_StateChangedEventHandler m_StateChangedDelegate;
        /// <summary>
        /// Fired when an internal error occurred during peak level measurement.
        /// </summary>
        public __dxVU_ErrorEventHandler m_ErrorDelegate;
        /// <summary>
        /// Fired when instant data bytes were saved to the internal buffer.
        /// </summary>
        public __dxVU_SavedBytesEventHandler m_SavedBytesDelegate;

        /// <summary>
        /// The COM cookie of the intrinsic event sink provider.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Hook this method to notify the end user of the "MouseUp" event.
        /// </summary>
        /// <param name="Button">Provides information about the mouse button that was pressed.</param>
        /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
        /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
        /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
        public void MouseUp(ref short Button, ref short Shift, ref float X, ref float Y)
        {
            // The control calls this sink through IDispatch using the DispId declared on the
            // interface, not the method order, so renaming this method is harmless while changing
            // its DispId would stop the event arriving.
            if (m_MouseUpDelegate != null)
            {
                // The arguments are passed by reference, so a handler that changes Button, Shift,
                // X or Y writes those values back to the control through the In/Out marshalling.
                m_MouseUpDelegate(ref Button, ref Shift, ref X, ref Y);
                // The field holds a single delegate; assigning a new handler replaces the previous
                // one, and several handlers are only called if they were combined into one
                // multicast delegate before assignment.
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "MouseMove" event.
        /// </summary>
        /// <param name="Button">Provides information about the mouse button that was pressed.</param>
        /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
        /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
        /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
        public void MouseMove(ref short Button, ref short Shift, ref float X, ref float Y)
        {
            // MouseMove can be raised many times per second, so a slow handler here delays the
            // control's own processing of the event.
            if (m_MouseMoveDelegate != null)
            {
                // As with the other mouse events, changed coordinate values flow back to the
                // control because every parameter is by reference.
                m_MouseMoveDelegate(ref Button, ref Shift, ref X, ref Y);
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "MouseDown" event.
        /// </summary>
        /// <param name="Button">Provides information about the mouse button that was pressed.</param>
        /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
        /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
        /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
        public void MouseDown(ref short Button, ref short Shift, ref float X, ref float Y)
        {
            // When no handler is assigned, the event is dropped and the by-reference arguments
            // return to the control unchanged.
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(ref Button, ref Shift, ref X, ref Y);
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "DblClick" event.
        /// </summary>
        public void DblClick()
        {
            // DblClick and Click carry no arguments, so the handler gets no position or button
            // information; capture it from the mouse events if needed.
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate();
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "Click" event.
        /// </summary>
        public void Click()
        {
            // A null check is required because invoking a null delegate would throw a
            // NullReferenceException back into the COM call.
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate();
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "PeakValues" event.
        /// </summary>
        /// <param name="Values">Peak values comes as 2-dimensional zero based array (Channels,Sample).</param>
        /// <param name="FromPos">First sample number.</param>
        /// <param name="ToPos">Last sample number.</param>
        public void PeakValues(ref System.Array Values, ref int FromPos, ref int ToPos)
        {
            // Values arrives as a two-dimensional, zero-based array indexed as (channel, sample);
            // FromPos and ToPos bound the sample range that was refreshed.
            if (m_PeakValuesDelegate != null)
            {
                // Values is passed by reference, so a handler that assigns a different array sends
                // that array back to the control instead of the original.
                m_PeakValuesDelegate(ref Values, ref FromPos, ref ToPos);
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "StateChanged" event.
        /// </summary>
        /// <param name="NewState">The new current state of the peak meter. See the constants for allowed values.</param>
        public void StateChanged(ref StateConstants NewState)
        {
            // NewState is one of the StateConstants values; the control may pass a pending stop
            // state such as scStopSaving or scStopPlaying before it reaches scIdle.
            if (m_StateChangedDelegate != null)
            {
                // Because NewState is by reference, a handler that overwrites it returns the new
                // value to the control, so handlers that only observe the state should leave it
                // alone.
                m_StateChangedDelegate(ref NewState);
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "Error" event.
        /// </summary>
        /// <param name="Number">Provides the numeric value of internal error occurred.</param>
        /// <param name="Message">Provides message string of the error occurred.</param>
        public void Error(ref int Number, ref string Message)
        {
            // Errors raised during peak measurement are reported through this event rather than as
            // exceptions, so without an assigned handler they go unnoticed.
            if (m_ErrorDelegate != null)
            {
                // Message is marshalled as a BSTR in both directions, so a handler that reassigns
                // it returns the new string to the control.
                m_ErrorDelegate(ref Number, ref Message);
                return;
            }
        }

        /// <summary>
        /// Hook this method to notify the end user of the "SavedBytes" event.
        /// </summary>
        /// <param name="Bytes">Number of bytes saved.</param>
        public void SavedBytes(ref double Bytes)
        {
            // Bytes is a double, so large byte counts do not overflow a 32-bit integer.
            if (m_SavedBytesDelegate != null)
            {
                // The count is passed by reference like every other argument here, so changing it
                // in the handler returns the altered value to the control.
                m_SavedBytesDelegate(ref Bytes);
                return;
            }
        }
        /// <summary>
        /// The constructor is internal, so only code in this assembly can create a sink; the
        /// connection point code that registers it is expected to store the returned cookie in
        /// m_dwCookie.
        /// </summary>
        internal __dxVU_SinkHelper()
        {
            // Zero means the sink is not yet connected to the control's connection point; a
            // nonzero cookie is the value needed later to disconnect it.
            m_dwCookie = 0;
            // Every delegate starts out null, so each event is silently ignored until a handler is
            // assigned to its field.
            m_MouseUpDelegate = null;
            m_MouseMoveDelegate = null;
            m_MouseDownDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
            m_PeakValuesDelegate = null;
            m_StateChangedDelegate = null;
            m_ErrorDelegate = null;
            m_SavedBytesDelegate = null;
        }
    }

    /// <summary>
    /// The default interface provides the eventsinking support.
    /// </summary>
    [System.Runtime.InteropServices.ComImport]
    [System.Runtime.InteropServices.GuidAttribute("4B1AFDAC-11FD-45E2-8E0A-EA4390DFB51A")]
    [System.Runtime.InteropServices.InterfaceType(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibType(4240)]
    public interface __dxVU
    {
        /// <summary>
        /// Fired when instant data bytes were saved to the internal buffer.
        /// </summary>
        /// <param name="Bytes">Number of bytes saved.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(1)]
        void SavedBytes([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double Bytes);

        /// <summary>
        /// Fired when an internal error occurred during peak level measurement.
        /// </summary>
        /// <param name="Number">Provides the numeric value of internal error occurred.</param>
        /// <param name="Message">Provides message string of the error occurred.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(2)]
        void Error([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Number, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref string Message);

        /// <summary>
        /// Fired when the peak mater has changed its state.
        /// </summary>
        /// <param name="NewState">The new current state of the peak meter. See the constants for allowed values.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(3)]
        void StateChanged([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref StateConstants NewState);

        /// <summary>
        /// Fired when the peak meter was refreshed.
        /// </summary>
        /// <param name="Values">Peak values comes as 2-dimensional zero based array (Channels,Sample).</param>
        /// <param name="FromPos">First sample number.</param>
        /// <param name="ToPos">Last sample number.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(4)]
        void PeakValues([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref System.Array Values, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int FromPos, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int ToPos);

        /// <summary>
        /// Fired when the user presses and releases a mouse button over an object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(5)]
        void Click();

        /// <summary>
        /// Fired when the user presses and releases a mouse button and then presses and releasesit again over an object.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(6)]
        void DblClick();

        /// <summary>
        /// Fired when the user presses the mouse button while an object has the focus.
        /// </summary>
        /// <param name="Button">Provides information about the mouse button that was pressed.</param>
        /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
        /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
        /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(7)]
        void MouseDown([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float Y);

        /// <summary>
        /// Fired when the user moves the mouse cursor.
        /// </summary>
        /// <param name="Button">Provides information about the mouse button that was pressed.</param>
        /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
        /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
        /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(8)]
        void MouseMove([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float Y);

        /// <summary>
        /// Fired when the user releases a mouse button over an object.
        /// </summary>
        /// <param name="Button">Provides information about the mouse button that was pressed.</param>
        /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
        /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
        /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.InteropServices.DispId(9)]
        void MouseUp([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float Y);
    }
    /// <summary>
    /// Fired when the user releases a mouse button over an object.
    /// </summary>
    /// <param name="Button">Provides information about the mouse button that was pressed.</param>
    /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
    /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
    /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_MouseUpEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float Y);
    /// <summary>
    /// Fired when the user moves the mouse cursor.
    /// </summary>
    /// <param name="Button">Provides information about the mouse button that was pressed.</param>
    /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
    /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
    /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_MouseMoveEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float Y);
    /// <summary>
    /// Fired when the user presses the mouse button while an object has the focus.
    /// </summary>
    /// <param name="Button">Provides information about the mouse button that was pressed.</param>
    /// <param name="Shift">Provides information about the SHIFT, CTRL, and ALT keys.</param>
    /// <param name="X">Current horizontal position of the mouse cursor, measured in container's scale units.</param>
    /// <param name="Y">Current vertical position of the mouse cursor, measured in container's scale units.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_MouseDownEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Button, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref short Shift, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float X, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref float Y);
    /// <summary>
    /// Fired when the user presses and releases a mouse button and then presses and releasesit again over an object.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_DblClickEventHandler();
    /// <summary>
    /// Fired when the user presses and releases a mouse button over an object.
    /// </summary>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_ClickEventHandler();
    /// <summary>
    /// Fired when the peak meter was refreshed.
    /// </summary>
    /// <param name="Values">Peak values comes as 2-dimensional zero based array (Channels,Sample).</param>
    /// <param name="FromPos">First sample number.</param>
    /// <param name="ToPos">Last sample number.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_PeakValuesEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref System.Array Values, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int FromPos, [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int ToPos);
    /// <summary>
    /// Fired when the peak mater has changed its state.
    /// </summary>
    /// <param name="NewState">The new current state of the peak meter. See the constants for allowed values.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_StateChangedEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref StateConstants NewState);
    /// <summary>
    /// Fired when an internal error occurred during peak level measurement.
    /// </summary>
    /// <param name="Number">Provides the numeric value of internal error occurred.</param>
    /// <param name="Message">Provides message string of the error occurred.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_ErrorEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref int Number, [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] [System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref string Message);
    /// <summary>
    /// Fired when instant data bytes were saved to the internal buffer.
    /// </summary>
    /// <param name="Bytes">Number of bytes saved.</param>
    [System.Runtime.InteropServices.ComVisible(false)]
    public delegate void __dxVU_SavedBytesEventHandler([System.Runtime.InteropServices.In, System.Runtime.InteropServices.Out] ref double Bytes);
}
