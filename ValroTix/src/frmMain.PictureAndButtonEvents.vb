' Routes mouse input on the form's output, motor and input picture boxes and on its eight input
' buttons to shared selection, drag and edit helpers. A press on a picture box writes that box's
' index into one of three last-click fields and sets the other two to -1, shows its name in the
' status bar, then hands off to HandlePCTMouseDown. For picture boxes, MouseMove forwards to
' MovePct and MouseUp clears m_pctMouseDown. A double click opens an image view chosen by kind of
' box. Input buttons are dragged inside PictureBox1 by MoveBtn, using the grab point HandleBtnDown
' stores, and light their matching lblIn label while held. They detect their own double click
' through mDblClick and tmrDblClick, which opens SetBtnDetail's dialog to edit the button's text,
' size, style and colors.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32
Imports System
Imports System.Drawing
Imports System.Drawing.Printing
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Picture Boxes"
    ''' <summary>
    ''' Outputs 6 and 7 open the dual image view; the sender is cast back to PictureBox because only
    ''' picture boxes are wired to these handlers.
    ''' </summary>
    Private Sub m_pctOut6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctOut6.DoubleClick
        LoadandDisplayDualImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    Private Sub m_pctOut6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctOut6.MouseDown
        ' After this press only m_LastOutClick holds an index, so the three last-click fields tell
        ' which kind of box was picked.
        m_LastInClick = -1 'Reset the last input click
        m_LastMotorClick = -1 'Reset the last Motor click
        m_LastOutClick = 6
        statBar.Text = "Picture Box - Output 6"
        ' HandlePCTMouseDown runs last, when the last-click fields and status text already name
        ' this box.
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctOut6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctOut6.MouseUp
        ' Clearing m_pctMouseDown is how a picture box drag ends; the next MouseDown starts a new
        ' one.
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctOut6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctOut6.MouseMove
        ' Every move over the box is forwarded, pressed or not; MouseUp above is what clears
        ' m_pctMouseDown between drags.
        MovePct(e)
    End Sub

    Private Sub m_pctOut7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctOut7.DoubleClick
        LoadandDisplayDualImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Same pattern as output 6, recording index 7.
    ''' </summary>
    Private Sub m_pctOut7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctOut7.MouseDown
        m_LastInClick = -1 'Reset the last input click
        m_LastMotorClick = -1 'Reset the last Motor click
        m_LastOutClick = 7
        statBar.Text = "Picture Box - Output 7"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctOut7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctOut7.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctOut7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctOut7.MouseMove
        MovePct(e)
    End Sub

    ''' <summary>
    ''' Motor boxes open the quad image view instead of the dual one used by outputs.
    ''' </summary>
    Private Sub m_pctMot0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctMot0.DoubleClick
        LoadandDisplayQuadImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    Private Sub m_pctMot0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot0.MouseDown
        m_LastInClick = -1 : 'Reset the last input click
        m_LastOutClick = -1 : 'Reset the last output click
        ' Motor indexes are zero based while the status bar names them by letter, so 0 is shown as
        ' Motor A and 3 as Motor D.
        m_LastMotorClick = 0
        statBar.Text = "Picture Box - Motor A"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctMot0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot0.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctMot0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot0.MouseMove
        MovePct(e)
    End Sub

    Private Sub m_pctMot1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctMot1.DoubleClick
        LoadandDisplayQuadImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Motor B, index 1; the output and input fields go to -1 as for Motor A.
    ''' </summary>
    Private Sub m_pctMot1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot1.MouseDown
        m_LastInClick = -1 : 'Reset the last input click
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = 1
        statBar.Text = "Picture Box - Motor B"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctMot1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot1.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctMot1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot1.MouseMove
        MovePct(e)
    End Sub

    Private Sub m_pctMot2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctMot2.DoubleClick
        LoadandDisplayQuadImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Motor C, index 2.
    ''' </summary>
    Private Sub m_pctMot2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot2.MouseDown
        m_LastInClick = -1 : 'Reset the last input click
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = 2
        statBar.Text = "Picture Box - Motor C"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctMot2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot2.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctMot2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot2.MouseMove
        MovePct(e)
    End Sub

    Private Sub m_pctMot3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctMot3.DoubleClick
        LoadandDisplayQuadImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Motor D, index 3, the highest motor index used here.
    ''' </summary>
    Private Sub m_pctMot3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot3.MouseDown
        m_LastInClick = -1 : 'Reset the last input click
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = 3
        statBar.Text = "Picture Box - Motor D"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctMot3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot3.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctMot3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctMot3.MouseMove
        MovePct(e)
    End Sub

    ''' <summary>
    ''' Input boxes open the input image view.
    ''' </summary>
    Private Sub m_pctIn0_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn0.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    Private Sub m_pctIn0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn0.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        ' m_LastInClick is also written by HandleBtnDown for the input buttons, so it holds
        ' whichever input box or button was pressed last.
        m_LastInClick = 0
        statBar.Text = "Picture Box - Input 0"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn0.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn0.MouseMove
        MovePct(e)
    End Sub

    Private Sub m_pctIn1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn1.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 1; same reset of the output and motor fields before recording the index.
    ''' </summary>
    Private Sub m_pctIn1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn1.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 1
        statBar.Text = "Picture Box - Input 1"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn1.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn1.MouseMove
        MovePct(e)
    End Sub
    Private Sub m_pctIn2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn2.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 2.
    ''' </summary>
    Private Sub m_pctIn2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn2.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 2
        statBar.Text = "Picture Box - Input 2"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn2.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn2.MouseMove
        MovePct(e)
    End Sub

    Private Sub m_pctIn3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn3.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 3.
    ''' </summary>
    Private Sub m_pctIn3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn3.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 3
        statBar.Text = "Picture Box - Input 3"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn3.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn3.MouseMove
        MovePct(e)
    End Sub
    Private Sub m_pctIn4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn4.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 4.
    ''' </summary>
    Private Sub m_pctIn4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn4.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 4
        statBar.Text = "Picture Box - Input 4"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn4.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn4.MouseMove
        MovePct(e)
    End Sub

    Private Sub m_pctIn5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn5.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 5.
    ''' </summary>
    Private Sub m_pctIn5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn5.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 5
        statBar.Text = "Picture Box - Input 5"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn5.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn5.MouseMove
        MovePct(e)
    End Sub
    Private Sub m_pctIn6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn6.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 6.
    ''' </summary>
    Private Sub m_pctIn6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn6.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 6
        statBar.Text = "Picture Box - Input 6"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn6.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn6.MouseMove
        MovePct(e)
    End Sub
    Private Sub m_pctIn7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_pctIn7.DoubleClick
        LoadandDisplayInputImage(CType(sender, Windows.Forms.PictureBox))
    End Sub

    ''' <summary>
    ''' Input 7, the highest input index.
    ''' </summary>
    Private Sub m_pctIn7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn7.MouseDown
        m_LastOutClick = -1 : 'Reset the last output click
        m_LastMotorClick = -1 : 'Reset the last Motor click
        m_LastInClick = 7
        statBar.Text = "Picture Box - Input 7"
        HandlePCTMouseDown(sender, e)
    End Sub

    Private Sub m_pctIn7_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn7.MouseUp
        m_pctMouseDown = Nothing
    End Sub

    Private Sub m_pctIn7_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_pctIn7.MouseMove
        MovePct(e)
    End Sub


#End Region

#Region "Button Events and methods"

    ''' <summary>
    ''' Drags the button held in m_btnMouseDown, and does nothing when no button is held.
    ''' </summary>
    Private Sub MoveBtn(ByRef e As System.Windows.Forms.MouseEventArgs)
        'Handles the moving of a button on the image
        Dim target As Windows.Forms.Button
        Dim ToLeft As Integer
        Dim ToTop As Integer

        If Not m_btnMouseDown Is Nothing Then
            target = m_btnMouseDown
            ' BringToFront keeps the dragged button drawn above other controls it passes over.
            target.BringToFront()
            ' e.X and e.Y are relative to the button, so subtracting the grab point in m_MoveX and
            ' m_MoveY gives the cursor's shift. Adding it keeps the grabbed spot under the cursor:
            ' grabbed at X 12, a move at X 20 shifts the button 8 pixels right.
            ToLeft = target.Left + (e.X - m_MoveX)
            ToTop = target.Top + (e.Y - m_MoveY)
            ' Each axis is checked on its own, and a step that would cross a PictureBox1 edge is
            ' dropped for that axis only, so the button can still slide along the other. With
            ' PictureBox1.Left 10 and Width 200 and a button 50 wide, ToLeft is taken only from 10
            ' to 160.
            If ToLeft >= PictureBox1.Left And ToLeft + target.Width <= PictureBox1.Left + PictureBox1.Width Then target.Left = ToLeft
            If ToTop >= PictureBox1.Top And ToTop + target.Height <= PictureBox1.Top + PictureBox1.Height Then target.Top = ToTop
            ' SetDirty runs on every move while a button is held, even when both axes were
            ' rejected.
            SetDirty()
        End If
    End Sub
    ''' <summary>
    ''' Makes the pressed input button the current selection and drag source, and records where
    ''' inside it the mouse went down.
    ''' </summary>
    Private Sub HandleBtnDown(ByRef myButton As Windows.Forms.Button, ByVal Number As Integer, ByVal MouseLoc As System.Drawing.Point)
        'Handles the setting focus on a button on the image
        m_LastInClick = Number
        m_btnMouseDown = myButton
        ' Clearing the picture, track and avi fields leaves the button as the only selection.
        ' m_btnLastMouseClick is what the next MouseDown compares with sender to detect a double
        ' click.
        m_pctLastMouseClick = Nothing
        m_TrkLastMouseClick = Nothing
        m_aviMouseDown = Nothing
        m_aviLastMouseClick = Nothing
        m_btnLastMouseClick = myButton
        statBar.Text = "Button - Input " & Number
        ClearHighlight()
        ' PictureBox1 is invalidated so it repaints after ClearHighlight.
        PictureBox1.Invalidate()
        'Mark the position of the mouse for proper movement
        m_MoveX = MouseLoc.X
        ' The grab point is in button coordinates; MoveBtn subtracts it from each later mouse
        ' position.
        m_MoveY = MouseLoc.Y
    End Sub

    ''' <summary>
    ''' Opens a modal frmBtnText seeded from the button, and copies the edited values back only when
    ''' the dialog returns OK.
    ''' </summary>
    Private Sub SetBtnDetail(ByRef myButton As Windows.Forms.Button)
        'If the double click is pressed, the button detail box will display and 
        'allows the operator to change the size and other properties of the button
        SetupUndo()
        ' The press that reached here set one label to "1"; all eight are put back to "0" on red
        ' so none stays lit while the dialog is open.
        lblIn0.Text = "0" : lblIn0.BackColor = Drawing.Color.Red : lblIn0.ForeColor = Drawing.Color.White
        lblIn1.Text = "0" : lblIn1.BackColor = Drawing.Color.Red : lblIn1.ForeColor = Drawing.Color.White
        lblIn2.Text = "0" : lblIn2.BackColor = Drawing.Color.Red : lblIn2.ForeColor = Drawing.Color.White
        lblIn3.Text = "0" : lblIn3.BackColor = Drawing.Color.Red : lblIn3.ForeColor = Drawing.Color.White
        lblIn4.Text = "0" : lblIn4.BackColor = Drawing.Color.Red : lblIn4.ForeColor = Drawing.Color.White
        lblIn5.Text = "0" : lblIn5.BackColor = Drawing.Color.Red : lblIn5.ForeColor = Drawing.Color.White
        lblIn6.Text = "0" : lblIn6.BackColor = Drawing.Color.Red : lblIn6.ForeColor = Drawing.Color.White
        lblIn7.Text = "0" : lblIn7.BackColor = Drawing.Color.Red : lblIn7.ForeColor = Drawing.Color.White

        Dim frmText As New frmBtnText
        ' m_LastInClick holds this button's number because HandleBtnDown set it on the first press
        ' of the double click.
        frmText.Text = "Edit Input Button " & m_LastInClick.ToString
        frmText.txtName.Text = myButton.Text
        ' A TrackBar raises an exception when given a value outside its Minimum to Maximum range,
        ' and these lines are outside the Try, so the button's width and height must fit the
        ' sliders' ranges.
        frmText.TrackBar1.Value = myButton.Width
        ' TrackBar2 runs inverted: with Maximum 100, a button 30 high starts the slider at 70.
        frmText.TrackBar2.Value = frmText.TrackBar2.Maximum - myButton.Height
        frmText.Button1.Width = myButton.Width
        frmText.Button1.Height = myButton.Height
        frmText.Button1.FlatStyle = myButton.FlatStyle
        ' Items are added in FlatStyle order (Flat 0, Popup 1, Standard 2), so SelectedIndex can
        ' take the enum value directly under Option Strict Off. A button whose style is System,
        ' value 3, has no matching item, and that assignment throws.
        frmText.ComboBox1.Items.Add("Flat")
        frmText.ComboBox1.Items.Add("Popup")
        frmText.ComboBox1.Items.Add("Standard")
        frmText.ComboBox1.SelectedIndex = myButton.FlatStyle
        frmText.btnBack.BackColor = myButton.BackColor
        frmText.btnFore.BackColor = myButton.ForeColor
        ' Results are read from the dialog's preview Button1 and its two color buttons, not from
        ' txtName or the sliders.
        If frmText.ShowDialog = DialogResult.OK Then
            ' If any assignment throws, the exception is swallowed and the properties after it,
            ' the color strings and SetDirty are skipped.
            Try
                myButton.Text = frmText.Button1.Text
                myButton.Width = frmText.Button1.Width
                myButton.Height = frmText.Button1.Height
                myButton.FlatStyle = frmText.Button1.FlatStyle
                myButton.ForeColor = frmText.btnFore.BackColor
                myButton.BackColor = frmText.btnBack.BackColor
                ' Colors are kept as Color.ToString text, such as "Color [Red]" for a named color:
                ' column 0 is the fore color and column 1 the back color, indexed by
                ' m_LastInClick.
                m_btnColors(m_LastInClick, 0) = myButton.ForeColor.ToString
                m_btnColors(m_LastInClick, 1) = myButton.BackColor.ToString
                SetDirty()
            Catch e As Exception
                'do nothing
            End Try
        End If
        frmText.Dispose()
        frmText = Nothing
        ' The MouseDown that opened the dialog had set m_btnMouseDown. Clearing it stops MoveBtn
        ' from dragging the button after the dialog closes.
        m_btnMouseDown = Nothing
        ' UpdatePreview runs whether the dialog was accepted or cancelled.
        UpdatePreview()
    End Sub
    ''' <summary>
    ''' m_btnMouseDown is set for any mouse button, so MoveBtn drags on any press. Only a left press
    ''' lights the label and counts toward a double click.
    ''' </summary>
    Private Sub m_btnIn0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn0.MouseDown
        m_btnMouseDown = m_btnIn0
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn0.Text = "1" : lblIn0.BackColor = Drawing.Color.Lime : lblIn0.ForeColor = Drawing.Color.Black
            ' mDblClick is one flag shared by all eight buttons. A second left press on the same
            ' button while it is still True counts as a double click. The timer is stopped and the
            ' flag cleared before the dialog opens, so the dialog is not treated as part of the next
            ' click.
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                ' m_btnMouseDown stays set while the dialog is open, until SetBtnDetail clears it
                ' at the end.
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                ' A first press sets the flag and starts a 500 ms window on tmrDblClick.
                ' HandleBtnDown records this button so the Is sender test can match the next
                ' press. A press on a different button while the flag is set also lands here and
                ' starts a new window for that button.
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn0, 0, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Releasing ends the drag and returns label 0 to "0" on red.
    ''' </summary>
    Private Sub m_btnIn0_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn0.MouseUp
        m_btnMouseDown = Nothing : lblIn0.Text = "0" : lblIn0.BackColor = Drawing.Color.Red : lblIn0.ForeColor = Drawing.Color.White
    End Sub
    ''' <summary>
    ''' Forwarded on every move; MoveBtn acts only while m_btnMouseDown is set.
    ''' </summary>
    Private Sub m_btnIn0_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn0.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 1 follows button 0's logic, with lblIn1 and index 1.
    ''' </summary>
    Private Sub m_btnIn1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn1.MouseDown
        m_btnMouseDown = m_btnIn1
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn1.Text = "1" : lblIn1.BackColor = Drawing.Color.Lime : lblIn1.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn1, 1, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and resets lblIn1.
    ''' </summary>
    Private Sub m_btnIn1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn1.MouseUp
        m_btnMouseDown = Nothing : lblIn1.Text = "0" : lblIn1.BackColor = Drawing.Color.Red : lblIn1.ForeColor = Drawing.Color.White
    End Sub
    Private Sub m_btnIn1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn1.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 2, driving lblIn2 and index 2.
    ''' </summary>
    Private Sub m_btnIn2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn2.MouseDown
        m_btnMouseDown = m_btnIn2
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn2.Text = "1" : lblIn2.BackColor = Drawing.Color.Lime : lblIn2.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn2, 2, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and resets lblIn2.
    ''' </summary>
    Private Sub m_btnIn2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn2.MouseUp
        m_btnMouseDown = Nothing : lblIn2.Text = "0" : lblIn2.BackColor = Drawing.Color.Red : lblIn2.ForeColor = Drawing.Color.White
    End Sub
    Private Sub m_btnIn2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn2.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 3, driving lblIn3 and index 3.
    ''' </summary>
    Private Sub m_btnIn3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn3.MouseDown
        m_btnMouseDown = m_btnIn3
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn3.Text = "1" : lblIn3.BackColor = Drawing.Color.Lime : lblIn3.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn3, 3, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and resets lblIn3.
    ''' </summary>
    Private Sub m_btnIn3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn3.MouseUp
        m_btnMouseDown = Nothing : lblIn3.Text = "0" : lblIn3.BackColor = Drawing.Color.Red : lblIn3.ForeColor = Drawing.Color.White
    End Sub
    Private Sub m_btnIn3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn3.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 4, driving lblIn4 and index 4.
    ''' </summary>
    Private Sub m_btnIn4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn4.MouseDown
        m_btnMouseDown = m_btnIn4
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn4.Text = "1" : lblIn4.BackColor = Drawing.Color.Lime : lblIn4.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn4, 4, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and resets lblIn4.
    ''' </summary>
    Private Sub m_btnIn4_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn4.MouseUp
        m_btnMouseDown = Nothing : lblIn4.Text = "0" : lblIn4.BackColor = Drawing.Color.Red : lblIn4.ForeColor = Drawing.Color.White
    End Sub
    Private Sub m_btnIn4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn4.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 5, driving lblIn5 and index 5.
    ''' </summary>
    Private Sub m_btnIn5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn5.MouseDown
        m_btnMouseDown = m_btnIn5
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn5.Text = "1" : lblIn5.BackColor = Drawing.Color.Lime : lblIn5.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn5, 5, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and resets lblIn5.
    ''' </summary>
    Private Sub m_btnIn5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn5.MouseUp
        m_btnMouseDown = Nothing : lblIn5.Text = "0" : lblIn5.BackColor = Drawing.Color.Red : lblIn5.ForeColor = Drawing.Color.White
    End Sub
    Private Sub m_btnIn5_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn5.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 6, driving lblIn6 and index 6.
    ''' </summary>
    Private Sub m_btnIn6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn6.MouseDown
        m_btnMouseDown = m_btnIn6
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn6.Text = "1" : lblIn6.BackColor = Drawing.Color.Lime : lblIn6.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn6, 6, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ends the drag and resets lblIn6.
    ''' </summary>
    Private Sub m_btnIn6_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn6.MouseUp
        m_btnMouseDown = Nothing : lblIn6.Text = "0" : lblIn6.BackColor = Drawing.Color.Red : lblIn6.ForeColor = Drawing.Color.White
    End Sub
    Private Sub m_btnIn6_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn6.MouseMove
        MoveBtn(e)
    End Sub
    ''' <summary>
    ''' Button 7, driving lblIn7 and index 7, the highest input number.
    ''' </summary>
    Private Sub m_btnIn7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_btnIn7.MouseDown
        m_btnMouseDown = m_btnIn7
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lblIn7.Text = "1" : lblIn7.BackColor = Drawing.Color.Lime : lblIn7.ForeColor = Drawing.Color.Black
            If mDblClick And m_btnLastMouseClick Is sender Then
                'This is a double click on a button
                tmrDblClick.Enabled = False
                mDblClick = False
                SetBtnDetail(CType(sender, Windows.Forms.Button))
            Else
                mDblClick = True
                tmrDblClick.Interval = 500
                tmrDblClick.Enabled = True
                HandleBtnDown(m_btnIn7, 7, New System.Drawing.Point(e.X, e.Y))
            End If
        End If
    End Sub


#End Region

End Class
