Imports System.IO

''' <summary>
''' The canvas: items dragged from the Toolbox, moved, and given their images in their editors.
''' </summary>
Public Class CanvasTests

    <Fact>
    Public Sub EachToolboxItemDropsItsControl()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       Drop("Output AVI Animation", 250, 100)
                       Drop("Button", 400, 100)
                       Drop("Input Picture", 100, 250)
                       Drop("Motor Output", 250, 250)
                       Drop("Track Bar", 400, 250)
                       ' Output Picture and Output AVI Animation share one output numbering, so
                       ' the clip takes slot 1 after the picture's slot 0. Button and Input
                       ' Picture share the input numbering in the same way, while motors and track
                       ' bars each start at 0.
                       For Each item As Control In New Control() {main.m_pctOut0, main.m_aviOut1, main.m_btnIn0, main.m_pctIn1, main.m_pctMot0, main.m_trkA0}
                           Assert.True(main.frmMain_Fill_Panel.Controls.Contains(item))
                       Next
                       ' The track bar's tooltip names it as analogue input A0 and tells the user
                       ' how to edit it.
                       Assert.Equal("Analogue Input A0. Double click to Edit.", main.ToolTip1.GetToolTip(main.m_trkA0))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AviOutputRestsOnItsOffFrameAndMoves()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       ' The clip has 10 frames and is made in the design folder, so the editor
                       ' can accept it and the frame asked for below, 3, lies inside the clip.
                       Dim clip As String = Path.Combine(gWorkingFolder, MakeClip("clip.avi", 10))
                       Drop("Output AVI Animation", 100, 100)
                       Dim avi = main.m_aviOut0
                       Dim chosen As String = Nothing
                       ' The editor's handler picks the clip through its browse button, records
                       ' the name it shows, then sets an off size of 80 by 60 and off frame 3
                       ' before confirming with OK.
                       WhenShown(Function(f) TypeOf f Is frmAVIImage,
                                 Sub(f)
                                     Dim edit = CType(f, frmAVIImage)
                                     AnswerFileDialog(clip)
                                     edit.UltraButton1.PerformClick()
                                     chosen = edit.txtFileNameON.Text
                                     edit.nmrWidthOFF.Value = 80
                                     edit.nmrHeightOFF.Value = 60
                                     edit.nmrFrame.Value = 3
                                     edit.btnOK.PerformClick()
                                 End Sub)
                       ' A new AVI output has the size of a hosted ActiveX control, so a user can double-click it.
                       Raise(main.frmMain_Fill_Panel.GetChildAtPoint(avi.Location + New Size(60, 15)), "OnDoubleClick", EventArgs.Empty)
                       ' The editor shows only the file name, not its folder, because images and
                       ' clips must sit beside the design file.
                       Assert.Equal("clip.avi", chosen)
                       ' The pause gives the animation control time to move to the chosen frame
                       ' before Frame reads it.
                       Wait(100)
                       Assert.Equal(3, Frame(avi))

                       ' Drag trace: the press is at x = 5 and the move and release are at x = 25
                       ' in the control's own coordinates, so the item should end 25 - 5 = 20
                       ' pixels right of where it started.
                       Dim left As Integer = avi.Left
                       Raise(avi, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                       Raise(avi, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 25, 5, 0))
                       Raise(avi, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 25, 5, 0))
                       Assert.Equal(left + 20, avi.Left)
                       ' Dragging the item also selects it, and selection names the item's kind
                       ' and slot in the status bar.
                       Assert.Equal("AVI Box - Output 0", main.statBar.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub KeysReachTheCanvasWithNoTrackBarClicked()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       Dim picture = main.m_pctOut0
                       Dim left As Integer = picture.Left
                       ' Pressing and releasing without moving only selects the picture, and
                       ' keyboard commands then act on that selection.
                       Raise(picture, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       Raise(picture, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       ' Each Left arrow press moves the selected item by exactly one pixel.
                       PressKey(Keys.Left)
                       Assert.Equal(left - 1, picture.Left)
                       Dim edited As Boolean
                       ' A text file with an image extension lets the editor's content check be
                       ' exercised, not just its file filter.
                       File.WriteAllText(Path.Combine(gWorkingFolder, "notes.png"), "no image")
                       WhenShown(Function(f) TypeOf f Is frmDualImage,
                                 Sub(f)
                                     ' The editor refuses a file that is no image.
                                     AnswerFileDialog(Path.Combine(gWorkingFolder, "notes.png"))
                                     ' This dismisses the error message the editor shows for the
                                     ' refused file.
                                     AnswerMessage(DialogResult.OK)
                                     CType(f, frmDualImage).btnBrowse.PerformClick()
                                     ' The refusal counts as handled only when OK stays disabled
                                     ' afterwards.
                                     edited = Not CType(f, frmDualImage).btnOK.Enabled
                                     f.Close()
                                 End Sub)
                       ' Enter on the canvas opens the editor of the selected item, just as a
                       ' double-click does.
                       PressKey(Keys.Enter)
                       Assert.True(edited)
                       ' Delete removes the selected control from the panel.
                       PressKey(Keys.Delete)
                       Assert.False(main.frmMain_Fill_Panel.Controls.Contains(picture))
                       ' The digit 5 is pressed with the second argument False before the drop and
                       ' again after it. The assertion then expects the new button in input slot 5
                       ' instead of the first free slot, 0.
                       PressKey(Keys.D5, False)
                       Drop("Button", 100, 100)
                       PressKey(Keys.D5)
                       Assert.NotNull(main.m_btnIn5)
                   End Sub)
    End Sub

    <Fact>
    Public Sub BackgroundComesFromTheDesignFolder()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       ' The green image lets the result be checked by the colour the background
                       ' shows.
                       Dim image As String = Path.Combine(gWorkingFolder, MakeImage("back.png", Color.Green))
                       Dim chosen As String = Nothing
                       WhenShown(Function(f) TypeOf f Is frmImage,
                                 Sub(f)
                                     Dim edit = CType(f, frmImage)
                                     AnswerFileDialog(image)
                                     edit.btnBrowse.PerformClick()
                                     chosen = edit.txtFileName.Text
                                     edit.btnOK.PerformClick()
                                 End Sub)
                       ' Double-clicking the background picture box opens the image editor for it.
                       Raise(main.PictureBox1, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal("back.png", chosen)
                       Assert.Equal(Color.Green.ToArgb(), Shown(main.PictureBox1).ToArgb())
                       ' Reopening the editor without browsing keeps the image and changes only
                       ' the width, to 300.
                       WhenShown(Function(f) TypeOf f Is frmImage,
                                 Sub(f)
                                     CType(f, frmImage).nmrWidth.Value = 300
                                     CType(f, frmImage).btnOK.PerformClick()
                                 End Sub)
                       Raise(main.PictureBox1, "OnDoubleClick", EventArgs.Empty)
                       Assert.Equal(300, main.PictureBox1.Width)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MotorEditorShowsItsOwnMotorAndAllFourImages()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Motor Output", 100, 100)
                       Drop("Motor Output", 250, 100)
                       ' Two motors are dropped so motor 1 exists. Its saved entries give images
                       ' 0, 2 and 3 but no image 1, and set feedback input 0 to 5.
                       SaveEditAndOpen(Sub(doc)
                                           SetNode(doc, "MotorPCTs/pctMotor10", MakeImage("m0.png", Color.Red))
                                           SetNode(doc, "MotorPCTs/pctMotor12", MakeImage("m2.png", Color.Green))
                                           SetNode(doc, "MotorPCTs/pctMotor13", MakeImage("m3.png", Color.Blue))
                                           SetNode(doc, "MotorPCTDetails/pctMot1Feedback0", 5)
                                       End Sub)
                       Dim seen As String = Nothing
                       WhenShown(Function(f) TypeOf f Is frmQuadImage,
                                 Sub(f)
                                     Dim edit = CType(f, frmQuadImage)
                                     ' In order, the joined string holds: the feedback combo's
                                     ' choice, the file names of images 3 and 4 (saved as indexes
                                     ' 2 and 3), whether OK is enabled with image 1 missing, and
                                     ' the number of inputs offered.
                                     seen = String.Join("|", edit.ComboBox1.SelectedItem, edit.txtFileName3.Text, edit.txtFileName4.Text, edit.btnOK.Enabled, edit.ComboBox1.Items.Count)
                                     edit.ComboBox1.SelectedItem = 6
                                     ' OnMouseEnter is protected, so it is reached through
                                     ' reflection. Entering the combo must not reset the choice
                                     ' just made.
                                     GetType(Control).GetMethod("OnMouseEnter", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(edit.ComboBox1, {EventArgs.Empty})
                                     seen &= "|" & edit.ComboBox1.SelectedItem
                                     edit.btnCancel.PerformClick()
                                 End Sub)
                       Raise(main.m_pctMot1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       ClickMenu("&Edit", "&Properties")
                       ' Worked values: feedback 5, m2.png and m3.png in the third and fourth
                       ' boxes, OK enabled, 8 inputs listed, and 6 still chosen after the mouse
                       ' entered.
                       Assert.Equal("5|m2.png|m3.png|True|8|6", seen)
                       ' Cancel leaves the saved feedback in force, so only input 5 is marked in
                       ' use.
                       Assert.Equal({False, False, False, False, False, True, False, False}, main.m_InUsed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub MotorEditorOpensWithItsFeedbackWhenNoInputIsFree()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       ' Six input pictures at x = 20, 90, …, 370 take input slots 0 to 5, leaving
                       ' only 6 and 7, which motor 1 already uses.
                       For i As Integer = 0 To 5
                           Drop("Input Picture", 20 + 70 * i, 250)
                       Next
                       Drop("Motor Output", 100, 100)
                       Drop("Motor Output", 250, 100)
                       ' Motor 1's first two feedback inputs are set directly to 6 and 7.
                       ' UpdateInputUse must then run to mark them used before the editor opens.
                       main.m_MotFeedBack(1, 0) = 6
                       main.m_MotFeedBack(1, 1) = 7
                       main.UpdateInputUse()
                       Dim seen As String = Nothing
                       WhenShown(Function(f) TypeOf f Is frmQuadImage,
                                 Sub(f)
                                     Dim edit = CType(f, frmQuadImage)
                                     seen = String.Join("|", edit.ComboBox1.SelectedItem, edit.ComboBox2.SelectedItem)
                                     edit.btnCancel.PerformClick()
                                 End Sub)
                       Raise(main.m_pctMot1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       ClickMenu("&Edit", "&Properties")
                       ' The editor still shows the motor's own inputs, 6 and 7, even though no
                       ' input is free for another item.
                       Assert.Equal("6|7", seen)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VerticalTrackBarOpensWithItsSavedSizeAndTurnsInItsEditor()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Track Bar", 100, 100)
                       SaveEditAndOpen(Sub(doc)
                                           ' Orientation 1 with a width of 56 and height of 150
                                           ' describes a vertical bar. The reopened control must
                                           ' take exactly that size.
                                           SetNode(doc, "InputTRKDetails/TRKIn0Orientation", 1)
                                           SetNode(doc, "InputTRKDetails/TRKIn0Width", 56)
                                           SetNode(doc, "InputTRKDetails/TRKIn0Height", 150)
                                       End Sub)
                       Assert.Equal(New Size(56, 150), main.m_trkA0.Size)
                       WhenShown(Function(f) TypeOf f Is frmTrackBar,
                                 Sub(f)
                                     Dim edit = CType(f, frmTrackBar)
                                     ' The slider's value only reaches the form through its Scroll
                                     ' event, so the event is raised after the value is set.
                                     edit.trkX.Value = 200
                                     Raise(edit.trkX, "OnScroll", EventArgs.Empty)
                                     ' Clearing CheckBox1 switches the bar to horizontal, as the
                                     ' assertion below expects.
                                     edit.CheckBox1.Checked = False
                                     edit.btnOK.PerformClick()
                                 End Sub)
                       ' Two quick presses on the bar open its editor, as a double-click would.
                       Raise(main.m_trkA0, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       Raise(main.m_trkA0, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       Assert.Equal(Orientation.Horizontal, main.m_trkA0.Orientation)
                       ' After the switch the control's height is 200, the value given to trkX.
                       Assert.Equal(200, main.m_trkA0.Height)
                   End Sub)
    End Sub

    <Fact>
    Public Sub InputEditorReopensWithTheImagesOfTheDesignFolderAndRefusesOtherFiles()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Input Picture", 100, 100)
                       SaveEditAndOpen(Sub(doc)
                                           ' The two saved images are blue for off and red for on,
                                           ' so the reloaded picture can be checked by its colour.
                                           SetNode(doc, "InputPCTs/pct0_OFF", MakeImage("in0.png", Color.Blue))
                                           SetNode(doc, "InputPCTs/pct0_ON", MakeImage("in1.png", Color.Red))
                                       End Sub)
                       ' Moving the current directory away from the design folder means the images
                       ' can only be found through the design's own folder.
                       Environment.CurrentDirectory = Path.GetTempPath()
                       Dim ready As Boolean
                       WhenShown(Function(f) TypeOf f Is frmInputImage,
                                 Sub(f)
                                     Dim edit = CType(f, frmInputImage)
                                     ' The editor must reopen with the saved off image named and
                                     ' with OK enabled.
                                     ready = edit.btnOK.Enabled And edit.txtFileNameOFF.Text = "in0.png"
                                     edit.btnOK.PerformClick()
                                 End Sub)
                       Raise(main.m_pctIn0, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                       Raise(main.m_pctIn0, "OnDoubleClick", EventArgs.Empty)
                       Assert.True(ready)
                       Assert.Equal(Color.Blue.ToArgb(), Shown(main.m_pctIn0).ToArgb())
                       ' A text file named as an image must be refused, leaving OK disabled.
                       File.WriteAllText(Path.Combine(gWorkingFolder, "notes.png"), "no image")
                       WhenShown(Function(f) TypeOf f Is frmInputImage,
                                 Sub(f)
                                     Dim edit = CType(f, frmInputImage)
                                     AnswerFileDialog(Path.Combine(gWorkingFolder, "notes.png"))
                                     AnswerMessage(DialogResult.OK)
                                     edit.btnBrowse.PerformClick()
                                     ready = edit.btnOK.Enabled
                                     edit.btnCancel.PerformClick()
                                 End Sub)
                       Raise(main.m_pctIn0, "OnDoubleClick", EventArgs.Empty)
                       Assert.False(ready)
                   End Sub)
    End Sub

    <Fact>
    Public Sub WizardOpensADesignOnItsOwnAndNamesTheMainWindow()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       ' The design is saved with a blue off image, then Initialise empties the
                       ' window and a track bar is dropped, so loading can be seen replacing the
                       ' current contents.
                       SaveEditAndOpen(Sub(doc) SetNode(doc, "OutputPCTs/pct0_OFF", MakeImage("off.png", Color.Blue)))
                       Dim design As String = gSSDFileName
                       main.Initialise()
                       Drop("Track Bar", 100, 100)
                       Dim wizard As New frmWizard1
                       WhenShown(Function(f) f Is wizard,
                                 Sub(f)
                                     ' The radio buttons are created in code, so they are found by
                                     ' their text. Choosing Open makes Next show the open dialog
                                     ' at once.
                                     wizard.Panel1.Controls.OfType(Of RadioButton)().First(Function(r) r.Text = "Open a VellaNex").Checked = True
                                     AnswerFileDialog(design)
                                     wizard.UltraButton1.PerformClick()
                                 End Sub)
                       ' The wizard closes itself after opening a file, so ShowDialog returns.
                       wizard.ShowDialog()
                       ' The title is the opened file's name followed by the program name.
                       Assert.Equal("design.sss - Soft Systems Studio", main.Text)
                       Assert.NotNull(main.m_pctOut0)
                       ' Loading starts from an empty design, so the track bar dropped beforehand
                       ' is gone.
                       Assert.Null(main.m_trkA0)
                   End Sub)
    End Sub
End Class
