' Walks the user through starting work in the main form, as a short wizard driven by the stage
' counter mStage and the Next button. At stage 1 the user picks new or open from two radio buttons
' added at load. Open runs the main form's open dialog, loads the chosen file and closes the
' wizard. New shows folder advice, then at stage 2 runs the save dialog, sets gSSDFileName and
' gWorkingFolder and saves. After that Next reads Finish and the next click closes the wizard.
Partial Public Class frmWizard1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private rdNew As New System.Windows.Forms.RadioButton
    Private rdOpen As New System.Windows.Forms.RadioButton
    ''' <summary>
    ''' 1 is the new-or-open choice, 2 is the save dialog for a new project, and any higher value
    ''' closes the form; only the Next handler advances it.
    ''' </summary>
    Private mStage As Integer = 1

    Private Sub btnTutorial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTutorial.Click
        g_ofrmMain.WizardTutorial()
    End Sub

    Private Sub chkShowWiz_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShowWiz.CheckedChanged
        ' Fires on both checking and unchecking, and each time closes the wizard through Cancel
        ' and stores NoWizard as True.
        UltraButton2.PerformClick()
        SaveSetting("Calteren", "SSD", "NoWizard", "True")
        gNoWizard = True
        ' The cast throws if the mnuWizard tool is not a StateButtonTool.
        CType(g_ofrmMain.UltraToolbarsManager1.Tools("mnuWizard"), Infragistics.Win.UltraWinToolbars.StateButtonTool).Checked = False

    End Sub

    Private Sub frmWizard1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "What do you want to do?"
        rdNew.Text = "Create a new VellaNex"
        rdOpen.Text = "Open a VellaNex"
        rdNew.Width = 175
        rdOpen.Width = 175
        Panel1.Controls.Add(rdNew)
        Panel1.Controls.Add(rdOpen)
        rdNew.Location = New System.Drawing.Point(50, 100)
        rdOpen.Location = New System.Drawing.Point(50, 130)
        ' Preselecting New means stage 1 always has a choice to act on.
        rdNew.Checked = True
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        Select Case mStage
            Case 1
                If rdNew.Checked Then
                    ' The radio buttons are removed but rdNew stays checked; stage 2 does not read
                    ' them.
                    Panel1.Controls.Remove(rdNew)
                    Panel1.Controls.Remove(rdOpen)
                    Label1.Height = 140
                    Label1.Text = "Your VellaNex saved file and the pictures that are used in it must all reside in the same folder on your computer." + vbCrLf + vbCrLf + "Click Next to create a new VellaNex project."
                Else
                    ' An empty SavePath setting leaves the dialog's starting folder unset.
                    g_ofrmMain.OpenFileDialog1.InitialDirectory = GetSetting("Calteren", "SSD", "SavePath", "")
                    g_ofrmMain.OpenFileDialog1.Filter = "Soft Systems Studio file|*.sss"
                    g_ofrmMain.OpenFileDialog1.Title = "Open VellaNex Design"
                    If g_ofrmMain.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ' The folder is remembered before the file name is checked.
                        SaveSetting("Calteren", "SSD", "SavePath", System.IO.Path.GetDirectoryName(g_ofrmMain.OpenFileDialog1.FileName))
                        If g_ofrmMain.OpenFileDialog1.FileName <> "" Then
                            ' gSSDFileName is set between Initialise and LoadFile, so LoadFile
                            ' runs with the newly chosen name.
                            g_ofrmMain.Initialise()
                            gSSDFileName = g_ofrmMain.OpenFileDialog1.FileName
                            g_ofrmMain.LoadFile()
                            g_ofrmMain.Text = System.IO.Path.GetFileName(gSSDFileName) + " - Soft Systems Studio"
                            g_ofrmMain.UpdateRecFile()
                        End If
                    End If
                    ' The wizard closes whether the dialog was confirmed or cancelled.
                    Me.Close()
                End If
                mStage += 1
            Case 2
                g_ofrmMain.SaveFileDialog1.InitialDirectory = GetSetting("Calteren", "SSD", "SavePath", "")
                g_ofrmMain.SaveFileDialog1.Filter = "Soft Systems Studio file|*.sss"
                g_ofrmMain.SaveFileDialog1.Title = "Create new VellaNex"
                g_ofrmMain.SaveFileDialog1.OverwritePrompt = True
                If g_ofrmMain.SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    SaveSetting("Calteren", "SSD", "SavePath", System.IO.Path.GetDirectoryName(g_ofrmMain.SaveFileDialog1.FileName))
                    ' Only the new-project path sets gWorkingFolder, from the chosen file's
                    ' folder.
                    gWorkingFolder = System.IO.Path.GetDirectoryName(g_ofrmMain.SaveFileDialog1.FileName)
                    If g_ofrmMain.SaveFileDialog1.FileName <> "" Then
                        gSSDFileName = g_ofrmMain.SaveFileDialog1.FileName
                        ' Called after gSSDFileName is set, so it works from the new name.
                        g_ofrmMain.SerialiseSSD()
                        Me.Text = System.IO.Path.GetFileName(gSSDFileName) + " - Soft Systems Studio"
                        g_ofrmMain.UpdateRecFile()
                    End If
                Else
                    ' A cancelled dialog keeps the wizard at this stage.
                    Exit Sub
                End If
                ' Runs even when FileName is empty, in which case gSSDFileName keeps its earlier
                ' value; for C:\Proj\a.sss the caption becomes "a.sss - Soft Systems Studio".
                g_ofrmMain.Text = System.IO.Path.GetFileName(gSSDFileName) + " - Soft Systems Studio"
                Label1.Height = 140
                Label1.Text = "If you have not already done so, copy the pictures or image files that you are going to use for your VellaNex into the project folder." + vbCrLf + vbCrLf + "Double click the canvas to set the background image to use, then add the inputs and outputs that you want in your VellaNex."
                ' mStage becomes 3, so the next click reaches Case Else and closes.
                UltraButton1.Text = "Finish"
                mStage += 1
            Case Else
                Me.Close()
        End Select
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        Me.Close()
    End Sub

    Private Sub frmWizard1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Routing keys through PerformClick makes Escape and Enter follow the same paths as Cancel
        ' and Next.
        Select Case e.KeyCode
            Case Keys.Escape
                Me.UltraButton2.PerformClick()
            Case Keys.Enter
                Me.UltraButton1.PerformClick()
        End Select

    End Sub
End Class
