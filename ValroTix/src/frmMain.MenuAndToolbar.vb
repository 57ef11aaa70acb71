Imports Infragistics.Win.UltraWinToolbars

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menu and Toolbar"
    ''' <summary>
    ''' Cases match the tool Key strings set in the designer; any other key is ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        Select Case e.Tool.Key
            Case "tlbNew", "mnuNew"
                ' The same prompt as closing an unsaved design; Cancel keeps the design.
                If m_SavedFlag = False Then
                    Select Case MsgBox("Design is not saved. Do you wish to Save?", MsgBoxStyle.YesNoCancel)
                        Case MsgBoxResult.Yes
                            SaveSSDFile()
                        Case MsgBoxResult.Cancel
                            Exit Sub
                    End Select
                End If
                Initialise()
                Me.Text = g_AppTitle
            Case "tlbOpen", "mnuOpen"
                OpenFileDialog1.InitialDirectory = GetSetting("Calteren", "SSD", "SavePath", "")
                OpenFileDialog1.Filter = "Soft Systems Studio file|*.sss"
                OpenFileDialog1.Title = "Open VellaNex Design"
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    SaveSetting("Calteren", "SSD", "SavePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
                    OpenDesign(OpenFileDialog1.FileName)
                End If
            Case "mnuRecFile1"
                OpenDesign(m_RecFile(0))
            Case "mnuRecFile2"
                OpenDesign(m_RecFile(1))
            Case "mnuRecFile3"
                OpenDesign(m_RecFile(2))
            Case "mnuRecFile4"
                OpenDesign(m_RecFile(3))
            Case "tlbSave", "mnuSave"
                SaveSSDFile()
            Case "mnuSaveAs"
                ' With no file name SaveSSDFile asks for one; a cancelled dialog keeps the old name.
                Dim oldName As String = gSSDFileName
                gSSDFileName = ""
                SaveSSDFile()
                If gSSDFileName = "" Then gSSDFileName = oldName
            Case "mnuExit"
                Me.Close()
            Case "mnuUndo"
                ApplyUndo()
            Case "mnuDelete"
                MyKeyDown(Keys.Delete)
            Case "mnuProperties"
                MyKeyDown(Keys.Return)
            Case "tlbHelp", "mnuHelpCont"
                WizardTutorial()
            Case "mnuAbout"
                MsgBox(g_AppTitle & vbCrLf & "Version " & Application.ProductVersion, MsgBoxStyle.Information, "About " & g_AppTitle)
            Case "mnuWizard"
                ' The tool's state is read, not toggled, since Timer1_Tick and frmWizard1 set it too.
                gNoWizard = Not CType(e.Tool, StateButtonTool).Checked
                SaveSetting("Calteren", "SSD", "NoWizard", gNoWizard.ToString)
        End Select
    End Sub

    ''' <summary>
    ''' Opens a design file as frmWizard1 does: a new design is loaded from the file, named in the
    ''' title and put at the top of the recent files.
    ''' </summary>
    Private Sub OpenDesign(ByVal FileName As String)
        If FileName = "" Then Exit Sub
        Initialise()
        gSSDFileName = FileName
        OpenFileDialog1.FileName = FileName
        LoadFile()
        Me.Text = System.IO.Path.GetFileName(gSSDFileName) + " - Soft Systems Studio"
        UpdateRecFile()
    End Sub
#End Region

End Class
