Imports System.Collections.Concurrent
Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports System.Xml

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs each test on the one thread that owns every window, and works the program as a user does.
''' </summary>
Public Module TestSupport
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private Worker As Thread
    Private ReadOnly Answers As New List(Of System.Windows.Forms.Timer)

    ''' <summary>
    ''' Runs the action on the window thread and rethrows its failure.
    ''' </summary>
    Public Sub OnUiThread(ByVal action As Action)
        If Worker Is Nothing Then
            Worker = New Thread(Sub()
                                    For Each item As Action In Work.GetConsumingEnumerable()
                                        item()
                                    Next
                                End Sub)
            Worker.IsBackground = True
            Worker.SetApartmentState(ApartmentState.STA)
            Worker.Start()
        End If
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim done As New ManualResetEventSlim
        Work.Add(Sub()
                     Try
                         action()
                     Catch ex As Exception
                         failure = ExceptionDispatchInfo.Capture(ex)
                     Finally
                         For Each answer In Answers
                             answer.Dispose()
                         Next
                         Answers.Clear()
                         done.Set()
                     End Try
                 End Sub)
        If Not done.Wait(60000) Then Throw New TimeoutException("The test did not finish; open: " & String.Join(", ", Application.OpenForms.Cast(Of Form)().Select(Function(f) f.GetType().Name & " " & f.Text)))
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>
    ''' The main window as modStartup makes it, with a new empty design in a folder of its own.
    ''' </summary>
    Public Function MainWindow() As frmMain
        If g_ofrmMain Is Nothing OrElse g_ofrmMain.IsDisposed Then
            SaveSetting("Calteren", "SSD", "NoWizard", "True")
            g_ofrmMain = New frmMain
            g_ofrmHTML = New frmHTML
            ' frmMain_Load opens its command line as a design; the test runner's is none.
            AnswerMessage(DialogResult.OK)
            g_ofrmMain.Show()
        End If
        g_ofrmMain.Initialise()
        gWorkingFolder = Path.Combine(Path.GetTempPath(), "ValroTix.Tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(gWorkingFolder)
        Application.DoEvents()
        Return g_ofrmMain
    End Function

    ''' <summary>
    ''' Clicks the menu item that the captions lead to, as a user does.
    ''' </summary>
    Public Sub ClickMenu(ByVal ParamArray captions() As String)
        Dim items As ToolStripItemCollection = g_ofrmMain.MainMenuStrip.Items
        Dim item As ToolStripMenuItem = Nothing
        For Each caption As String In captions
            item = items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = caption)
            items = item.DropDownItems
        Next
        item.PerformClick()
    End Sub

    ''' <summary>
    ''' Once a window that fits is shown, hands it to the answer, which closes it.
    ''' </summary>
    Public Sub WhenShown(ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Visible AndAlso fits(f) Then
                                           timer.Stop()
                                           answer(f)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Answers.Add(timer)
        timer.Start()
    End Sub

    ''' <summary>
    ''' Answers the next message box with the given button.
    ''' </summary>
    Public Sub AnswerMessage(ByVal result As DialogResult)
        WhenShown(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f) f.DialogResult = result)
    End Sub

    ''' <summary>
    ''' Answers the next file dialog with the file, as a user types its name and presses Open or Save.
    ''' </summary>
    Public Sub AnswerFileDialog(ByVal file As String)
        WhenShown(Function(f) f.GetType().Name = "DialogForm",
                  Sub(f)
                      f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                      f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                  End Sub)
    End Sub

    ''' <summary>
    ''' Calls a Control's protected On... method, as the window system does for a user's action.
    ''' </summary>
    Public Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Activates the main window as a window manager does, then presses the key (and releases it
    ''' unless it is held) on the control that Windows Forms gave the focus, as the keyboard does.
    ''' </summary>
    Public Sub PressKey(ByVal key As Keys, Optional ByVal release As Boolean = True)
        Dim main As Form = g_ofrmMain
        main.GetType().GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, New Object() {Message.Create(main.Handle, &H6, New IntPtr(1), IntPtr.Zero)})
        Dim focused As Control = main
        Do Until focused.Focused
            focused = focused.Controls.Cast(Of Control)().First(Function(c) c.ContainsFocus)
        Loop
        Raise(focused, "OnKeyDown", New KeyEventArgs(key))
        If release Then Raise(focused, "OnKeyUp", New KeyEventArgs(key))
    End Sub

    ''' <summary>
    ''' Runs the program's message loop, as modStartup.Main does, and works the program from it.
    ''' Returns whether the program then ended the loop itself within ten seconds.
    ''' </summary>
    Public Function EndsTheLoop(ByVal work As Action) As Boolean
        Dim ended As Boolean = True
        Dim timeout As New System.Windows.Forms.Timer With {.Interval = 10000}
        AddHandler timeout.Tick, Sub()
                                     ended = False
                                     Application.ExitThread()
                                 End Sub
        Answers.Add(timeout)
        WhenShown(Function(f) f Is g_ofrmMain,
                  Sub(f)
                      timeout.Start()
                      work()
                  End Sub)
        Application.Run()
        Return ended
    End Function

    ''' <summary>
    ''' Opens every group of the Toolbox and returns the point of each item shown, by its text.
    ''' </summary>
    Public Function ToolboxItems() As Dictionary(Of String, Point)
        Dim toolbox = g_ofrmMain.Toolbox
        Dim found As New Dictionary(Of String, Point)
        For i As Integer = 0 To 3
            toolbox.Groups(i).Expanded = True
        Next
        Application.DoEvents()
        For top As Integer = 0 To toolbox.Height Step 2
            Dim item = toolbox.ItemFromPoint(New Point(30, top))
            If item IsNot Nothing AndAlso Not found.ContainsKey(item.Text) Then found.Add(item.Text, New Point(30, top))
        Next
        Return found
    End Function

    ''' <summary>
    ''' Drags the Toolbox item onto the canvas at the point, through frmMain's own drag handlers.
    ''' </summary>
    Public Sub Drop(ByVal itemText As String, ByVal x As Integer, ByVal y As Integer)
        Dim at As Point = ToolboxItems()(itemText)
        Raise(g_ofrmMain.Toolbox, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0))
        Dim screen As Point = g_ofrmMain.PictureBox1.PointToScreen(New Point(x, y))
        Raise(g_ofrmMain.PictureBox1, "OnDragDrop", New DragEventArgs(New DataObject(itemText), 0, screen.X, screen.Y, DragDropEffects.All, DragDropEffects.Move))
        Raise(g_ofrmMain.Toolbox, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, at.X, at.Y, 0))
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Writes a small image of the colour into the design's folder and returns its name.
    ''' </summary>
    Public Function MakeImage(ByVal name As String, ByVal colour As Color) As String
        Using bmp As New Bitmap(120, 90)
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(colour)
            End Using
            bmp.Save(Path.Combine(gWorkingFolder, name), Imaging.ImageFormat.Png)
        End Using
        Return name
    End Function

    ''' <summary>
    ''' Writes an AVI clip of the given number of frames into the design's folder: the RIFF header
    ''' that the Animation control reads.
    ''' </summary>
    Public Function MakeClip(ByVal name As String, ByVal frames As Integer) As String
        Using w As New BinaryWriter(File.Create(Path.Combine(gWorkingFolder, name)))
            w.Write(Text.Encoding.ASCII.GetBytes("RIFF")) : w.Write(80) : w.Write(Text.Encoding.ASCII.GetBytes("AVI LIST"))
            w.Write(68) : w.Write(Text.Encoding.ASCII.GetBytes("hdrlavih")) : w.Write(56)
            For Each field As Integer In {10000, 0, 0, 0, frames, 0, 1, 0, 32, 32, 0, 0, 0, 0}
                w.Write(field)
            Next
        End Using
        Return name
    End Function

    ''' <summary>
    ''' The frame that the Animation control shows.
    ''' </summary>
    Public Function Frame(ByVal clip As AxMSComCtl2.AxAnimation) As Integer
        Return CInt(clip.GetType().GetField("currentFrame", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(clip))
    End Function

    ''' <summary>
    ''' Lets the window thread run its messages and timers for the given time.
    ''' </summary>
    Public Sub Wait(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' The colour at the middle of the picture's image.
    ''' </summary>
    Public Function Shown(ByVal picture As PictureBox) As Color
        Return CType(picture.Image, Bitmap).GetPixel(4, 4)
    End Function

    ''' <summary>
    ''' Saves the current design as design.sss in its folder through the save dialog, lets the edit change the saved XML,
    ''' then opens the file again from the recent files, as a user does.
    ''' </summary>
    Public Sub SaveEditAndOpen(ByVal edit As Action(Of XmlDocument))
        gSSDFileName = ""
        AnswerFileDialog(Path.Combine(gWorkingFolder, "design.sss"))
        ClickMenu("&File", "&Save...")
        Dim doc As New XmlDocument
        doc.Load(gSSDFileName)
        edit(doc)
        doc.Save(gSSDFileName)
        ClickMenu("&File", "&1 design.sss")
    End Sub

    ''' <summary>
    ''' Sets the text of the element of the saved design that the path names.
    ''' </summary>
    Public Sub SetNode(ByVal doc As XmlDocument, ByVal path As String, ByVal value As Object)
        doc.SelectSingleNode("SSDFile/" & path).InnerText = value.ToString()
    End Sub
End Module
