Imports System.IO

''' <summary>
''' The program as a user meets it: its start, its main window and its menu commands.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartsWithMenusToolboxDigitalPanelAndTheWizard()
        OnUiThread(Sub()
                       ' Starting again from a fresh main window requires the old one to be
                       ' disposed and the wizard opt-out cleared in both the registry and
                       ' gNoWizard.
                       If g_ofrmMain IsNot Nothing Then g_ofrmMain.Dispose()
                       SaveSetting("Calteren", "SSD", "NoWizard", "False")
                       gNoWizard = False
                       Dim menus As String = Nothing
                       Dim items As String = Nothing
                       Dim panel As Boolean
                       WhenShown(Function(f) TypeOf f Is frmWizard1,
                                 Sub(f)
                                     ' The wizard appears after the main window is built, so its
                                     ' handler can read the menus, the Toolbox items sorted by
                                     ' name, and whether the Digital Panel is placed and shows
                                     ' "0".
                                     menus = String.Join(",", g_ofrmMain.MainMenuStrip.Items.OfType(Of ToolStripItem)().Select(Function(i) i.Text))
                                     items = String.Join(",", ToolboxItems().Keys.OrderBy(Function(k) k))
                                     panel = g_ofrmMain.pnlDigi.Parent IsNot Nothing AndAlso g_ofrmMain.lblIn0.Text = "0"
                                     ' Cancel closes the wizard. The main window is then closed
                                     ' once it is shown with no wizard left, which lets Main
                                     ' return.
                                     CType(f, frmWizard1).UltraButton2.PerformClick()
                                     WhenShown(Function(m) m Is g_ofrmMain AndAlso Not Application.OpenForms.OfType(Of frmWizard1)().Any(), Sub(m) m.Close())
                                 End Sub)
                       ' The answer is set before Main starts, for a message shown during
                       ' start-up.
                       AnswerMessage(DialogResult.OK)
                       modStartup.Main()
                       Assert.Equal("&File,&Edit,&Help", menus)
                       Assert.Equal("Button,Input Picture,Motor Output,Output AVI Animation,Output Picture,Track Bar", items)
                       Assert.True(panel)
                   End Sub)
    End Sub

    <Fact>
    Public Sub NewAsksToSaveAndEmptiesTheDesign()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       Assert.NotNull(main.m_pctOut0)
                       ' Answering No to the save prompt discards the dropped picture.
                       AnswerMessage(DialogResult.No)
                       ClickMenu("&File", "&New")
                       Assert.Null(main.m_pctOut0)
                       ' The emptied fill panel holds two controls in all.
                       Assert.Equal(1, main.frmMain_Fill_Panel.Controls.Count - 1)
                       ' With no file open, the title falls back to g_AppTitle.
                       Assert.Equal(g_AppTitle, main.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SaveOpenAndSaveAsKeepAnEditedButton()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Button", 100, 100)
                       WhenShown(Function(f) TypeOf f Is frmBtnText,
                                 Sub(f)
                                     Dim edit = CType(f, frmBtnText)
                                     edit.txtName.Text = "Fire"
                                     edit.TrackBar1.Value = 120
                                     Raise(edit.TrackBar1, "OnScroll", EventArgs.Empty)
                                     edit.TrackBar2.Value = 60
                                     Raise(edit.TrackBar2, "OnScroll", EventArgs.Empty)
                                     ' Index 0 of the style combo is Flat, as the saved and
                                     ' reopened button below shows.
                                     edit.ComboBox1.SelectedIndex = 0
                                     edit.btnFore.BackColor = Color.Red
                                     edit.btnBack.BackColor = Color.FromArgb(1, 2, 3)
                                     edit.btnOK.PerformClick()
                                 End Sub)
                       ClickMenu("&Edit", "&Properties")
                       SaveEditAndOpen(Sub(doc)
                                       End Sub)
                       Dim button = main.m_btnIn0
                       ' The reopened button keeps its text, a 120 by 40 size, a flat style, and
                       ' red text on a background of 1, 2, 3.
                       Assert.Equal("Fire|120|40|Flat|Red|1,2,3", String.Join("|", button.Text, button.Width, button.Height, button.FlatStyle, button.ForeColor.Name, String.Join(",", button.BackColor.R, button.BackColor.G, button.BackColor.B)))
                       Assert.Equal("design.sss - Soft Systems Studio", main.Text)

                       Dim copy As String = Path.Combine(gWorkingFolder, "copy.sss")
                       AnswerFileDialog(copy)
                       ' Save As uses the file dialog's answer as the new current file.
                       ClickMenu("&File", "Save &As...")
                       Assert.Equal(copy, gSSDFileName)
                       ' The saved file is XML, and the button's text is stored under btnIn0Text.
                       Assert.Contains("<btnIn0Text>Fire</btnIn0Text>", File.ReadAllText(copy))
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpenLoadsADesignWithItsImages()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Output Picture", 100, 100)
                       Drop("Motor Output", 250, 100)
                       Dim folder As String = gWorkingFolder
                       ' The motor's second image is a text file, so loading meets an unreadable
                       ' image.
                       File.WriteAllText(Path.Combine(folder, "notes.png"), "no image")
                       SaveEditAndOpen(Sub(doc)
                                           SetNode(doc, "OutputPCTs/pct0_OFF", MakeImage("off.png", Color.Blue))
                                           SetNode(doc, "MotorPCTs/pctMotor01", "notes.png")
                                       End Sub)
                       main.Initialise()
                       AnswerFileDialog(Path.Combine(folder, "design.sss"))
                       ClickMenu("&File", "&Open...")
                       Assert.Equal(Color.Blue.ToArgb(), Shown(main.m_pctOut0).ToArgb())
                       ' Opening a file sets the working folder to that file's folder.
                       Assert.Equal(folder, gWorkingFolder)
                       main.Initialise()
                       ' LoadFile still returns True when one image cannot be read.
                       Assert.True(main.LoadFile())
                   End Sub)
    End Sub

    <Fact>
    Public Sub UndoBringsBackADeletedItem()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Motor Output", 100, 100)
                       Dim motor = main.m_pctMot0
                       ClickMenu("&Edit", "&Delete")
                       Assert.False(main.frmMain_Fill_Panel.Controls.Contains(motor))
                       ClickMenu("&Edit", "&Undo")
                       ' Undo puts back the very same control instance, not a new copy.
                       Assert.True(main.frmMain_Fill_Panel.Controls.Contains(motor))
                       ' A single delete gives a single undo, after which Undo is disabled.
                       Assert.False(main.UltraToolbarsManager1.Tools("mnuUndo").SharedProps.Enabled)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveOnlyAnUnsavedDesign()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Track Bar", 100, 100)
                       Dim asked As Boolean
                       WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                                 Sub(f)
                                     asked = True
                                     ' Cancel on the save prompt aborts the exit and leaves the
                                     ' main window alive.
                                     f.DialogResult = DialogResult.Cancel
                                 End Sub)
                       ClickMenu("&File", "&Exit")
                       Assert.True(asked)
                       Assert.False(main.IsDisposed)
                       ' After saving under this name the design counts as saved, so Exit closes
                       ' at once without asking.
                       gSSDFileName = Path.Combine(gWorkingFolder, "design.sss")
                       ClickMenu("&File", "&Save...")
                       asked = False
                       WhenShown(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f) asked = True)
                       Assert.True(EndsTheLoop(Sub() ClickMenu("&File", "&Exit")))
                       Assert.False(asked)
                       Assert.True(main.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitAfterTheHelpWindowAsksOnceAndClosesEveryWindow()
        OnUiThread(Sub()
                       Dim main = MainWindow()
                       Drop("Track Bar", 100, 100)
                       ClickMenu("&Help", "&Contents")
                       Dim help = g_ofrmHTML
                       help.Close()
                       Dim asked As Integer
                       Dim answer As Action(Of Form) = Nothing
                       answer = Sub(f)
                                    asked += 1
                                    f.DialogResult = DialogResult.No
                                    ' Each answer arms itself for any later message box. That way
                                    ' a second prompt would be counted instead of blocking.
                                    WhenShown(Function(m) m.GetType().Name = "MessageBoxForm" AndAlso m IsNot f, answer)
                                End Sub
                       WhenShown(Function(f) f.GetType().Name = "MessageBoxForm", answer)
                       Assert.True(EndsTheLoop(Sub() ClickMenu("&File", "&Exit")))
                       ' Exit asks once, even though the help window had been opened, and then
                       ' disposes both the main and help windows.
                       Assert.Equal(1, asked)
                       Assert.True(main.IsDisposed)
                       Assert.True(help.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub OpensADesignNamedOnTheCommandLineWithoutQuotes()
        OnUiThread(Sub()
                       MainWindow()
                       gSSDFileName = Path.Combine(gWorkingFolder, "design.sss")
                       ClickMenu("&File", "&Save...")
                       Dim design As String = Path.Combine(gWorkingFolder, "command.sss")
                       File.Copy(gSSDFileName, design)
                       Dim named As Boolean
                       ' A second copy of the program is started with the file path after the
                       ' quoted program path, not in quotes itself.
                       Using program = Process.Start(New ProcessStartInfo("mono", """" & GetType(frmMain).Assembly.Location & """ " & design) With {.UseShellExecute = False})
                           ' The window tree is polled up to 100 times every 200 ms, about 20
                           ' seconds, until a window with the design's title appears. The process
                           ' is then killed either way.
                           For tries As Integer = 1 To 100
                               Threading.Thread.Sleep(200)
                               Using windows = Process.Start(New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                                   named = windows.StandardOutput.ReadToEnd().Contains("""command.sss - Soft Systems Studio""")
                               End Using
                               If named Then Exit For
                           Next
                           program.Kill()
                       End Using
                       Assert.True(named)
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensTheTutorialAndWalksItsHistory()
        OnUiThread(Sub()
                       MainWindow()
                       Dim other As String = Path.Combine(gWorkingFolder, "other.htm")
                       File.WriteAllText(other, "<html><head><title>Other page</title></head><body>Other</body></html>")
                       ClickMenu("&Help", "&Contents")
                       Wait(300)
                       Dim help = g_ofrmHTML
                       Assert.True(help.Visible)
                       Assert.Equal("Soft Systems Studio Tutorial", help.Text)
                       ' Loading a second page gives the help window a history that Back and
                       ' Forwards can walk.
                       help.LoadWebPage(other)
                       Wait(300)
                       Assert.Equal("Other page", help.Text)
                       help.MainMenuStrip.Items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = "&View").DropDownItems.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = "G&o To").DropDownItems.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = "&Back").PerformClick()
                       Wait(300)
                       Assert.Equal("Soft Systems Studio Tutorial", help.Text)
                       ' Forwards lives on the help window's tool strip, not its menu, so menu
                       ' strips are skipped while it is found.
                       help.Controls.OfType(Of Control)().SelectMany(Function(c) c.Controls.OfType(Of ToolStrip)()).Where(Function(t) Not TypeOf t Is MenuStrip).SelectMany(Function(t) t.Items.OfType(Of ToolStripItem)()).First(Function(i) i.Text = "Forwards").PerformClick()
                       Wait(300)
                       Assert.Equal("Other page", help.Text)
                       ' Exit in the help window's menu hides the window.
                       help.MainMenuStrip.Items.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = "&File").DropDownItems.OfType(Of ToolStripMenuItem)().First(Function(i) i.Text = "E&xit").PerformClick()
                       Assert.False(help.Visible)
                       ' A help window built with a file path shows that page straight away.
                       Using direct As New frmHTML(other)
                           direct.Show()
                           Wait(300)
                           Assert.Equal("Other page", direct.Text)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub HelpMenuShowsAboutAndTurnsTheWizardOnAndOff()
        OnUiThread(Sub()
                       MainWindow()
                       Dim about As String = Nothing
                       WhenShown(Function(f) f.GetType().Name = "MessageBoxForm",
                                 Sub(f)
                                     about = f.Text
                                     f.DialogResult = DialogResult.OK
                                 End Sub)
                       ClickMenu("&Help", "&About...")
                       Assert.Equal("About Soft Systems Studio", about)
                       ' The product version is read from the program's file.
                       Assert.Equal("1.0.0", Diagnostics.FileVersionInfo.GetVersionInfo(GetType(frmMain).Assembly.Location).ProductVersion)
                       ' The first click turns the wizard back on, writing "False" to NoWizard and
                       ' clearing gNoWizard. The second click writes "True" again.
                       ClickMenu("&Help", "&Show Wizard at Startup")
                       Assert.Equal("False", GetSetting("Calteren", "SSD", "NoWizard"))
                       Assert.False(gNoWizard)
                       ClickMenu("&Help", "&Show Wizard at Startup")
                       Assert.Equal("True", GetSetting("Calteren", "SSD", "NoWizard"))
                   End Sub)
    End Sub
End Class
