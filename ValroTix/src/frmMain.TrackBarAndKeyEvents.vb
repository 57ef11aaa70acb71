' Lets the user drag analogue track bars around the layout area inside PictureBox1, edit them in a
' settings dialog, and act on the selected layout control from the keyboard. A track bar press
' records the drag offset and makes the bar the current selection, clearing the picture, avi and
' button selections. Later mouse moves reposition the bar until release, and a second quick press
' opens the dialog. Key events from the form, its panels, the track bars and the m_btnIn buttons
' all go through MyKeyDown. MyKeyDown acts on whichever selection field is set, and uses the
' status bar text to tell input, output and motor pictures apart. The KeyUp handlers reset
' m_DropNumber to -1 and clear the Ctrl flag, so both last only while their key is held.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Track bar being dragged. It is set on mouse down and cleared on mouse up or after the
    ''' settings dialog, and MoveTrk moves nothing while it is Nothing.
    ''' </summary>
    Dim m_TrkMouseDown As TrackBar
    ''' <summary>
    ''' Cleared when m_btnIn7 is released.
    ''' </summary>
    Dim m_btnMouseDown As Button
    ''' <summary>
    ''' Slot number of the last pressed track bar, 0 to 3 from the handlers here. It is used as the
    ''' index into m_AnaUsed and m_TRKColors when that bar is deleted or recoloured.
    ''' </summary>
    Dim m_LastAnaClick As Integer
    ''' <summary>
    ''' True from a Ctrl press until a Ctrl release reaches one of the KeyUp handlers below.
    ''' </summary>
    Dim m_CTRLDown As Boolean
    ''' <summary>
    ''' Column of m_pctFileNames shown by PageUp and PageDown. It keeps its value between presses,
    ''' which lets motor images step through columns 0 to 3.
    ''' </summary>
    Private m_TestImageColumn As Integer

#Region "Move Button"
    ''' <summary>
    ''' Ends a drag of m_btnIn7 and resets lblIn7 to "0" with white text on red.
    ''' </summary>
    Private Sub m_btnIn7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn7.MouseUp
        m_btnMouseDown = Nothing
        Me.lblIn7.Text = "0"
        Me.lblIn7.BackColor = Color.Red
        Me.lblIn7.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Mouse moves over m_btnIn7 are passed straight to MoveBtn.
    ''' </summary>
    Private Sub m_btnIn7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn7.MouseMove
        MoveBtn(e)
    End Sub
#End Region

#Region "Track Bar"

    ''' <summary>
    ''' Follows the mouse while a track bar is held. The offset recorded at mouse down keeps the
    ''' grab point under the cursor.
    ''' </summary>
    Private Sub MoveTrk(ByRef e As System.Windows.Forms.MouseEventArgs)
        Dim x, y As Integer

        If Not m_TrkMouseDown Is Nothing Then
            m_TrkMouseDown.BringToFront()
            ' e.X is relative to the bar itself, which has already moved, so the new position is
            ' the current Left plus the cursor's shift from the grab point. Example: Left 100,
            ' grabbed at X 10, cursor now at X 15 gives x = 105.
            x = m_TrkMouseDown.Left + (e.X - m_MoveX)
            y = m_TrkMouseDown.Top + (e.Y - m_MoveY)
            'boundary checking for dragged track bar
            If (x >= Me.PictureBox1.Left) And (x + m_TrkMouseDown.Width <= Me.PictureBox1.Left + Me.PictureBox1.Width) Then
                ' Each axis is checked on its own. Near an edge, the bar can still slide along the
                ' other axis while the blocked axis stays put.
                m_TrkMouseDown.Left = x
            End If
            If (y >= Me.PictureBox1.Top) And (y + m_TrkMouseDown.Height <= Me.PictureBox1.Top + Me.PictureBox1.Height) Then
                m_TrkMouseDown.Top = y
            End If
            ' Called on every move event while dragging, even when both axis checks rejected the
            ' move.
            SetDirty()
        End If
    End Sub

    ''' <summary>
    ''' Makes the pressed track bar both the dragged control and the current selection, and
    ''' remembers the grab point for MoveTrk.
    ''' </summary>
    Private Sub HandleTrkDown(ByRef myTrack As TrackBar, ByVal Number As Integer, ByVal MouseLoc As Point)
        m_LastAnaClick = Number

        m_TrkMouseDown = myTrack
        m_TrkLastMouseClick = myTrack
        ' The other selections are cleared because MyKeyDown tests picture, then avi, then button,
        ' then track bar. Any leftover selection would win over this bar.
        m_pctLastMouseClick = Nothing
        m_btnLastMouseClick = Nothing
        m_aviMouseDown = Nothing
        m_aviLastMouseClick = Nothing
        ' Any highlight from a previous selection is removed, and the layout is repainted without
        ' it.
        ClearHighlight()
        PictureBox1.Invalidate()
        ' The track bar number here is also the slot index used by m_AnaUsed and m_TRKColors.
        statBar.Text = "Track Bar - Analogue Input A" & Number

        ' Position of the press inside the bar, in the bar's own coordinates. MoveTrk subtracts it
        ' from later mouse positions.
        m_MoveX = MouseLoc.X
        m_MoveY = MouseLoc.Y
    End Sub

    ''' <summary>
    ''' Opens frmTrackBar pre-filled with the bar's orientation, size and colour, and copies the
    ''' edited values back only if the dialog returns OK.
    ''' </summary>
    Private Sub SetTrkDetail(ByRef myTrack As TrackBar)
        ' The undo snapshot is taken before the dialog opens, so it is recorded even when the
        ' dialog is cancelled.
        SetupUndo()
        Dim frm As New frmTrackBar
        If myTrack.Orientation = Orientation.Vertical Then
            frm.CheckBox1.Checked = True
        End If
        ' TrackBar3 in the dialog carries the size both ways: it starts at the bar's size and its
        ' size after OK becomes the bar's new size.
        frm.TrackBar3.Height = myTrack.Height
        frm.TrackBar3.Width = myTrack.Width
        frm.btnFore.BackColor = myTrack.BackColor
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            If frm.CheckBox1.Checked Then
                myTrack.Orientation = Orientation.Vertical
            Else
                myTrack.Orientation = Orientation.Horizontal
            End If
            myTrack.Height = frm.TrackBar3.Height
            myTrack.Width = frm.TrackBar3.Width
            myTrack.BackColor = frm.btnFore.BackColor
            ' Stored under m_LastAnaClick, which HandleTrkDown set when this bar was last pressed.
            ' Color.ToString gives text such as "Color [Red]".
            m_TRKColors(m_LastAnaClick) = myTrack.BackColor.ToString
            SetDirty()
        End If
        frm.Dispose()
        frm = Nothing
        ' A pending drag is dropped, so the mouse moves that follow the modal dialog do not move
        ' the bar.
        m_TrkMouseDown = Nothing
    End Sub
    ''' <summary>
    ''' Slot 0 bar. m_TrkMouseDown is set before the button test, so a press with any button marks
    ''' the bar as dragged until MouseUp. Only a left press updates the grab point and the
    ''' selection.
    ''' </summary>
    Private Sub m_TrkA0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA0.MouseDown
        m_TrkMouseDown = m_trkA0
        If e.Button = MouseButtons.Left Then
            ' A second left press on the same track bar while mDblClick is still set counts as a
            ' double click and opens the settings dialog. A first press arms the 500 ms timer and
            ' starts a drag.
            If mDblClick And m_TrkLastMouseClick Is sender Then
                tmrDblClick.Enabled = False
                mDblClick = False
                SetTrkDetail(CType(sender, TrackBar))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleTrkDown(m_trkA0, 0, New Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Release ends the drag. The bar stays selected through m_TrkLastMouseClick, so keys still act
    ''' on it.
    ''' </summary>
    Private Sub m_TrkA0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA0.MouseUp
        m_TrkMouseDown = Nothing
    End Sub

    ''' <summary>
    ''' MoveTrk ignores the move unless a drag is in progress.
    ''' </summary>
    Private Sub m_TrkA0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA0.MouseMove
        MoveTrk(e)
    End Sub

    ''' <summary>
    ''' The key is marked handled so the track bar does not also apply it as its own input, such as
    ''' arrow keys changing its value. Arrows move the control instead.
    ''' </summary>
    Private Sub m_trkA0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_trkA0.KeyDown
        MyKeyDown(e.KeyCode)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Same pattern as slot 0, with slot number 1. The handlers for A2 and A3 below use slots 2 and
    ''' 3.
    ''' </summary>
    Private Sub m_TrkA1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA1.MouseDown
        m_TrkMouseDown = m_trkA1
        If e.Button = MouseButtons.Left Then
            ' The sender check makes a quick press on a different bar start a new drag rather than
            ' open a dialog.
            If mDblClick And m_TrkLastMouseClick Is sender Then
                tmrDblClick.Enabled = False
                mDblClick = False
                SetTrkDetail(CType(sender, TrackBar))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleTrkDown(m_trkA1, 1, New Point(e.X, e.Y))
            End If
        End If
    End Sub
    Private Sub m_TrkA1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA1.MouseUp
        m_TrkMouseDown = Nothing
    End Sub

    Private Sub m_TrkA1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA1.MouseMove
        MoveTrk(e)
    End Sub

    Private Sub m_trkA1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_trkA1.KeyDown
        MyKeyDown(e.KeyCode)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Slot 2 bar, handled the same way as slot 0.
    ''' </summary>
    Private Sub m_TrkA2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA2.MouseDown
        m_TrkMouseDown = m_trkA2
        If e.Button = MouseButtons.Left Then
            If mDblClick And m_TrkLastMouseClick Is sender Then
                tmrDblClick.Enabled = False
                mDblClick = False
                SetTrkDetail(CType(sender, TrackBar))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleTrkDown(m_trkA2, 2, New Point(e.X, e.Y))
            End If
        End If
    End Sub
    Private Sub m_TrkA2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA2.MouseUp
        m_TrkMouseDown = Nothing
    End Sub

    Private Sub m_TrkA2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA2.MouseMove
        MoveTrk(e)
    End Sub

    Private Sub m_trkA2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_trkA2.KeyDown
        MyKeyDown(e.KeyCode)
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Slot 3 bar, handled the same way as slot 0.
    ''' </summary>
    Private Sub m_TrkA3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA3.MouseDown
        m_TrkMouseDown = m_trkA3
        If e.Button = MouseButtons.Left Then
            If mDblClick And m_TrkLastMouseClick Is sender Then
                tmrDblClick.Enabled = False
                mDblClick = False
                SetTrkDetail(CType(sender, TrackBar))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleTrkDown(m_trkA3, 3, New Point(e.X, e.Y))
            End If
        End If
    End Sub
    Private Sub m_TrkA3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA3.MouseUp
        m_TrkMouseDown = Nothing
    End Sub

    Private Sub m_TrkA3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_trkA3.MouseMove
        MoveTrk(e)
    End Sub

    Private Sub m_trkA3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_trkA3.KeyDown
        MyKeyDown(e.KeyCode)
        e.Handled = True
    End Sub
#End Region

#Region "Get Key Code"

    ''' <summary>
    ''' Shared key handler. It acts on the current selection, checking picture first, then avi, then
    ''' button, then track bar. For picture and avi selections, it picks input, output or motor by
    ''' which word appears in the status bar text.
    ''' </summary>
    Private Sub MyKeyDown(ByVal KeyCode As Keys)
        Dim i As Integer
        ' The flag is set before the Select, and no case matches Keys.ControlKey. It is
        ' cleared again in the KeyUp handlers.
        If KeyCode = Keys.ControlKey Then m_CTRLDown = True
        Select Case KeyCode
            ' Delete and Backspace remove the selected control from the fill panel and free its
            ' slot. An undo snapshot is taken first, even when nothing is selected.
            Case Keys.Back, Keys.Delete
                SetupUndo()
                If Not m_pctLastMouseClick Is Nothing Then 'picturebox
                    Me.frmMain_Fill_Panel.Controls.Remove(m_pctLastMouseClick)
                    ' "Input" is tested before "Output" and "Motor", so a status text containing
                    ' more than one of these words is treated as input.
                    If Me.statBar.Text.IndexOf("Input") > -1 Then
                        m_InUsed(m_LastInClick) = False
                        ' Input slots use rows 1 to 8 of m_pctFileNames, one row per slot, and two
                        ' columns are cleared. Example: input slot 2 is row 3.
                        m_pctFileNames(m_LastInClick + 1, 0) = ""
                        m_pctFileNames(m_LastInClick + 1, 1) = ""
                    ElseIf Me.statBar.Text.IndexOf("Output") > -1 Then
                        m_OutUsed(m_LastOutClick) = False
                        ' Output slots start at row 9. Example: output slot 3 is row 12. The
                        ' output's sound entry is cleared along with its two image columns.
                        m_pctFileNames(m_LastOutClick + 9, 0) = ""
                        m_pctFileNames(m_LastOutClick + 9, 1) = ""
                        m_OutSound(m_LastOutClick) = ""
                    ElseIf Me.statBar.Text.IndexOf("Motor") > -1 Then
                        m_MotorUsed(m_LastMotorClick) = False
                        ' Motor slots start at row 17 and have four image columns, all of which
                        ' are cleared.
                        m_pctFileNames(m_LastMotorClick + 17, 0) = ""
                        m_pctFileNames(m_LastMotorClick + 17, 1) = ""
                        m_pctFileNames(m_LastMotorClick + 17, 2) = ""
                        m_pctFileNames(m_LastMotorClick + 17, 3) = ""
                    End If
                    m_pctLastMouseClick = Nothing
                    ' The status text is emptied. Until another control is clicked, later picture
                    ' and avi commands that need the category word find no match.
                    Me.statBar.Text = ""
                    SetDirty()
                    ClearHighlight()
                ElseIf Not m_aviLastMouseClick Is Nothing Then 'avi
                    ' An avi control frees its slot with the same row layout as a picture.
                    Me.frmMain_Fill_Panel.Controls.Remove(m_aviLastMouseClick)
                    If Me.statBar.Text.IndexOf("Input") > -1 Then
                        m_InUsed(m_LastInClick) = False
                        m_pctFileNames(m_LastInClick + 1, 0) = ""
                        m_pctFileNames(m_LastInClick + 1, 1) = ""
                    ElseIf Me.statBar.Text.IndexOf("Output") > -1 Then
                        m_OutUsed(m_LastOutClick) = False
                        m_pctFileNames(m_LastOutClick + 9, 0) = ""
                        m_pctFileNames(m_LastOutClick + 9, 1) = ""
                        m_OutSound(m_LastOutClick) = ""
                    ElseIf Me.statBar.Text.IndexOf("Motor") > -1 Then
                        m_MotorUsed(m_LastMotorClick) = False
                        m_pctFileNames(m_LastMotorClick + 17, 0) = ""
                        m_pctFileNames(m_LastMotorClick + 17, 1) = ""
                        m_pctFileNames(m_LastMotorClick + 17, 2) = ""
                        m_pctFileNames(m_LastMotorClick + 17, 3) = ""
                    End If
                    m_aviLastMouseClick = Nothing
                    Me.statBar.Text = ""
                    SetDirty()
                    ClearHighlight()
                ElseIf Not m_btnLastMouseClick Is Nothing Then 'button
                    Me.frmMain_Fill_Panel.Controls.Remove(m_btnLastMouseClick)
                    ' A deleted button frees the input slot given by m_LastInClick.
                    m_InUsed(m_LastInClick) = False
                    m_btnLastMouseClick = Nothing
                    Me.statBar.Text = ""
                    SetDirty()
                    ClearHighlight()
                ElseIf Not m_TrkLastMouseClick Is Nothing Then 'TrackBar
                    Me.frmMain_Fill_Panel.Controls.Remove(m_TrkLastMouseClick)
                    ' A deleted track bar frees its analogue slot.
                    m_AnaUsed(m_LastAnaClick) = False
                    m_TrkLastMouseClick = Nothing
                    Me.statBar.Text = ""
                    SetDirty()
                    ClearHighlight()
                End If
            Case Keys.Return
                ' Enter opens the editor for the selected control. Pictures choose the single,
                ' dual or quad loader by the status bar category.
                If Not m_pctLastMouseClick Is Nothing Then 'picturebox
                    If Me.statBar.Text.IndexOf("Input") > -1 Then
                        LoadandDisplayInputImage(m_pctLastMouseClick)
                    ElseIf Me.statBar.Text.IndexOf("Output") > -1 Then
                        LoadandDisplayDualImage(m_pctLastMouseClick)
                    ElseIf Me.statBar.Text.IndexOf("Motor") > -1 Then
                        LoadandDisplayQuadImage(m_pctLastMouseClick)
                    End If
                ElseIf Not m_aviLastMouseClick Is Nothing Then 'avi
                    LoadandDisplayAVIImage(m_aviLastMouseClick)
                ElseIf Not m_btnLastMouseClick Is Nothing Then 'button
                    SetBtnDetail(m_btnLastMouseClick)
                ElseIf Not m_TrkLastMouseClick Is Nothing Then 'TrackBar
                    SetTrkDetail(m_TrkLastMouseClick)
                End If
            Case Keys.PageUp
                ' PageUp switches which stored image the selected picture shows. Nothing happens,
                ' and the final UpdatePreview is skipped, when no picture is selected.
                If (m_pctLastMouseClick Is Nothing) Then
                    Exit Sub
                End If
                If Me.statBar.Text.IndexOf("Input") <> -1 Then 'Input
                    i = m_LastInClick + 1
                    ' Inputs and outputs jump straight to column 1, while PageDown below uses
                    ' column 0.
                    m_TestImageColumn = 1
                ElseIf Me.statBar.Text.IndexOf("Output") <> -1 Then 'Output
                    i = m_LastOutClick + 9
                    m_TestImageColumn = 1
                ElseIf Me.statBar.Text.IndexOf("Motor") <> -1 Then 'Motor
                    i = m_LastMotorClick + 17
                    ' Motors step forward through columns 0 to 3 and wrap. Example: column 3 goes
                    ' to 0, and column 1 goes to 2.
                    If m_TestImageColumn < 3 Then
                        m_TestImageColumn = m_TestImageColumn + 1
                    Else
                        m_TestImageColumn = 0
                    End If
                Else
                    ' With no category word in the status text, the method exits without changing
                    ' the image or running UpdatePreview.
                    Exit Sub
                End If
                ' The old image is kept so it can be released after the new one is assigned.
                Dim shownImage As Image = m_pctLastMouseClick.Image
                ' In Visual Basic, a Nothing string compares equal to "", so an empty or missing
                ' file name leaves the picture blank.
                If m_pctFileNames(i, m_TestImageColumn) <> Nothing Then
                    ' A name whose file is not in gWorkingFolder also leaves the picture blank
                    ' instead of failing in Image.FromFile.
                    If System.IO.File.Exists(gWorkingFolder + "\" + m_pctFileNames(i, m_TestImageColumn)) Then
                        m_pctLastMouseClick.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(i, m_TestImageColumn)))
                    Else
                        m_pctLastMouseClick.Image = Nothing
                    End If
                Else
                    m_pctLastMouseClick.Image = Nothing
                End If
                ' The image shown before is released, so its file is not kept open.
                If shownImage IsNot Nothing Then shownImage.Dispose()
            Case Keys.PageDown
                ' PageDown mirrors PageUp, with the same early exits.
                If (m_pctLastMouseClick Is Nothing) Then
                    Exit Sub
                End If
                If Me.statBar.Text.IndexOf("Input") <> -1 Then 'Input
                    i = m_LastInClick + 1
                    m_TestImageColumn = 0
                ElseIf Me.statBar.Text.IndexOf("Output") <> -1 Then 'Output
                    i = m_LastOutClick + 9
                    m_TestImageColumn = 0
                ElseIf Me.statBar.Text.IndexOf("Motor") <> -1 Then 'Motor
                    i = m_LastMotorClick + 17
                    ' Motors step backward and wrap. Example: column 0 goes to 3, and column 2
                    ' goes to 1.
                    If m_TestImageColumn > 0 Then
                        m_TestImageColumn = m_TestImageColumn - 1
                    Else
                        m_TestImageColumn = 3
                    End If
                Else
                    Exit Sub
                End If
                Dim shownImage As Image = m_pctLastMouseClick.Image
                If m_pctFileNames(i, m_TestImageColumn) <> Nothing Then
                    If System.IO.File.Exists(gWorkingFolder + "\" + m_pctFileNames(i, m_TestImageColumn)) Then
                        m_pctLastMouseClick.Image = Image.FromFile(System.IO.Path.Combine(gWorkingFolder, m_pctFileNames(i, m_TestImageColumn)))
                    Else
                        m_pctLastMouseClick.Image = Nothing
                    End If
                Else
                    m_pctLastMouseClick.Image = Nothing
                End If
                ' The image shown before is released, so its file is not kept open.
                If shownImage IsNot Nothing Then shownImage.Dispose()
            ' Arrow keys and the matching number pad keys nudge the selected control by one pixel.
            ' The position is clamped to 0 through PictureBox1's width or height minus the
            ' control's size.
            Case Keys.Left, Keys.NumPad4
                If Not m_pctLastMouseClick Is Nothing Then 'picturebox
                    ' A control already at 0 stays there, but SetDirty still runs.
                    If m_pctLastMouseClick.Left > 0 Then m_pctLastMouseClick.Left = m_pctLastMouseClick.Left - 1
                    SetDirty()
                    ' For pictures and avi controls, m_BorderPos is kept at the control's new
                    ' location and the layout is repainted. Buttons and track bars update neither.
                    m_BorderPos = m_pctLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_aviLastMouseClick Is Nothing Then 'avi
                    If m_aviLastMouseClick.Left > 0 Then m_aviLastMouseClick.Left = m_aviLastMouseClick.Left - 1
                    SetDirty()
                    m_BorderPos = m_aviLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_btnLastMouseClick Is Nothing Then 'button
                    If m_btnLastMouseClick.Left > 0 Then m_btnLastMouseClick.Left = m_btnLastMouseClick.Left - 1
                    SetDirty()
                ElseIf Not m_TrkLastMouseClick Is Nothing Then 'trackbar
                    If m_TrkLastMouseClick.Left > 0 Then m_TrkLastMouseClick.Left = m_TrkLastMouseClick.Left - 1
                    SetDirty()

                End If
            Case Keys.Right, Keys.NumPad6
                If Not m_pctLastMouseClick Is Nothing Then 'picturebox
                    ' Example: with PictureBox1 640 wide and a control 40 wide, Left can grow to
                    ' at most 600.
                    If m_pctLastMouseClick.Left < (PictureBox1.Width - m_pctLastMouseClick.Width) Then m_pctLastMouseClick.Left = m_pctLastMouseClick.Left + 1
                    SetDirty()
                    m_BorderPos = m_pctLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_aviLastMouseClick Is Nothing Then 'avi
                    If m_aviLastMouseClick.Left < (PictureBox1.Width - m_aviLastMouseClick.Width) Then m_aviLastMouseClick.Left = m_aviLastMouseClick.Left + 1
                    SetDirty()
                    m_BorderPos = m_aviLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_btnLastMouseClick Is Nothing Then 'button
                    If m_btnLastMouseClick.Left < (PictureBox1.Width - m_btnLastMouseClick.Width) Then m_btnLastMouseClick.Left = m_btnLastMouseClick.Left + 1
                    SetDirty()
                ElseIf Not m_TrkLastMouseClick Is Nothing Then 'trackbar
                    If m_TrkLastMouseClick.Left < (PictureBox1.Width - m_TrkLastMouseClick.Width) Then m_TrkLastMouseClick.Left = m_TrkLastMouseClick.Left + 1
                    SetDirty()

                End If
            ' Up lowers Top by one pixel, and Top stays at 0 or above.
            Case Keys.Up, Keys.NumPad8
                If Not m_pctLastMouseClick Is Nothing Then 'picturebox
                    If m_pctLastMouseClick.Top > 0 Then m_pctLastMouseClick.Top = m_pctLastMouseClick.Top - 1
                    SetDirty()
                    m_BorderPos = m_pctLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_aviLastMouseClick Is Nothing Then 'avi
                    If m_aviLastMouseClick.Top > 0 Then m_aviLastMouseClick.Top = m_aviLastMouseClick.Top - 1
                    SetDirty()
                    m_BorderPos = m_aviLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_btnLastMouseClick Is Nothing Then 'button
                    If m_btnLastMouseClick.Top > 0 Then m_btnLastMouseClick.Top = m_btnLastMouseClick.Top - 1
                    SetDirty()
                ElseIf Not m_TrkLastMouseClick Is Nothing Then 'trackbar
                    If m_TrkLastMouseClick.Top > 0 Then m_TrkLastMouseClick.Top = m_TrkLastMouseClick.Top - 1
                    SetDirty()

                End If
            Case Keys.Down, Keys.NumPad2
                If Not m_pctLastMouseClick Is Nothing Then 'picturebox
                    ' Down stops once the control's bottom edge reaches PictureBox1's height.
                    If m_pctLastMouseClick.Top < (PictureBox1.Height - m_pctLastMouseClick.Height) Then m_pctLastMouseClick.Top = m_pctLastMouseClick.Top + 1
                    SetDirty()
                    m_BorderPos = m_pctLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_aviLastMouseClick Is Nothing Then 'avi
                    If m_aviLastMouseClick.Top < (PictureBox1.Height - m_aviLastMouseClick.Height) Then m_aviLastMouseClick.Top = m_aviLastMouseClick.Top + 1
                    SetDirty()
                    m_BorderPos = m_aviLastMouseClick.Location
                    PictureBox1.Invalidate()
                ElseIf Not m_btnLastMouseClick Is Nothing Then 'button
                    If m_btnLastMouseClick.Top < (PictureBox1.Height - m_btnLastMouseClick.Height) Then m_btnLastMouseClick.Top = m_btnLastMouseClick.Top + 1
                    SetDirty()
                ElseIf Not m_TrkLastMouseClick Is Nothing Then 'trackbar
                    If m_TrkLastMouseClick.Top < (PictureBox1.Height - m_TrkLastMouseClick.Height) Then m_TrkLastMouseClick.Top = m_TrkLastMouseClick.Top + 1
                    SetDirty()

                End If
            ' Digit keys 0 to 7 set m_DropNumber to the same value. Every KeyUp handler here
            ' resets it to -1, so the value holds only while the key is down.
            Case Keys.D0
                m_DropNumber = 0
            Case Keys.D1
                m_DropNumber = 1
            Case Keys.D2
                m_DropNumber = 2
            Case Keys.D3
                m_DropNumber = 3
            Case Keys.D4
                m_DropNumber = 4
            Case Keys.D5
                m_DropNumber = 5
            Case Keys.D6
                m_DropNumber = 6
            Case Keys.D7
                m_DropNumber = 7
            ' Letter keys A to D map to drop numbers 0 to 3.
            Case Keys.A
                m_DropNumber = 0
            Case Keys.B
                m_DropNumber = 1
            Case Keys.C
                m_DropNumber = 2
            Case Keys.D
                m_DropNumber = 3
            ' F12 calls UpdatePreview here and again after the Select.
            Case Keys.F12
                UpdatePreview()
        End Select
        ' Runs after every key that reaches the end of the Select. Only the early exits in PageUp
        ' and PageDown skip it.
        UpdatePreview()
    End Sub

    ''' <summary>
    ''' Keys pressed on the form, toolbox, preview, digital and info panels all go to MyKeyDown.
    ''' </summary>
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        MyKeyDown(e.KeyCode)
    End Sub

    Private Sub Toolbox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Toolbox.KeyDown
        MyKeyDown(e.KeyCode)
    End Sub

    Private Sub Preview_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pnlPreview.KeyDown
        MyKeyDown(e.KeyCode)
    End Sub

    ''' <summary>
    ''' Releasing a key ends any drop number, and releasing Ctrl clears the Ctrl flag.
    ''' </summary>
    Private Sub Toolbox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Toolbox.KeyUp
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same reset for keys released on the preview panel.
    ''' </summary>
    Private Sub Preview_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pnlPreview.KeyUp
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        m_DropNumber = -1
    End Sub

    Private Sub pnlDigi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pnlDigi.KeyDown
        MyKeyDown(e.KeyCode)
    End Sub

    ''' <summary>
    ''' Same reset for keys released on the digital panel.
    ''' </summary>
    Private Sub pnlDigi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pnlDigi.KeyUp
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        m_DropNumber = -1
    End Sub

    Private Sub pnlInfo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pnlInfo.KeyDown
        MyKeyDown(e.KeyCode)
    End Sub

    ''' <summary>
    ''' Same reset for keys released on the info panel.
    ''' </summary>
    Private Sub pnlInfo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles pnlInfo.KeyUp
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same reset for keys released on the form itself.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' The m_btnIn buttons act on keys when they are released. A digit or letter sets m_DropNumber
    ''' in MyKeyDown, and it is reset to -1 right after.
    ''' </summary>
    Private Sub m_btnIn0_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn0.KeyUp
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    Private Sub m_btnIn1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn1.KeyUp
        ' Before handling the key, the first docked control pane is activated. m_btnIn0's handler
        ' skips this step.
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same handling as m_btnIn1.
    ''' </summary>
    Private Sub m_btnIn2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn2.KeyUp
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same handling as m_btnIn1.
    ''' </summary>
    Private Sub m_btnIn3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn3.KeyUp
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same handling as m_btnIn1.
    ''' </summary>
    Private Sub m_btnIn4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn4.KeyUp
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same handling as m_btnIn1.
    ''' </summary>
    Private Sub m_btnIn5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn5.KeyUp
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same handling as m_btnIn1.
    ''' </summary>
    Private Sub m_btnIn6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn6.KeyUp
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub

    ''' <summary>
    ''' Same handling as m_btnIn1.
    ''' </summary>
    Private Sub m_btnIn7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles m_btnIn7.KeyUp
        UltraDockManager1.ControlPanes(0).Activate()
        If e.KeyCode = Keys.ControlKey Then m_CTRLDown = False
        MyKeyDown(e.KeyCode)
        e.Handled = True
        m_DropNumber = -1
    End Sub
#End Region

End Class
