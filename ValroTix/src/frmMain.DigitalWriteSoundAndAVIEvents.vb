' Refreshes the form's eight input and eight output indicator labels from RA and RB, wraps
' sndPlaySound for one-shot, looping and stopping WAV playback, and wires the mouse and
' double-click events of the eight AVI output boxes m_aviOut0 to m_aviOut7. The handlers for each
' box differ only in the index they use. Mouse-down records the box as the last output clicked,
' resets the input and motor trackers to -1, and then calls HandleAVIMouseDown. Mouse-move
' forwards to MoveAVI, mouse-up clears m_aviMouseDown, and double-click passes the box to
' LoadandDisplayAVIImage. The fields m_LastInClick, m_LastMotorClick, m_LastOutClick and
' m_aviMouseDown are shared with the rest of frmMain.
#Region "Imports"

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Soap
Imports System.Xml.Serialization
Imports ValroTix.frmMain
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Imports ValroTix.DockContentEx
Imports System.ComponentModel.Design
Imports System.Windows.Forms.Design
Imports Infragistics.Win.UltraWinToolbars
Imports Infragistics.Win.UltraWinStatusBar
Imports ValroTix.Classes

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Global variables"

#End Region

#Region "Digital Write"
    ''' <summary>
    ''' Repaints the label banks chosen by the two flags: Input refreshes lblIn0 to lblIn7 from
    ''' RA(0) to RA(7), and Output refreshes lblOut0 to lblOut7 from RB(0) to RB(7). Passing False
    ''' for both does nothing, so a caller can refresh one bank without touching the other. Only
    ''' indices 0 to 7 of either array are read.
    ''' </summary>
    Private Sub WriteDigital(ByVal Input As Boolean, ByVal Output As Boolean)

        ' Every input label follows one rule: a True element shows "1" in black on lime, and a
        ' False element shows "0" in white on red. For example, RA(3) = False leaves lblIn3
        ' reading "0" in white on a red background.
        If Input = True Then
            If RA(0) = True Then
                lblIn0.Text = "1"
                lblIn0.BackColor = System.Drawing.Color.Lime
                lblIn0.ForeColor = System.Drawing.Color.Black
            Else
                lblIn0.Text = "0"
                lblIn0.BackColor = System.Drawing.Color.Red
                lblIn0.ForeColor = System.Drawing.Color.White
            End If
            If RA(1) = True Then
                lblIn1.Text = "1"
                lblIn1.BackColor = System.Drawing.Color.Lime
                lblIn1.ForeColor = System.Drawing.Color.Black
            Else
                lblIn1.Text = "0"
                lblIn1.BackColor = System.Drawing.Color.Red
                lblIn1.ForeColor = System.Drawing.Color.White
            End If
            If RA(2) = True Then
                lblIn2.Text = "1"
                lblIn2.BackColor = System.Drawing.Color.Lime
                lblIn2.ForeColor = System.Drawing.Color.Black
            Else
                lblIn2.Text = "0"
                lblIn2.BackColor = System.Drawing.Color.Red
                lblIn2.ForeColor = System.Drawing.Color.White
            End If
            If RA(3) = True Then
                lblIn3.Text = "1"
                lblIn3.BackColor = System.Drawing.Color.Lime
                lblIn3.ForeColor = System.Drawing.Color.Black
            Else
                lblIn3.Text = "0"
                lblIn3.BackColor = System.Drawing.Color.Red
                lblIn3.ForeColor = System.Drawing.Color.White
            End If
            If RA(4) = True Then
                lblIn4.Text = "1"
                lblIn4.BackColor = System.Drawing.Color.Lime
                lblIn4.ForeColor = System.Drawing.Color.Black
            Else
                lblIn4.Text = "0"
                lblIn4.BackColor = System.Drawing.Color.Red
                lblIn4.ForeColor = System.Drawing.Color.White
            End If
            If RA(5) = True Then
                lblIn5.Text = "1"
                lblIn5.BackColor = System.Drawing.Color.Lime
                lblIn5.ForeColor = System.Drawing.Color.Black
            Else
                lblIn5.Text = "0"
                lblIn5.BackColor = System.Drawing.Color.Red
                lblIn5.ForeColor = System.Drawing.Color.White
            End If
            If RA(6) = True Then
                lblIn6.Text = "1"
                lblIn6.BackColor = System.Drawing.Color.Lime
                lblIn6.ForeColor = System.Drawing.Color.Black
            Else
                lblIn6.Text = "0"
                lblIn6.BackColor = System.Drawing.Color.Red
                lblIn6.ForeColor = System.Drawing.Color.White
            End If
            ' RA(7) is the last input element read, so any elements of RA past index 7 are never
            ' displayed.
            If RA(7) = True Then
                lblIn7.Text = "1"
                lblIn7.BackColor = System.Drawing.Color.Lime
                lblIn7.ForeColor = System.Drawing.Color.Black
            Else
                lblIn7.Text = "0"
                lblIn7.BackColor = System.Drawing.Color.Red
                lblIn7.ForeColor = System.Drawing.Color.White
            End If

        End If

        ' The output bank uses the same colour rule as the inputs, mapping RB(n) to lblOut n, and
        ' it is handled independently of the Input flag.
        If Output = True Then

            If RB(0) = True Then
                lblOut0.Text = "1"
                lblOut0.BackColor = System.Drawing.Color.Lime
                lblOut0.ForeColor = System.Drawing.Color.Black

            Else
                lblOut0.Text = "0"
                lblOut0.BackColor = System.Drawing.Color.Red
                lblOut0.ForeColor = System.Drawing.Color.White

            End If
            If RB(1) = True Then
                lblOut1.Text = "1"
                lblOut1.BackColor = System.Drawing.Color.Lime
                lblOut1.ForeColor = System.Drawing.Color.Black
            Else
                lblOut1.Text = "0"
                lblOut1.BackColor = System.Drawing.Color.Red
                lblOut1.ForeColor = System.Drawing.Color.White
            End If
            If RB(2) = True Then
                lblOut2.Text = "1"
                lblOut2.BackColor = System.Drawing.Color.Lime
                lblOut2.ForeColor = System.Drawing.Color.Black
            Else
                lblOut2.Text = "0"
                lblOut2.BackColor = System.Drawing.Color.Red
                lblOut2.ForeColor = System.Drawing.Color.White
            End If
            If RB(3) = True Then
                lblOut3.Text = "1"
                lblOut3.BackColor = System.Drawing.Color.Lime
                lblOut3.ForeColor = System.Drawing.Color.Black
            Else
                lblOut3.Text = "0"
                lblOut3.BackColor = System.Drawing.Color.Red
                lblOut3.ForeColor = System.Drawing.Color.White
            End If
            If RB(4) = True Then
                lblOut4.Text = "1"
                lblOut4.BackColor = System.Drawing.Color.Lime
                lblOut4.ForeColor = System.Drawing.Color.Black
            Else
                lblOut4.Text = "0"
                lblOut4.BackColor = System.Drawing.Color.Red
                lblOut4.ForeColor = System.Drawing.Color.White
            End If
            If RB(5) = True Then
                lblOut5.Text = "1"
                lblOut5.BackColor = System.Drawing.Color.Lime
                lblOut5.ForeColor = System.Drawing.Color.Black
            Else
                lblOut5.Text = "0"
                lblOut5.BackColor = System.Drawing.Color.Red
                lblOut5.ForeColor = System.Drawing.Color.White
            End If
            If RB(6) = True Then
                lblOut6.Text = "1"
                lblOut6.BackColor = System.Drawing.Color.Lime
                lblOut6.ForeColor = System.Drawing.Color.Black
            Else
                lblOut6.Text = "0"
                lblOut6.BackColor = System.Drawing.Color.Red
                lblOut6.ForeColor = System.Drawing.Color.White
            End If
            If RB(7) = True Then
                lblOut7.Text = "1"
                lblOut7.BackColor = System.Drawing.Color.Lime
                lblOut7.ForeColor = System.Drawing.Color.Black
            Else
                lblOut7.Text = "0"
                lblOut7.BackColor = System.Drawing.Color.Red
                lblOut7.ForeColor = System.Drawing.Color.White
            End If
        End If
    End Sub
#End Region

#Region "WAV Playing"
    ''' <summary>
    ''' Stops playback by passing Nothing to WAVPlay, which sends it straight to sndPlaySound with
    ''' WAVPlay's flag value. Unlike WAVLoop, no Try surrounds this path, so an exception from the
    ''' call reaches the caller.
    ''' </summary>
    Public Sub WAVStop()

        WAVPlay(Nothing)

    End Sub

    ''' <summary>
    ''' Starts File through sndPlaySound with the flag value &amp;H9 rather than WAVPlay's &amp;H3.
    ''' Any exception is caught and discarded and the return value is ignored, so a failed call
    ''' gives the caller no signal.
    ''' </summary>
    Public Sub WAVLoop(ByVal File As String)

        Try
            sndPlaySound(File, &H9&)

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Plays File with the flag value &amp;H3 and ignores the return value of sndPlaySound. Because
    ''' WAVStop reuses this method with Nothing, changing the flags here also changes how a stop is
    ''' requested.
    ''' </summary>
    Public Sub WAVPlay(ByVal File As String)

        sndPlaySound(File, &H3&)

    End Sub
#End Region

#Region "Digital Boxes"

#Region "Mouse Down"
    ''' <summary>
    ''' Mouse-down on output box 0 records 0 as the last output clicked and sets the input and motor
    ''' trackers to -1, so after this handler only the output tracker names a box. It then shows
    ''' which box was hit in the status bar.
    ''' </summary>
    Private Sub m_aviOut0_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut0.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 0
        statBar.Text = "AVI Box - Output 0"
        ' The three tracking fields are assigned first, so they already hold this box's selection
        ' when HandleAVIMouseDown runs.
        HandleAVIMouseDown(sender, e)

    End Sub
    ''' <summary>
    ''' Identical to box 0 except for index 1 and its status text; the eight mouse-down handlers
    ''' must be kept in step, because each one hard-codes its own index.
    ''' </summary>
    Private Sub m_aviOut1_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut1.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 1
        statBar.Text = "AVI Box - Output 1"
        HandleAVIMouseDown(sender, e)

    End Sub
    Private Sub m_aviOut2_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut2.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 2
        statBar.Text = "AVI Box - Output 2"
        HandleAVIMouseDown(sender, e)

    End Sub
    Private Sub m_aviOut3_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut3.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 3
        statBar.Text = "AVI Box - Output 3"
        HandleAVIMouseDown(sender, e)

    End Sub
    Private Sub m_aviOut4_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut4.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 4
        statBar.Text = "AVI Box - Output 4"
        HandleAVIMouseDown(sender, e)

    End Sub
    Private Sub m_aviOut5_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut5.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 5
        statBar.Text = "AVI Box - Output 5"
        HandleAVIMouseDown(sender, e)

    End Sub
    Private Sub m_aviOut6_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut6.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 6
        statBar.Text = "AVI Box - Output 6"
        HandleAVIMouseDown(sender, e)

    End Sub
    ''' <summary>
    ''' The index recorded runs from 0 to 7 across the eight handlers, which is the same range
    ''' WriteDigital reads from RB.
    ''' </summary>
    Private Sub m_aviOut7_MouseDownEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent) Handles m_aviOut7.MouseDownEvent

        m_LastInClick = -1
        m_LastMotorClick = -1
        m_LastOutClick = 7
        statBar.Text = "AVI Box - Output 7"
        HandleAVIMouseDown(sender, e)

    End Sub
#End Region

#Region "Mouse Move"

    ''' <summary>
    ''' A move over any box only forwards e to MoveAVI, and the sender is not passed on, so MoveAVI
    ''' receives only the event arguments.
    ''' </summary>
    Private Sub m_aviOut0_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut0.MouseMoveEvent

        MoveAVI(e)

    End Sub

    Private Sub m_aviOut1_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut1.MouseMoveEvent

        MoveAVI(e)

    End Sub

    Private Sub m_aviOut2_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut2.MouseMoveEvent

        MoveAVI(e)

    End Sub

    Private Sub m_aviOut3_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut3.MouseMoveEvent

        MoveAVI(e)

    End Sub

    Private Sub m_aviOut4_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut4.MouseMoveEvent

        MoveAVI(e)

    End Sub

    Private Sub m_aviOut5_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut5.MouseMoveEvent

        MoveAVI(e)

    End Sub

    Private Sub m_aviOut6_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut6.MouseMoveEvent

        MoveAVI(e)

    End Sub

    ''' <summary>
    ''' Box 7's move handler is identical to the other seven, and all of them share MoveAVI.
    ''' </summary>
    Private Sub m_aviOut7_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent) Handles m_aviOut7.MouseMoveEvent

        MoveAVI(e)

    End Sub

#End Region

#Region "Mouse Up"

    ''' <summary>
    ''' Releasing the button over box 0 sets m_aviMouseDown to Nothing. No index field is touched,
    ''' so m_LastOutClick keeps the box chosen at mouse-down.
    ''' </summary>
    Private Sub m_aviOut0_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut0.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    Private Sub m_aviOut1_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut1.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    Private Sub m_aviOut2_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut2.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    Private Sub m_aviOut3_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut3.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    Private Sub m_aviOut4_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut4.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    Private Sub m_aviOut5_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut5.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    Private Sub m_aviOut6_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut6.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub
    ''' <summary>
    ''' All eight release handlers clear the same single field rather than one field per box.
    ''' </summary>
    Private Sub m_aviOut7_MouseUpEvent(ByVal sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseUpEvent) Handles m_aviOut7.MouseUpEvent

        m_aviMouseDown = Nothing

    End Sub

#End Region

#Region "Double Click Events"

    ''' <summary>
    ''' Double-click passes the box itself, cast from sender to AxAnimation, so
    ''' LoadandDisplayAVIImage acts on whichever control raised the event. CType throws if sender is
    ''' not an AxAnimation.
    ''' </summary>
    Private Sub m_aviOut0_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut0.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    Private Sub m_aviOut1_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut1.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    Private Sub m_aviOut2_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut2.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    Private Sub m_aviOut3_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut3.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    Private Sub m_aviOut4_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut4.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    Private Sub m_aviOut5_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut5.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    Private Sub m_aviOut6_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut6.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

    ''' <summary>
    ''' Like the other seven, box 7's double-click does not update m_LastOutClick; only mouse-down
    ''' records the box index.
    ''' </summary>
    Private Sub m_aviOut7_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_aviOut7.DblClick

        LoadandDisplayAVIImage(CType(sender, AxMSComCtl2.AxAnimation))

    End Sub

#End Region

#End Region

End Class
