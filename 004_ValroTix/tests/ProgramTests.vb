''' <summary>
''' The program as a user meets it: its start, its main window and its menu commands.
''' </summary>
Public Class ProgramTests

    <Fact>
    Public Sub StartsWithMenusToolboxDigitalPanelAndTheWizard()
        OnUiThread(Sub()
                       SaveSetting("Calteren", "SSD", "NoWizard", "False")
                       Dim menus As String = Nothing
                       Dim items As String = Nothing
                       Dim panel As Boolean
                       WhenShown(Function(f) TypeOf f Is frmWizard1,
                                 Sub(f)
                                     menus = String.Join(",", g_ofrmMain.MainMenuStrip.Items.OfType(Of ToolStripItem)().Select(Function(i) i.Text))
                                     items = String.Join(",", ToolboxItems().Keys.OrderBy(Function(k) k))
                                     panel = g_ofrmMain.pnlDigi.Parent IsNot Nothing AndAlso g_ofrmMain.lblIn0.Text = "0"
                                     CType(f, frmWizard1).UltraButton2.PerformClick()
                                     WhenShown(Function(m) TypeOf m Is frmMain AndAlso Not Application.OpenForms.OfType(Of frmWizard1)().Any(), Sub(m) m.Close())
                                 End Sub)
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
                       AnswerMessage(DialogResult.No)
                       ClickMenu("&File", "&New")
                       Assert.Null(main.m_pctOut0)
                       Assert.Equal(1, main.frmMain_Fill_Panel.Controls.Count - 1)
                       Assert.Equal(g_AppTitle, main.Text)
                   End Sub)
    End Sub
End Class
