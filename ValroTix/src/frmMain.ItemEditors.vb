' Lets the user edit and arrange the items placed over the canvas PictureBox1: the background
' image, input, output and motor images, output animations, output sounds and motor feedback
' settings. Each editor calls SetupUndo, fills a modal dialog from the stored file names in
' m_pctFileNames (row 0 is the background, m_LastInClick + 1 an input, m_LastOutClick + 9 an
' output, m_LastMotorClick + 17 a motor), and on OK applies the size and files, calls SetDirty and
' stores the item's bounds in m_BorderSize and m_BorderPos before invalidating PictureBox1. The
' mouse-down handlers record the pressed control and the press offset in m_MoveX and m_MoveY, and
' MovePct and MoveAVI read those fields while dragging, so a mouse-down must come before any move.
' ClearHighlight zeroes the stored bounds when the bare background is pressed.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '*******************************************************************************'
    '                    Declarations                                               '
    '*******************************************************************************'

#Region " Variable Declarations "

    'potential mouse down picture box
    Private m_pctMouseDown As PictureBox
    'required for last mouse down click for picture box control
    Private m_pctLastMouseClick As System.Windows.Forms.PictureBox
    'potential mouse down AVI
    Private m_aviMouseDown As AxMSComCtl2.AxAnimation
    'required for last mouse down click for avi
    Private m_aviLastMouseClick As AxMSComCtl2.AxAnimation
    'required for last mouse down click for track bar
    Private m_TrkLastMouseClick As System.Windows.Forms.TrackBar
    'required for last mouse down click for buttons
    Private m_btnLastMouseClick As System.Windows.Forms.Button

    'last outer connector  clicked on
    Private m_LastOutClick As Integer
    'last inner connector  clicked on
    Private m_LastInClick As Integer
    'last motor outer connector clicked
    Private m_LastMotorClick As Integer

    'position on screen the mouse is clicked
    Private m_MoveX, m_MoveY As Integer

    'contains highlight region for picture boxes

#End Region

    '*******************************************************************************'
    '                    Picture Loading                                            '
    '*******************************************************************************'

#Region "Loading"
    ''' <summary>
    ''' Edits the background, whose single file name is kept in row 0, column 0 of m_pctFileNames
    ''' and is stored without a folder, relative to gWorkingFolder. The dialog is filled in only
    ''' when that name is set and the file still exists in gWorkingFolder.
    ''' </summary>
    Private Sub LoadandDisplayImage(ByRef PictureBox As System.Windows.Forms.PictureBox)

        ' Called before the dialog opens, so it runs even when the user later cancels.
        SetupUndo()

        Dim frmCustomBG As New frmImage()
        frmCustomBG.Text = "Edit Background Image"

        ' A String compared with Nothing in VB is compared as an empty string, so this test passes
        ' only for a non-empty name.
        If m_pctFileNames(0, 0) <> Nothing Then
            If IO.File.Exists(gWorkingFolder + "\" + m_pctFileNames(0, 0)) Then
                'file must exist here as filename is stored, otherwise OKEnabled will be set to false
                frmCustomBG.txtFileName.Text = m_pctFileNames(0, 0)
                ' NumericUpDown throws ArgumentOutOfRangeException when Value is set above
                ' Maximum, so the maximum is raised first. For example, a 900-pixel-high
                ' background with a Maximum of 600 raises the Maximum to 900 before the Value of
                ' 900 is assigned.
                If PictureBox.Height > frmCustomBG.nmrHeight.Maximum Then frmCustomBG.nmrHeight.Maximum = PictureBox.Height
                If PictureBox.Width > frmCustomBG.nmrWidth.Maximum Then frmCustomBG.nmrWidth.Maximum = PictureBox.Width
                frmCustomBG.nmrWidth.Value = PictureBox.Width
                frmCustomBG.nmrHeight.Value = PictureBox.Height
                frmCustomBG.btnOK.Enabled = True 'otherwise OK becomes disabled
            End If
        End If

        ' gWorkingFolder changes only when the dialog's file picker returned a name, and it
        ' changes before the image loads, because the load below joins that folder with the bare
        ' file name from txtFileName.
        If frmCustomBG.ShowDialog() = DialogResult.OK Then
            'if directory not chosen then don't try to ever assign, but do not treat it as an error.
            If frmCustomBG.OpenFileDialog1.FileName <> "" Then
                gWorkingFolder = System.IO.Path.GetDirectoryName(frmCustomBG.OpenFileDialog1.FileName)
            End If
            ' The size is applied before Image.FromFile runs. If the file cannot be loaded, the
            ' picture box keeps the new size, but the stored name and the dirty flag stay as they
            ' were.
            Try
                PictureBox.Width = frmCustomBG.nmrWidth.Value
                PictureBox.Height = frmCustomBG.nmrHeight.Value
                PictureBox.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(gWorkingFolder, frmCustomBG.txtFileName.Text))
                m_pctFileNames(0, 0) = frmCustomBG.txtFileName.Text
                SetDirty()
            Catch ex As Exception
                'dont set dirty if invalid file selected
                MsgBox("Chosen file is either not an image or is not available", MsgBoxStyle.Critical)
            End Try
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here on
        ' both the OK and the Cancel path.
        frmCustomBG.Dispose()
        frmCustomBG = Nothing

    End Sub

    ''' <summary>
    ''' Edits output m_LastOutClick. Its row is m_LastOutClick + 9, so output 3 uses row 12; column
    ''' 0 holds the OFF image and column 1 the ON image. The output's sound name and loop flag are
    ''' kept in m_OutSound and m_OutSoundLoop.
    ''' </summary>
    Private Sub LoadandDisplayDualImage(ByRef PictureBox As System.Windows.Forms.PictureBox)

        SetupUndo()

        Dim frmCustomOut As New frmDualImage
        frmCustomOut.Text = "Edit Output " & m_LastOutClick.ToString
        If m_pctFileNames(m_LastOutClick + 9, 0) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastOutClick + 9, 0)) Then
                frmCustomOut.txtFileNameOFF.Text = m_pctFileNames(m_LastOutClick + 9, 0)
                frmCustomOut.nmrWidthOFF.Value = PictureBox.Width
                frmCustomOut.nmrHeightOFF.Value = PictureBox.Height
                frmCustomOut.btnOK.Enabled = True
            End If
        End If

        ' This check runs after the OFF check and decides the final state of OK. A stored ON name
        ' whose file is missing disables OK, even when the OFF file exists.
        If m_pctFileNames(m_LastOutClick + 9, 1) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastOutClick + 9, 1)) Then
                frmCustomOut.txtFileNameON.Text = m_pctFileNames(m_LastOutClick + 9, 1)
                frmCustomOut.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomOut.btnOK.Enabled = False
            End If
        End If
        ' VB compares a String with Nothing as an empty string, so both halves of the Or test the
        ' same thing. The sound fields are filled only for a non-empty name whose file exists.
        If m_OutSound(m_LastOutClick) <> Nothing Or m_OutSound(m_LastOutClick) <> "" Then
            If IO.File.Exists(gWorkingFolder & "\" & m_OutSound(m_LastOutClick)) Then
                frmCustomOut.txtFilenameSnd.Text = m_OutSound(m_LastOutClick)
                frmCustomOut.chkSound.Checked = m_OutSoundLoop(m_LastOutClick)
            End If
        End If
        ' After OK, only the OFF image is shown on the canvas. The ON file name is stored but not
        ' loaded here.
        If frmCustomOut.ShowDialog() = DialogResult.OK Then
            If frmCustomOut.OpenFileDialog1.FileName <> "" Then
                gWorkingFolder = System.IO.Path.GetDirectoryName(frmCustomOut.OpenFileDialog1.FileName)
            End If
            Try
                'on exception this code is not executed (order is sequential)
                PictureBox.Width = frmCustomOut.nmrWidthOFF.Value
                PictureBox.Height = frmCustomOut.nmrHeightOFF.Value
                PictureBox.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(gWorkingFolder, frmCustomOut.txtFileNameOFF.Text))
                m_pctFileNames(m_LastOutClick + 9, 0) = frmCustomOut.txtFileNameOFF.Text
                m_pctFileNames(m_LastOutClick + 9, 1) = frmCustomOut.txtFileNameON.Text
                ' The text "filename..." means no sound was picked. In that case the stored sound
                ' and its loop flag are left unchanged.
                If frmCustomOut.txtFilenameSnd.Text <> "filename..." Then
                    m_OutSound(m_LastOutClick) = frmCustomOut.txtFilenameSnd.Text
                    m_OutSoundLoop(m_LastOutClick) = frmCustomOut.chkSound.Checked
                End If
                SetDirty()
                ' The stored border bounds take the new size and position, so the invalidate below
                ' repaints the highlight around the edited item.
                m_BorderSize = PictureBox.Size
                m_BorderPos = PictureBox.Location
                PictureBox1.Invalidate()
                UpdatePreview()
            Catch ex As Exception
                MsgBox("Cannot load image - the chosen file is either not an image or is not available.", MsgBoxStyle.Critical)
            End Try
        End If
        frmCustomOut.Dispose()
        frmCustomOut = Nothing

    End Sub

    ''' <summary>
    ''' Edits output m_LastOutClick when it is shown as an animation control rather than a picture
    ''' box. It uses the same row m_LastOutClick + 9 and the same sound arrays, and keeps the frame
    ''' index to rest on in m_OutAVIoff.
    ''' </summary>
    Private Sub LoadandDisplayAVIImage(ByRef Animation As AxMSComCtl2.AxAnimation)

        SetupUndo()

        Dim frmCustomOut As New frmAVIImage
        frmCustomOut.Text = "Edit Output " & m_LastOutClick.ToString
        If m_pctFileNames(m_LastOutClick + 9, 0) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastOutClick + 9, 0)) Then
                frmCustomOut.txtFileNameOFF.Text = m_pctFileNames(m_LastOutClick + 9, 0)
                frmCustomOut.nmrWidthOFF.Value = Animation.Width
                frmCustomOut.nmrHeightOFF.Value = Animation.Height
                frmCustomOut.btnOK.Enabled = True
            End If
        End If

        ' The frame value is filled in from m_OutAVIoff whether or not a file is stored.
        frmCustomOut.nmrFrame.Value = m_OutAVIoff(m_LastOutClick)

        If m_pctFileNames(m_LastOutClick + 9, 1) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastOutClick + 9, 1)) Then
                frmCustomOut.txtFileNameON.Text = m_pctFileNames(m_LastOutClick + 9, 1)
                frmCustomOut.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomOut.btnOK.Enabled = False
            End If
        End If
        If m_OutSound(m_LastOutClick) <> Nothing Or m_OutSound(m_LastOutClick) <> "" Then
            If IO.File.Exists(gWorkingFolder & "\" & m_OutSound(m_LastOutClick)) Then
                frmCustomOut.txtFilenameSnd.Text = m_OutSound(m_LastOutClick)
                frmCustomOut.chkSound.Checked = m_OutSoundLoop(m_LastOutClick)
            End If
        End If

        'now load the appropriate file
        If frmCustomOut.ShowDialog() = DialogResult.OK Then
            If frmCustomOut.OpenFileDialog1.FileName <> "" Then
                gWorkingFolder = System.IO.Path.GetDirectoryName(frmCustomOut.OpenFileDialog1.FileName)
            End If
            Try
                Animation.Width = frmCustomOut.nmrWidthOFF.Value
                Animation.Height = frmCustomOut.nmrHeightOFF.Value
                ' Only txtFileNameON is opened, and both columns of the output's row then receive
                ' that same name.
                Animation.Open(gWorkingFolder & "\" & frmCustomOut.txtFileNameON.Text)
                m_pctFileNames(m_LastOutClick + 9, 0) = frmCustomOut.txtFileNameON.Text
                m_pctFileNames(m_LastOutClick + 9, 1) = frmCustomOut.txtFileNameON.Text
                If frmCustomOut.txtFilenameSnd.Text <> "filename..." Then
                    m_OutSound(m_LastOutClick) = frmCustomOut.txtFilenameSnd.Text
                    m_OutSoundLoop(m_LastOutClick) = frmCustomOut.chkSound.Checked
                End If
                ' The flag is set only after Open has succeeded, because a failed Open jumps to
                ' the Catch block first.
                m_OutAVI(m_LastOutClick) = True 'mark that an avi file loaded for this output
                m_OutAVIoff(m_LastOutClick) = frmCustomOut.nmrFrame.Value
                ' Start and end are both the stored frame. For example, a frame value of 5 gives
                ' Play(1, 5, 5), which shows only frame 5.
                Animation.Play(1, m_OutAVIoff(m_LastOutClick), m_OutAVIoff(m_LastOutClick)) ' play through one cycle of animation and stop at end (until move to ON) 
                ' The item is marked dirty and its highlight bounds are updated only after the
                ' animation has opened and played without an exception.
                SetDirty()
                m_BorderSize = Animation.Size
                m_BorderPos = Animation.Location
                PictureBox1.Invalidate()
                UpdatePreview()
            Catch ex As Exception
                'dont set dirty if invalid file selected
                MsgBox("Cannot load avi - the chosen file is either not a valid avi or is not available.", MsgBoxStyle.Critical)
            End Try
        End If
        frmCustomOut.Dispose()
        frmCustomOut = Nothing

    End Sub

    ''' <summary>
    ''' Edits motor m_LastMotorClick (0 to 3, titled A to D). Rows 17 to 20 hold four image names in
    ''' columns 0 to 3. m_MotFeedBack(motor, slot) holds a feedback value for each slot, with -1
    ''' meaning the slot has none.
    ''' </summary>
    Private Sub LoadandDisplayQuadImage(ByRef PictureBox As System.Windows.Forms.PictureBox)

        SetupUndo()

        Dim frmCustomOut As New frmQuadImage
        ' There is no Case Else, so any other index leaves the dialog's default title.
        Select Case m_LastMotorClick
            Case 0
                frmCustomOut.Text = "Edit Motor A"
            Case 1
                frmCustomOut.Text = "Edit Motor B"
            Case 2
                frmCustomOut.Text = "Edit Motor C"
            Case 3
                frmCustomOut.Text = "Edit Motor D"
        End Select
        If m_pctFileNames(m_LastMotorClick + 17, 0) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastMotorClick + 17, 0)) Then
                'file must exist here as filename is stored, otherwise OKEnabled will be set to false
                frmCustomOut.txtFileName1.Text = m_pctFileNames(m_LastMotorClick + 17, 0)
                frmCustomOut.nmrWidthOFF.Value = PictureBox.Width
                frmCustomOut.nmrHeightOFF.Value = PictureBox.Height
                frmCustomOut.btnOK.Enabled = True 'otherwise OK becomes disabled
            End If
        End If

        ' The three checks on the later images run in order, and each stored name overrides the OK
        ' state set before it. For example, if image 2 is missing and image 3 exists, OK ends up
        ' enabled.
        If m_pctFileNames(m_LastMotorClick + 17, 1) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastMotorClick + 17, 1)) Then
                'file must exist here as filename is stored, otherwise OKEnabled will be set to false
                frmCustomOut.txtFileName2.Text = m_pctFileNames(m_LastMotorClick + 17, 1)
                frmCustomOut.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomOut.btnOK.Enabled = False
            End If
        End If

        If m_pctFileNames(m_LastMotorClick + 17, 2) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastMotorClick + 17, 2)) Then
                'file must exist here as filename is stored, otherwise OKEnabled will be set to false
                frmCustomOut.txtFileName3.Text = m_pctFileNames(m_LastMotorClick + 17, 2)
                frmCustomOut.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomOut.btnOK.Enabled = False
            End If
        End If
        If m_pctFileNames(m_LastMotorClick + 17, 3) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastMotorClick + 17, 3)) Then
                'file must exist here as filename is stored, otherwise OKEnabled will be set to false
                frmCustomOut.txtFileName4.Text = m_pctFileNames(m_LastMotorClick + 17, 3)
                frmCustomOut.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomOut.btnOK.Enabled = False
            End If
        End If

        ' A slot's checkbox is ticked whenever its stored feedback is not -1. The combo boxes are
        ' not filled in here.
        If m_MotFeedBack(m_LastMotorClick, 0) <> -1 Then
            frmCustomOut.CheckBox1.Checked = True
        End If
        If m_MotFeedBack(m_LastMotorClick, 1) <> -1 Then
            frmCustomOut.CheckBox2.Checked = True
        End If
        If m_MotFeedBack(m_LastMotorClick, 2) <> -1 Then
            frmCustomOut.CheckBox3.Checked = True
        End If
        If m_MotFeedBack(m_LastMotorClick, 3) <> -1 Then
            frmCustomOut.CheckBox4.Checked = True
        End If

        If frmCustomOut.ShowDialog() = DialogResult.OK Then
            'if directory not chosen then don't try to ever assign, but do not treat it as an error.
            If frmCustomOut.OpenFileDialog1.FileName <> "" Then
                gWorkingFolder = System.IO.Path.GetDirectoryName(frmCustomOut.OpenFileDialog1.FileName)
            End If
            Try
                'on exception this code is not executed (order is sequential)
                PictureBox.Width = frmCustomOut.nmrWidthOFF.Value
                PictureBox.Height = frmCustomOut.nmrHeightOFF.Value
                ' Only the first image is shown on the canvas. All four names are stored once that
                ' load succeeds.
                PictureBox.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(gWorkingFolder, frmCustomOut.txtFileName1.Text))
                m_pctFileNames(m_LastMotorClick + 17, 0) = frmCustomOut.txtFileName1.Text
                m_pctFileNames(m_LastMotorClick + 17, 1) = frmCustomOut.txtFileName2.Text
                m_pctFileNames(m_LastMotorClick + 17, 2) = frmCustomOut.txtFileName3.Text
                m_pctFileNames(m_LastMotorClick + 17, 3) = frmCustomOut.txtFileName4.Text
                SetDirty()
                m_BorderSize = PictureBox.Size
                m_BorderPos = PictureBox.Location
                PictureBox1.Invalidate()
                UpdatePreview()
                ' A ticked slot stores ComboBox.SelectedItem, converted to the array's element
                ' type. An unticked slot is set back to -1. These assignments run after SetDirty
                ' and UpdatePreview, inside the same Try block.
                If frmCustomOut.CheckBox1.Checked Then
                    m_MotFeedBack(m_LastMotorClick, 0) = frmCustomOut.ComboBox1.SelectedItem
                Else
                    m_MotFeedBack(m_LastMotorClick, 0) = -1
                End If
                If frmCustomOut.CheckBox2.Checked Then
                    m_MotFeedBack(m_LastMotorClick, 1) = frmCustomOut.ComboBox2.SelectedItem
                Else
                    m_MotFeedBack(m_LastMotorClick, 1) = -1
                End If
                If frmCustomOut.CheckBox3.Checked Then
                    m_MotFeedBack(m_LastMotorClick, 2) = frmCustomOut.ComboBox3.SelectedItem
                Else
                    m_MotFeedBack(m_LastMotorClick, 2) = -1
                End If
                If frmCustomOut.CheckBox4.Checked Then
                    m_MotFeedBack(m_LastMotorClick, 3) = frmCustomOut.ComboBox4.SelectedItem
                Else
                    m_MotFeedBack(m_LastMotorClick, 3) = -1
                End If
            Catch ex As Exception
                MsgBox("Cannot load image - one of the chosen files is either not an image or is not available.", MsgBoxStyle.Critical)
            End Try
        End If
        frmCustomOut.Dispose()
        frmCustomOut = Nothing

    End Sub

    ''' <summary>
    ''' Edits input m_LastInClick, stored in row m_LastInClick + 1, so input 0 uses row 1, directly
    ''' after the background row. m_InAction holds the rdClick choice for the input.
    ''' </summary>
    Private Sub LoadandDisplayInputImage(ByRef PictureBox As System.Windows.Forms.PictureBox)

        SetupUndo()

        Dim frmCustomIn As New frmInputImage
        frmCustomIn.Text = "Edit Input " & m_LastInClick.ToString
        ' A stored OFF name whose file is missing disables OK. The click-action radio button is
        ' filled in only when that OFF file exists.
        If m_pctFileNames(m_LastInClick + 1, 0) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastInClick + 1, 0)) Then
                frmCustomIn.txtFileNameOFF.Text = m_pctFileNames(m_LastInClick + 1, 0)
                frmCustomIn.nmrWidthOFF.Value = PictureBox.Width
                frmCustomIn.nmrHeightOFF.Value = PictureBox.Height
                frmCustomIn.rdClick.Checked = m_InAction(m_LastInClick)
                frmCustomIn.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomIn.btnOK.Enabled = False
            End If
        End If

        ' This check runs after the OFF check, so its result decides the final state of OK.
        If m_pctFileNames(m_LastInClick + 1, 1) <> Nothing Then
            If IO.File.Exists(gWorkingFolder & "\" & m_pctFileNames(m_LastInClick + 1, 1)) Then
                frmCustomIn.txtFileNameON.Text = m_pctFileNames(m_LastInClick + 1, 1)
                'file must exist here as filename is stored, otherwise OKEnabled will be set to false
                frmCustomIn.btnOK.Enabled = True 'otherwise OK becomes disabled
            Else
                frmCustomIn.btnOK.Enabled = False
            End If
        End If

        If frmCustomIn.ShowDialog() = DialogResult.OK Then
            'if directory not chosen then don't try to ever assign, but do not treat it as an error.
            If frmCustomIn.OpenFileDialog1.FileName <> "" Then
                gWorkingFolder = System.IO.Path.GetDirectoryName(frmCustomIn.OpenFileDialog1.FileName)
            End If
            Try
                'on exception this code is not executed (order is sequential)
                PictureBox.Width = frmCustomIn.nmrWidthOFF.Value
                PictureBox.Height = frmCustomIn.nmrHeightOFF.Value
                ' Input file names are stored without their folder and loaded from gWorkingFolder,
                ' as the existence checks above test them.
                PictureBox.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(gWorkingFolder, frmCustomIn.txtFileNameOFF.Text))
                ' The action choice and both names are saved only after the OFF image has loaded
                ' without an exception.
                m_InAction(m_LastInClick) = frmCustomIn.rdClick.Checked
                m_pctFileNames(m_LastInClick + 1, 0) = frmCustomIn.txtFileNameOFF.Text
                m_pctFileNames(m_LastInClick + 1, 1) = frmCustomIn.txtFileNameON.Text
                SetDirty()
                m_BorderSize = PictureBox.Size
                m_BorderPos = PictureBox.Location
                PictureBox1.Invalidate()
                UpdatePreview()
            Catch ex As Exception
                'dont set dirty if invalid file selected
                MsgBox("Cannot load image - the chosen file is either not an image or is not available.", MsgBoxStyle.Critical)
            End Try
        End If
        frmCustomIn.Dispose()
        frmCustomIn = Nothing

    End Sub
#End Region


    '*******************************************************************************'
    '                    Move Items                                                 '
    '*******************************************************************************'

#Region "Moving"
    ''' <summary>
    ''' Drags the picture box recorded by the last mouse-down. e.X and e.Y are relative to the
    ''' dragged box, so subtracting the press point gives the movement. For example, Left = 100,
    ''' pressed at X = 10 and now at X = 25 gives a new X of 115.
    ''' </summary>
    Private Sub MovePct(ByRef e As MouseEventArgs)
        Dim X, Y As Integer

        ' This is Nothing until a picture box has been pressed, and the AVI mouse-down handler
        ' sets it back to Nothing.
        If Not m_pctMouseDown Is Nothing Then
            X = m_pctMouseDown.Left + (e.X - m_MoveX)
            Y = m_pctMouseDown.Top + (e.Y - m_MoveY)

            'ensure picturebox within picturebox1
            If X >= PictureBox1.Left And X + m_pctMouseDown.Width <= PictureBox1.Left + PictureBox1.Width Then
                m_pctMouseDown.Left = X
            End If

            If Y >= PictureBox1.Top And Y + m_pctMouseDown.Height <= PictureBox1.Top + PictureBox1.Height Then
                m_pctMouseDown.Top = Y
            End If

            ' This runs on every mouse move while an item is held, even when neither axis changed.
            SetDirty()
            m_BorderPos = m_pctMouseDown.Location
            PictureBox1.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' The same drag logic as MovePct, for animation controls. It uses the lowercase x and y fields
    ''' of the ActiveX event and the m_aviMouseDown field.
    ''' </summary>
    Private Sub MoveAVI(ByRef e As AxMSComCtl2.DAnimationEvents_MouseMoveEvent)
        Dim X, Y As Integer

        If Not m_aviMouseDown Is Nothing Then
            X = m_aviMouseDown.Left + (e.x - m_MoveX)
            Y = m_aviMouseDown.Top + (e.y - m_MoveY)

            'ensure picturebox within picturebox1
            If X >= PictureBox1.Left And X + m_aviMouseDown.Width <= PictureBox1.Left + PictureBox1.Width Then
                m_aviMouseDown.Left = X
            End If

            If Y >= PictureBox1.Top And Y + m_aviMouseDown.Height <= PictureBox1.Top + PictureBox1.Height Then
                m_aviMouseDown.Top = Y
            End If

            SetDirty()
            m_BorderPos = m_aviMouseDown.Location
            PictureBox1.Invalidate()
        End If

    End Sub
#End Region

    '*******************************************************************************'
    '                    Highlight Items(double click)                              '
    '*******************************************************************************'

    Private Sub ClearHighlight()
        ' A zero size and a zero origin clear the stored highlight bounds before the canvas
        ' repaints.
        m_BorderSize = New System.Drawing.Size(0, 0)
        m_BorderPos = New System.Drawing.Point(0, 0)
        PictureBox1.Invalidate()
    End Sub

    '*******************************************************************************'
    '                    Event Handlers                                             '
    '*******************************************************************************'


    Private Sub HandlePCTMouseDown(ByRef sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Makes the pressed picture box both the drag target and the last-clicked item. It clears
        ' the button, track bar and animation fields, so only one kind of item counts as last
        ' clicked at a time.
        Dim pct As PictureBox

        ' This is an implicit conversion from Object, so a sender that is not a PictureBox raises
        ' InvalidCastException here.
        pct = sender

        m_pctMouseDown = pct
        m_pctLastMouseClick = pct
        m_btnLastMouseClick = Nothing
        m_TrkLastMouseClick = Nothing
        m_aviMouseDown = Nothing
        m_aviLastMouseClick = Nothing

        m_BorderSize = m_pctMouseDown.Size
        m_BorderPos = m_pctMouseDown.Location
        PictureBox1.Invalidate()

        ' The press point inside the box is kept, and MovePct subtracts it from later mouse
        ' positions.
        m_MoveX = e.X
        m_MoveY = e.Y
    End Sub

    ''' <summary>
    ''' The animation counterpart of HandlePCTMouseDown. It clears the picture box, button and track
    ''' bar fields, and stores the press point for MoveAVI.
    ''' </summary>
    Private Sub HandleAVIMouseDown(ByRef sender As Object, ByVal e As AxMSComCtl2.DAnimationEvents_MouseDownEvent)
        Dim avi As AxMSComCtl2.AxAnimation

        avi = sender

        m_aviMouseDown = avi
        m_aviLastMouseClick = avi
        m_pctMouseDown = Nothing
        m_pctLastMouseClick = Nothing
        m_btnLastMouseClick = Nothing
        m_TrkLastMouseClick = Nothing

        m_BorderSize = m_aviMouseDown.Size
        m_BorderPos = m_aviMouseDown.Location
        PictureBox1.Invalidate()

        m_MoveX = e.x
        m_MoveY = e.y

    End Sub


    ''' <summary>
    ''' Double-clicking the canvas opens the background editor with the canvas itself as the box to
    ''' resize and reload.
    ''' </summary>
    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Dim pct As PictureBox = CType(sender, PictureBox)
        LoadandDisplayImage(pct)
    End Sub

    ''' <summary>
    ''' Pressing the bare canvas removes any highlight. It does not reset m_pctMouseDown or
    ''' m_aviMouseDown.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        ClearHighlight()
        statBar.Text = "Picture Box - Background"
    End Sub

End Class
