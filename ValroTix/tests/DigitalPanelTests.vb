Imports System.IO
Imports System.Reflection

''' <summary>
''' The Digital Panel: pressing and releasing its input, output and motor labels.
''' </summary>
Public Class DigitalPanelTests

    ''' <summary>
    ''' Raises a left-button press or release at point (2, 2) on a Digital Panel label.
    ''' </summary>
    Private Shared Sub Press(ByVal label As Label, ByVal down As Boolean)
        Raise(label, If(down, "OnMouseDown", "OnMouseUp"), New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
    End Sub

    <Fact>
    Public Sub InputsSixAndSevenShowTheirPressedImages()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Input Picture", 100, 100)
                       Drop("Input Picture", 250, 100)
                       ' Slots 6 and 7 are the last two inputs. Each gets a blue off image, a red
                       ' on image and a 40 by 40 size.
                       SaveEditAndOpen(Sub(doc)
                                           For Each i As Integer In {6, 7}
                                               SetNode(doc, "InputPCTs/pct" & i & "_OFF", MakeImage("off.png", Color.Blue))
                                               SetNode(doc, "InputPCTs/pct" & i & "_ON", MakeImage("on.png", Color.Red))
                                               SetNode(doc, "InputPCTDetails/pctIn" & i & "Width", 40)
                                               SetNode(doc, "InputPCTDetails/pctIn" & i & "Height", 40)
                                           Next
                                       End Sub)
                       ' Holding the label shows "1" and the on image, and releasing it shows "0"
                       ' and the off image again.
                       For Each pair In {New With {.Label = main.lblIn6, .Picture = main.m_pctIn6}, New With {.Label = main.lblIn7, .Picture = main.m_pctIn7}}
                           Press(pair.Label, True)
                           Assert.Equal("1", pair.Label.Text)
                           Assert.Equal(Color.Red.ToArgb(), Shown(pair.Picture).ToArgb())
                           Press(pair.Label, False)
                           Assert.Equal("0", pair.Label.Text)
                           Assert.Equal(Color.Blue.ToArgb(), Shown(pair.Picture).ToArgb())
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub OutputPictureShowsItsOnImageAndLoopsItsSound()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       ' An empty wav file is enough to check which file the player is pointed at.
                       File.WriteAllBytes(Path.Combine(gWorkingFolder, "bell.wav"), New Byte() {})
                       SaveEditAndOpen(Sub(doc)
                                           SetNode(doc, "OutputPCTs/pct0_OFF", MakeImage("off.png", Color.Blue))
                                           SetNode(doc, "OutputPCTs/pct0_ON", MakeImage("on.png", Color.Red))
                                           SetNode(doc, "OutputPCTs/pct0_SND", "bell.wav")
                                           SetNode(doc, "OutputPCTs/pct0_SND_LOOP", "true")
                                       End Sub)
                       Dim player As FieldInfo = GetType(frmMain).GetField("m_SoundPlayer", BindingFlags.Instance Or BindingFlags.NonPublic)
                       Press(main.lblOut0, True)
                       Assert.Equal("1", main.lblOut0.Text)
                       Assert.Equal(Color.Red.ToArgb(), Shown(main.m_pctOut0).ToArgb())
                       ' While the output is on, the player holds the sound file's full path, made
                       ' from the design folder and the saved name.
                       Assert.Equal(Path.Combine(gWorkingFolder, "bell.wav"), CType(player.GetValue(main), Media.SoundPlayer).SoundLocation)
                       Press(main.lblOut0, False)
                       Assert.Equal("0", main.lblOut0.Text)
                       Assert.Equal(Color.Blue.ToArgb(), Shown(main.m_pctOut0).ToArgb())
                       ' Releasing the output stops the looping sound and drops the player,
                       ' leaving the field Nothing.
                       Assert.Null(player.GetValue(main))
                   End Sub)
    End Sub

    <Fact>
    Public Sub AviOutputPlaysAndParksOnItsOffFrame()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       Drop("Output Picture", 250, 100)
                       SaveEditAndOpen(Sub(doc)
                                           ' Output slot 1 is given a 50-frame clip marked as an
                                           ' animation whose off frame is 2.
                                           SetNode(doc, "OutputPCTs/pct1_OFF", MakeClip("clip.avi", 50))
                                           SetNode(doc, "OutputPCTs/pct1_AVI", "true")
                                           SetNode(doc, "OutputPCTs/pct1_AVI_OFF", 2)
                                       End Sub)
                       Press(main.lblOut1, True)
                       Wait(200)
                       ' After 200 ms of playing, the clip must have moved past frame 2.
                       Assert.True(Frame(main.m_aviOut1) > 2)
                       Press(main.lblOut1, False)
                       Wait(100)
                       ' Releasing parks the clip back on its off frame, 2.
                       Assert.Equal(2, Frame(main.m_aviOut1))
                       Assert.Equal("0", main.lblOut1.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RunningMotorStepsAndDrivesItsFeedbackInputs()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Motor Output", 100, 100)
                       Dim colours() As Color = {Color.Red, Color.Green, Color.Blue, Color.Yellow}
                       SaveEditAndOpen(Sub(doc)
                                           For k As Integer = 0 To 3
                                               SetNode(doc, "MotorPCTs/pctMotor0" & k, MakeImage("m" & k & ".png", colours(k)))
                                               ' Feedback k + 4 ties motor image k to input k + 4,
                                               ' so images 0 to 3 drive inputs 4 to 7.
                                               SetNode(doc, "MotorPCTDetails/pctMot0Feedback" & k, k + 4)
                                           Next
                                       End Sub)
                       Dim inputs() As Label = {main.lblIn4, main.lblIn5, main.lblIn6, main.lblIn7}
                       Press(main.lblMotA, True)
                       Assert.NotEqual("Stopped", main.lblMotA.Text)
                       Wait(900)
                       ' The motor's current step is read back from the colour it shows. A value
                       ' above 0 proves it has stepped at least once in 900 ms.
                       Dim current As Integer = Array.FindIndex(colours, Function(c) c.ToArgb() = Shown(main.m_pctMot0).ToArgb())
                       Assert.True(current > 0)
                       ' Only the input tied to the current step reads "1". For example, if the
                       ' green image m2 is showing, current is 2, so lblIn6 reads "1" and inputs
                       ' 4, 5 and 7 read "0".
                       Assert.Equal({"0", "0", "0", "0"}.Select(Function(t, k) If(k = current, "1", t)), inputs.Select(Function(l) l.Text))
                       Press(main.lblMotA, False)
                       Assert.Equal("Stopped", main.lblMotA.Text)
                       ' Stopping the motor also stops the timer that steps it.
                       Assert.False(main.tmrMotor.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OnlyAQuickSecondPressOpensTheButtonEditor()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Button", 100, 100)
                       Dim button = main.m_btnIn0
                       Drop("Button", 250, 100)
                       Dim opened As New List(Of String)
                       ' The editor's handler records each editor's title and closes it. answer is
                       ' armed again before the second editor is expected.
                       Dim answer = Sub() WhenShown(Function(f) TypeOf f Is frmBtnText,
                                                    Sub(f)
                                                        opened.Add(f.Text)
                                                        f.Close()
                                                    End Sub)
                       answer()
                       Dim click = Sub(b As Button)
                                       Raise(b, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                                       Raise(b, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                                   End Sub
                       click(button)
                       ' The 700 ms gap makes the second click too slow to pair with the first, so
                       ' no editor opens.
                       Wait(700)
                       click(button)
                       Assert.Empty(opened)
                       ' This third click follows the second quickly, so the pair opens button 0's
                       ' editor.
                       click(button)
                       Assert.Equal({"Edit Input Button 0"}, opened)
                       answer()
                       ' A click on button 0 followed by one on button 1 is not a pair, because
                       ' the two clicks hit different buttons. The next click on button 1 opens
                       ' its own editor.
                       click(button)
                       click(main.m_btnIn1)
                       Assert.Single(opened)
                       click(main.m_btnIn1)
                       Assert.Equal({"Edit Input Button 0", "Edit Input Button 1"}, opened)
                   End Sub)
    End Sub
End Class
