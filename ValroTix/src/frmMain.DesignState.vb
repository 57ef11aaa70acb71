Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Snapshots of the design that SetupUndo takes and ApplyUndo restores.
    ''' </summary>
    Private m_pctOut0UD, m_pctOut1UD, m_pctOut2UD, m_pctOut3UD, m_pctOut4UD, m_pctOut5UD, m_pctOut6UD, m_pctOut7UD As PictureBox
    Private m_aviOut0UD, m_aviOut1UD, m_aviOut2UD, m_aviOut3UD, m_aviOut4UD, m_aviOut5UD, m_aviOut6UD, m_aviOut7UD As AxMSComCtl2.AxAnimation
    Private m_pctMot0UD, m_pctMot1UD, m_pctMot2UD, m_pctMot3UD As PictureBox
    Private m_pctIn0UD, m_pctIn1UD, m_pctIn2UD, m_pctIn3UD, m_pctIn4UD, m_pctIn5UD, m_pctIn6UD, m_pctIn7UD As PictureBox
    Private m_btnIn0UD, m_btnIn1UD, m_btnIn2UD, m_btnIn3UD, m_btnIn4UD, m_btnIn5UD, m_btnIn6UD, m_btnIn7UD As Button
    Private m_trkA0UD, m_trkA1UD, m_trkA2UD, m_trkA3UD As TrackBar
    Private m_pctMouseDownUD, m_pctLastMouseClickUD As PictureBox
    Private m_TrkMouseDownUD, m_TrkLastMouseClickUD As TrackBar
    Private m_btnMouseDownUD, m_btnLastMouseClickUD As Button
    Private m_LastOutClickUD, m_LastInClickUD, m_LastMotorClickUD, m_LastAnaClickUD As Integer

    ''' <summary>
    ''' The player of the sound that sndPlaySound started, so that a later call can stop it.
    ''' </summary>
    Private m_SoundPlayer As System.Media.SoundPlayer

#Region "Design State"
    ''' <summary>
    ''' Marks the design as changed since it was last saved; frmMain_Closing then asks to save.
    ''' </summary>
    Private Sub SetDirty()
        m_SavedFlag = False
    End Sub

    ''' <summary>
    ''' Marks the design as saved.
    ''' </summary>
    Private Sub SetClean()
        m_SavedFlag = True
    End Sub

    ''' <summary>
    ''' Takes the snapshot that ApplyUndo restores, and enables the Undo menu entry.
    ''' </summary>
    Private Sub SetupUndo()
        Array.Copy(m_pctFileNames, m_pctFileNamesUD, m_pctFileNames.Length)
        Array.Copy(m_OutUsed, m_OutUsedUD, m_OutUsed.Length)
        Array.Copy(m_InUsed, m_InUsedUD, m_InUsed.Length)
        Array.Copy(m_InAction, m_InActionUD, m_InAction.Length)
        Array.Copy(m_MotorUsed, m_MotorUsedUD, m_MotorUsed.Length)
        Array.Copy(m_AnaUsed, m_AnaUsedUD, m_AnaUsed.Length)
        Array.Copy(m_TRKColors, m_TRKColorsUD, m_TRKColors.Length)
        Array.Copy(m_MotFeedBack, m_MotFeedBackUD, m_MotFeedBack.Length)
        Array.Copy(m_btnDetails, m_btnDetailsUD, m_btnDetails.Length)
        Array.Copy(m_btnColors, m_btnColorsUD, m_btnColors.Length)

        m_pctMouseDownUD = m_pctMouseDown
        m_pctLastMouseClickUD = m_pctLastMouseClick
        m_TrkMouseDownUD = m_TrkMouseDown
        m_TrkLastMouseClickUD = m_TrkLastMouseClick
        m_btnMouseDownUD = m_btnMouseDown
        m_btnLastMouseClickUD = m_btnLastMouseClick
        m_LastOutClickUD = m_LastOutClick
        m_LastInClickUD = m_LastInClick
        m_LastMotorClickUD = m_LastMotorClick
        m_LastAnaClickUD = m_LastAnaClick

        m_pctOut0UD = m_pctOut0 : m_pctOut1UD = m_pctOut1 : m_pctOut2UD = m_pctOut2 : m_pctOut3UD = m_pctOut3
        m_pctOut4UD = m_pctOut4 : m_pctOut5UD = m_pctOut5 : m_pctOut6UD = m_pctOut6 : m_pctOut7UD = m_pctOut7
        m_aviOut0UD = m_aviOut0 : m_aviOut1UD = m_aviOut1 : m_aviOut2UD = m_aviOut2 : m_aviOut3UD = m_aviOut3
        m_aviOut4UD = m_aviOut4 : m_aviOut5UD = m_aviOut5 : m_aviOut6UD = m_aviOut6 : m_aviOut7UD = m_aviOut7
        m_pctMot0UD = m_pctMot0 : m_pctMot1UD = m_pctMot1 : m_pctMot2UD = m_pctMot2 : m_pctMot3UD = m_pctMot3
        m_pctIn0UD = m_pctIn0 : m_pctIn1UD = m_pctIn1 : m_pctIn2UD = m_pctIn2 : m_pctIn3UD = m_pctIn3
        m_pctIn4UD = m_pctIn4 : m_pctIn5UD = m_pctIn5 : m_pctIn6UD = m_pctIn6 : m_pctIn7UD = m_pctIn7
        m_btnIn0UD = m_btnIn0 : m_btnIn1UD = m_btnIn1 : m_btnIn2UD = m_btnIn2 : m_btnIn3UD = m_btnIn3
        m_btnIn4UD = m_btnIn4 : m_btnIn5UD = m_btnIn5 : m_btnIn6UD = m_btnIn6 : m_btnIn7UD = m_btnIn7
        m_trkA0UD = m_trkA0 : m_trkA1UD = m_trkA1 : m_trkA2UD = m_trkA2 : m_trkA3UD = m_trkA3

        UltraToolbarsManager1.Tools("mnuUndo").SharedProps.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears the current design: its controls on the canvas, file names, flags, selection and
    ''' background, so that the design loaded next stands alone.
    ''' </summary>
    Public Sub Initialise()
        Dim iLoop As Integer
        Dim iLoops As Integer

        ' Everything but the background picture and the hidden animation is a design control.
        For Each c As Control In New ArrayList(frmMain_Fill_Panel.Controls)
            If c IsNot PictureBox1 And c IsNot AxAnimation1 Then frmMain_Fill_Panel.Controls.Remove(c)
        Next
        m_pctOut0 = Nothing : m_pctOut1 = Nothing : m_pctOut2 = Nothing : m_pctOut3 = Nothing
        m_pctOut4 = Nothing : m_pctOut5 = Nothing : m_pctOut6 = Nothing : m_pctOut7 = Nothing
        m_aviOut0 = Nothing : m_aviOut1 = Nothing : m_aviOut2 = Nothing : m_aviOut3 = Nothing
        m_aviOut4 = Nothing : m_aviOut5 = Nothing : m_aviOut6 = Nothing : m_aviOut7 = Nothing
        m_pctMot0 = Nothing : m_pctMot1 = Nothing : m_pctMot2 = Nothing : m_pctMot3 = Nothing
        m_pctIn0 = Nothing : m_pctIn1 = Nothing : m_pctIn2 = Nothing : m_pctIn3 = Nothing
        m_pctIn4 = Nothing : m_pctIn5 = Nothing : m_pctIn6 = Nothing : m_pctIn7 = Nothing
        m_btnIn0 = Nothing : m_btnIn1 = Nothing : m_btnIn2 = Nothing : m_btnIn3 = Nothing
        m_btnIn4 = Nothing : m_btnIn5 = Nothing : m_btnIn6 = Nothing : m_btnIn7 = Nothing
        m_trkA0 = Nothing : m_trkA1 = Nothing : m_trkA2 = Nothing : m_trkA3 = Nothing

        Array.Clear(m_pctFileNames, 0, m_pctFileNames.Length)
        For iLoop = 0 To 7
            m_OutUsed(iLoop) = False
            m_OutAVI(iLoop) = False
            m_OutAVIoff(iLoop) = 0
            m_InUsed(iLoop) = False
            m_InAction(iLoop) = False
            m_OutSound(iLoop) = ""
            m_OutSoundLoop(iLoop) = False
            RA(iLoop) = False
            RB(iLoop) = False
            For iLoops = 0 To 1
                m_btnColors(iLoop, iLoops) = ""
                m_btnDetails(iLoop, iLoops) = ""
            Next
        Next
        For iLoop = 0 To 3
            m_MotorUsed(iLoop) = False
            m_AnaUsed(iLoop) = False
            m_TRKColors(iLoop) = ""
            For iLoops = 0 To 3
                m_MotFeedBack(iLoop, iLoops) = -1
            Next
        Next

        m_pctMouseDown = Nothing
        m_pctLastMouseClick = Nothing
        m_aviMouseDown = Nothing
        m_aviLastMouseClick = Nothing
        m_TrkMouseDown = Nothing
        m_TrkLastMouseClick = Nothing
        m_btnMouseDown = Nothing
        m_btnLastMouseClick = Nothing
        m_LastOutClick = -1
        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastAnaClick = -1
        m_DropNumber = -1

        PictureBox1.Image = Nothing
        gSSDFileName = ""
        statBar.Text = ""
        ClearHighlight()
        WriteDigital(True, True)
        UltraToolbarsManager1.Tools("mnuUndo").SharedProps.Enabled = False
        UpdatePreview()
        SetClean()
    End Sub

    ''' <summary>
    ''' Recomputes which inputs are in use: input pictures and buttons on the canvas, and the
    ''' feedback inputs of the motors in use.
    ''' </summary>
    Public Sub UpdateInputUse()
        Dim pcts() As PictureBox = {m_pctIn0, m_pctIn1, m_pctIn2, m_pctIn3, m_pctIn4, m_pctIn5, m_pctIn6, m_pctIn7}
        Dim btns() As Button = {m_btnIn0, m_btnIn1, m_btnIn2, m_btnIn3, m_btnIn4, m_btnIn5, m_btnIn6, m_btnIn7}
        Dim iLoop As Integer
        Dim iLoops As Integer

        For iLoop = 0 To 7
            m_InUsed(iLoop) = (pcts(iLoop) IsNot Nothing AndAlso frmMain_Fill_Panel.Controls.Contains(pcts(iLoop))) _
                Or (btns(iLoop) IsNot Nothing AndAlso frmMain_Fill_Panel.Controls.Contains(btns(iLoop)))
        Next
        For iLoop = 0 To 3
            If m_MotorUsed(iLoop) Then
                For iLoops = 0 To 3
                    If m_MotFeedBack(iLoop, iLoops) >= 0 Then m_InUsed(m_MotFeedBack(iLoop, iLoops)) = True
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns the text that Color.ToString wrote, "Color [Red]" or "Color [A=255, R=1, G=2, B=3]",
    ''' back into that colour. An empty text gives Color.Empty, the control's default colour.
    ''' </summary>
    Private Function GetColor(ByVal ColorText As String) As Color
        If ColorText = "" Then Return Color.Empty
        Dim inner As String = ColorText.Substring(ColorText.IndexOf("[") + 1).TrimEnd("]"c)
        If inner.IndexOf("=") = -1 Then Return Color.FromName(inner)
        Dim parts() As String = inner.Split(","c)
        Dim argb(3) As Integer
        For i As Integer = 0 To 3
            argb(i) = CInt(parts(i).Substring(parts(i).IndexOf("=") + 1))
        Next
        Return Color.FromArgb(argb(0), argb(1), argb(2), argb(3))
    End Function
#End Region

#Region "Digital Inputs"
    ''' <summary>
    ''' Clears every input bit and repaints the inputs.
    ''' </summary>
    Private Sub ResetInputs()
        Array.Clear(RA, 0, RA.Length)
        WriteDigital(True, False)
    End Sub
#End Region

#Region "WAV Playing"
    Private Const SND_LOOP As Integer = &H8

    ''' <summary>
    ''' Plays a wave file without waiting: Nothing stops the sound playing, SND_LOOP repeats the
    ''' file until the next call, and any other flags play it once. A missing file plays nothing.
    ''' </summary>
    Private Function sndPlaySound(ByVal File As String, ByVal Flags As Integer) As Integer
        If Not m_SoundPlayer Is Nothing Then
            m_SoundPlayer.Stop()
            m_SoundPlayer.Dispose()
            m_SoundPlayer = Nothing
        End If
        If File Is Nothing OrElse Not System.IO.File.Exists(File) Then Return 0
        m_SoundPlayer = New System.Media.SoundPlayer(File)
        If (Flags And SND_LOOP) = SND_LOOP Then
            m_SoundPlayer.PlayLooping()
        Else
            m_SoundPlayer.Play()
        End If
        Return 1
    End Function
#End Region

End Class
