' Sets up the main design window when it opens and runs the toolbox that drags items onto the
' design surface in PictureBox1. On load, stored settings decide the save paths, whether the
' startup wizard appears through Timer1, and which recent-file menu entries show, and a path given
' on the command line is opened at once. A press on a toolbox item builds a hidden preview button
' inside PictureBox1 and records the item's text. Moving past the system drag box starts a drag
' that carries that text, and DragOver moves the preview under the pointer and shows it. Closing
' offers to save unsaved work and writes the recent-file list back to the settings.
Option Strict Off
Option Explicit On 
Imports System.IO
Imports Microsoft.Win32
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinExplorerBar
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents m_trkA2 As System.Windows.Forms.TrackBar
    Friend WithEvents m_trkA3 As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Preview button placed in PictureBox1 while a toolbox item is pressed or dragged; MouseMove
    ''' and DragOver act only while it is not Nothing.
    ''' </summary>
    Private DragDropImage As Button
    ''' <summary>
    ''' Text of the pressed toolbox item, passed as the drag data.
    ''' </summary>
    Private DragDrop_ItemBeingDragged As String
    ''' <summary>
    ''' Area around the press point that the pointer must leave before a drag starts;
    ''' Rectangle.Empty means no item is pressed.
    ''' </summary>
    Private DragDrop_BoxFromMouseDown As System.Drawing.Rectangle
    Private screenOffset As System.Drawing.Point
    ''' <summary>
    ''' Cursor PictureBox1 had before GiveFeedback switched it to the hand, put back when
    ''' QueryContinueDrag cancels a drag.
    ''' </summary>
    Dim m_CursorStash As System.Windows.Forms.Cursor
    Dim m_fContinueDrag As Boolean
    ''' <summary>
    ''' Size and position of the red border drawn by PictureBox1_Paint.
    ''' </summary>
    Dim m_BorderSize As System.Drawing.Size
    Dim m_BorderPos As System.Drawing.Point
    ''' <summary>
    ''' While False, closing the form first asks whether to save.
    ''' </summary>
    Dim m_SavedFlag As Boolean

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Soft Systems Studio"
        UltraToolbarsManager1.Tools("mnuUndo").SharedProps.Enabled = False
        SetClean()
        PictureBox1.AllowDrop = True
        Me.WindowState = FormWindowState.Maximized
        LoadExplorerBar()
        tmrDblClick.Interval = SystemInformation.DoubleClickTime
        ' GetSetting gives an empty default when the key is absent, so on first run both paths
        ' start at m_InitialDirectory.
        If GetSetting("Calteren", "SSD", "SavePath") = "" Then
            SaveSetting("Calteren", "SSD", "SavePath", Me.m_InitialDirectory)
            SaveSetting("Calteren", "SSD", "ImagePath", Me.m_InitialDirectory)
        End If
        ' Only the exact text "True" skips the wizard; any other value, including a missing key,
        ' enables Timer1, so the wizard opens from its first tick after Load has returned.
        If GetSetting("Calteren", "SSD", "NoWizard") = "True" Then
            gNoWizard = True
        Else
            Timer1.Enabled = True
        End If
        ' Recent files sit in slots 0 to 3, and slot 0 is the first menu entry.
        m_RecFile(0) = GetSetting("Calteren", "SSD", "RecFile1")
        m_RecFile(1) = GetSetting("Calteren", "SSD", "RecFile2")
        m_RecFile(2) = GetSetting("Calteren", "SSD", "RecFile3")
        m_RecFile(3) = GetSetting("Calteren", "SSD", "RecFile4")
        SetupRecFile()
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 3
            For j = 0 To 3
                m_MotFeedBack(i, j) = -1
            Next j
        Next i

        Dim commandLine As String = Command()
        If commandLine.Length > 0 Then
            ' The argument is one path. A path that arrives wrapped in quotes loses them, so a
            ' quoted C:\a.ssd becomes C:\a.ssd; an unquoted path is taken as it is.
            If commandLine.StartsWith("""") Then
                commandLine = commandLine.Substring(1)
                commandLine = commandLine.Substring(0, commandLine.Length - 1)
            End If
            ' The path reaches LoadFile through OpenFileDialog1.FileName, which is read back
            ' afterwards for the stored name and the title bar.
            Me.OpenFileDialog1.FileName = commandLine
            LoadFile()
            gSSDFileName = OpenFileDialog1.FileName
            Me.Text = (IO.Path.GetFileName(gSSDFileName) & " - Soft Systems Studio")
        End If
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the wizard closes; a form shown this way is not disposed when it
    ''' closes, so it is disposed here.
    ''' </summary>
    Private Sub Wizard()
        If gNoWizard = True Then Exit Sub

        Dim f As New frmWizard1
        f.ShowDialog()
        f.Dispose()
        f = Nothing

    End Sub


    ''' <summary>
    ''' Loads the tutorial page from the Help folder beside the executable into the shared help
    ''' form, restores it if minimized and brings it to the front.
    ''' </summary>
    Public Sub WizardTutorial()
        g_ofrmHTML.LoadWebPage(System.Windows.Forms.Application.StartupPath + "\Help\Tutorial.htm")
        g_ofrmHTML.Show()
        If g_ofrmHTML.WindowState = FormWindowState.Minimized Then
            g_ofrmHTML.WindowState = FormWindowState.Normal
        End If
        g_ofrmHTML.Activate()
    End Sub
    ''' <summary>
    ''' Shows menu entries for the leading run of filled slots; the first empty slot hides its own
    ''' entry and every later one and stops. With slots "a", "", "c", "" only entry 1 shows, even
    ''' though slot 2 is filled. The &amp; in each caption makes the digit the entry's access key.
    ''' </summary>
    Private Sub SetupRecFile()
        If m_RecFile(0) <> "" Then
            UltraToolbarsManager1.Tools("mnuRecFile1").SharedProps.Caption = "&1 " & System.IO.Path.GetFileName(m_RecFile(0))
            UltraToolbarsManager1.Tools("mnuRecFile1").SharedProps.Visible = True
        Else
            UltraToolbarsManager1.Tools("mnuRecFile1").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("mnuRecFile2").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("mnuRecFile3").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("mnuRecFile4").SharedProps.Visible = False
            Exit Sub
        End If
        If m_RecFile(1) <> "" Then
            UltraToolbarsManager1.Tools("mnuRecFile2").SharedProps.Caption = "&2 " & System.IO.Path.GetFileName(m_RecFile(1))
            UltraToolbarsManager1.Tools("mnuRecFile1").SharedProps.Visible = True
            UltraToolbarsManager1.Tools("mnuRecFile2").SharedProps.Visible = True
        Else
            UltraToolbarsManager1.Tools("mnuRecFile2").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("mnuRecFile3").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("mnuRecFile4").SharedProps.Visible = False
            Exit Sub
        End If
        If m_RecFile(2) <> "" Then
            UltraToolbarsManager1.Tools("mnuRecFile3").SharedProps.Caption = "&3 " & System.IO.Path.GetFileName(m_RecFile(2))
            UltraToolbarsManager1.Tools("mnuRecFile1").SharedProps.Visible = True
            UltraToolbarsManager1.Tools("mnuRecFile2").SharedProps.Visible = True
            UltraToolbarsManager1.Tools("mnuRecFile3").SharedProps.Visible = True
        Else
            UltraToolbarsManager1.Tools("mnuRecFile3").SharedProps.Visible = False
            UltraToolbarsManager1.Tools("mnuRecFile4").SharedProps.Visible = False
            Exit Sub
        End If
        If m_RecFile(3) <> "" Then
            UltraToolbarsManager1.Tools("mnuRecFile4").SharedProps.Caption = "&4 " & System.IO.Path.GetFileName(m_RecFile(3))
            UltraToolbarsManager1.Tools("mnuRecFile1").SharedProps.Visible = True
            UltraToolbarsManager1.Tools("mnuRecFile2").SharedProps.Visible = True
            UltraToolbarsManager1.Tools("mnuRecFile3").SharedProps.Visible = True
            UltraToolbarsManager1.Tools("mnuRecFile4").SharedProps.Visible = True
        Else
            UltraToolbarsManager1.Tools("mnuRecFile4").SharedProps.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' The Text given to each item becomes the drag data in Toolbox_MouseDown, which also matches
    ''' "Button" by name, so renaming an item changes both. Each Image number is an index into the
    ''' bar's image list.
    ''' </summary>
    Private Sub LoadExplorerBar()

        Dim buttonItem As New UltraExplorerBarItem()
        buttonItem.Text = "Button"
        buttonItem.Settings.AppearancesLarge.Appearance.Image = 3
        Toolbox.Groups(1).Items.Add(buttonItem)
        Dim inputPictureItem As New UltraExplorerBarItem()
        inputPictureItem.Text = "Input Picture"
        inputPictureItem.Settings.AppearancesLarge.Appearance.Image = 0
        Toolbox.Groups(1).Items.Add(inputPictureItem)
        Dim trackbarItem As New UltraExplorerBarItem()
        trackbarItem.Text = "Track Bar"
        trackbarItem.Settings.AppearancesLarge.Appearance.Image = 4
        Toolbox.Groups(3).Items.Add(trackbarItem)
        Dim outputpictureItem As New UltraExplorerBarItem()
        outputpictureItem.Text = "Output Picture"
        outputpictureItem.Settings.AppearancesLarge.Appearance.Image = 1
        Toolbox.Groups(0).Items.Add(outputpictureItem)
        Dim outputAVIItem As New UltraExplorerBarItem()
        outputAVIItem.Text = "Output AVI Animation"
        outputAVIItem.Settings.AppearancesLarge.Appearance.Image = 1
        Toolbox.Groups(0).Items.Add(outputAVIItem)
        Dim MotorItem As New UltraExplorerBarItem()
        MotorItem.Text = "Motor Output"
        MotorItem.Settings.AppearancesLarge.Appearance.Image = 2
        Toolbox.Groups(2).Items.Add(MotorItem)

    End Sub
    ''' <summary>
    ''' Yes saves and closes, No closes without saving, and Cancel sets e.Cancel so the form stays
    ''' open. The recent-file list is written in all three cases.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Dim YesNo As MsgBoxResult
        If m_SavedFlag = False Then
            YesNo = MsgBox("Design is not saved. Do you wish to Save?", MsgBoxStyle.YesNoCancel)
            If YesNo = MsgBoxResult.Yes Then
                SaveSSDFile()
            ElseIf YesNo = MsgBoxResult.No Then
            ElseIf YesNo = MsgBoxResult.Cancel Then
                e.Cancel = True
            End If
        End If
        SaveSetting("Calteren", "SSD", "RecFile1", m_RecFile(0))
        SaveSetting("Calteren", "SSD", "RecFile2", m_RecFile(1))
        SaveSetting("Calteren", "SSD", "RecFile3", m_RecFile(2))
        SaveSetting("Calteren", "SSD", "RecFile4", m_RecFile(3))
    End Sub

    Private Sub frmMain_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        ' Ends the whole application, including any other open windows such as the help form. The
        ' windows are closed without their Closing events, so the hidden help form cannot cancel
        ' the exit and this form does not ask to save a second time.
        Application.ExitThread()

    End Sub

    ''' <summary>
    ''' Mirrors every change of the status bar text into lblInfoBox.
    ''' </summary>
    Private Sub statBar_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles statBar.TextChanged

        lblInfoBox.Text = statBar.Text

    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes it a one-shot, so the wizard opens once per start.
        Timer1.Enabled = False
        Dim mnuItemWizard As Infragistics.Win.UltraWinToolbars.StateButtonTool
        mnuItemWizard = g_ofrmMain.UltraToolbarsManager1.Tools("mnuWizard")
        ' Keeps the wizard menu check in step with gNoWizard before Wizard reads the same flag.
        If gNoWizard = True Then mnuItemWizard.Checked = False Else mnuItemWizard.Checked = True
        Call Wizard()

    End Sub


    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim e1 As Graphics = e.Graphics
        Dim p As Pen
        p = New Pen(System.Drawing.Color.Red, 2)
        ' Draws a 2-pixel red frame one pixel up and left of m_BorderPos. AutoScrollPosition is
        ' negative when scrolled, so subtracting it moves the frame with the content: a border at
        ' y = 40 with the panel scrolled 30 down is drawn at 40 - 1 + 30 = 69.
        e1.DrawRectangle(p, m_BorderPos.X - 1 - Me.frmMain_Fill_Panel.AutoScrollPosition.X, m_BorderPos.Y - 1 - Me.frmMain_Fill_Panel.AutoScrollPosition.Y, m_BorderSize.Width, m_BorderSize.Height)
        p.Dispose()
    End Sub
    ''' <summary>
    ''' Builds the preview before any drag starts so that DragOver only has to move it and make it
    ''' visible.
    ''' </summary>
    Private Sub Toolbox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Toolbox.MouseDown
        Dim ptMouse As System.Drawing.Point
        Dim item As UltraExplorerBarItem
        ptMouse = New Point(e.X, e.Y)
        item = Toolbox.ItemFromPoint(ptMouse)
        If item Is Nothing Then
            DragDrop_ItemBeingDragged = ""
            DragDrop_BoxFromMouseDown = Rectangle.Empty
        Else
            DragDrop_ItemBeingDragged = item.Text
            DragDropImage = New Button
            DragDropImage.Visible = False
            DragDropImage.Text = item.Text
            DragDropImage.Name = "DropButton"
            ' A "Button" item previews at 75 by 23 in the standard button look; every other item
            ' previews as a 100 by 50 white box.
            If item.Text = "Button" Then
                DragDropImage.Width = 75
                DragDropImage.Height = 23
                DragDropImage.ForeColor = SystemColors.Control
                DragDropImage.BackColor = SystemColors.Control

                DragDropImage.FlatStyle = Windows.Forms.FlatStyle.Standard
            Else
                DragDropImage.Width = 100
                DragDropImage.Height = 50
                DragDropImage.ForeColor = System.Drawing.Color.White
                DragDropImage.BackColor = System.Drawing.Color.White
                DragDropImage.FlatStyle = Windows.Forms.FlatStyle.Popup
            End If
            PictureBox1.Controls.Add(DragDropImage)

            Dim dragSize As System.Drawing.Size
            m_fContinueDrag = True

            dragSize = SystemInformation.DragSize
            ' Centres a box of the system drag size on the press point: with a 4 by 4 drag size, a
            ' press at (20, 30) gives a box at (18, 28). With Option Strict Off the halved values
            ' are converted back to Integer.
            Me.DragDrop_BoxFromMouseDown = New Rectangle( _
                                                New Point(e.X - (dragSize.Width / 2), e.Y - (dragSize.Height / 2)), dragSize)

        End If
    End Sub

    Private Sub Toolbox_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Toolbox.MouseUp
        DragDrop_BoxFromMouseDown = Rectangle.Empty
        ' With DragDropImage cleared, MouseMove no longer starts a drag until the next press on an
        ' item. A press that was not dragged leaves its hidden preview, which is removed here.
        If Not DragDropImage Is Nothing Then DragDropImage.Dispose()
        DragDropImage = Nothing

    End Sub

    ''' <summary>
    ''' A drag begins only while the left button is held, a preview exists and the pointer has left
    ''' the box set on press.
    ''' </summary>
    Private Sub Toolbox_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Toolbox.MouseMove

        If (e.Button And System.Windows.Forms.MouseButtons.Left) = MouseButtons.Left And Not DragDropImage Is Nothing Then


            If DragDrop_BoxFromMouseDown <> Rectangle.Empty And Not DragDrop_BoxFromMouseDown.Contains(e.X, e.Y) Then
                screenOffset = SystemInformation.WorkingArea.Location

                ' DoDragDrop does not return until the drop ends or is cancelled; the item's text
                ' is the String that DragOver accepts.
                Dim dropEffect As DragDropEffects = Toolbox.DoDragDrop(DragDrop_ItemBeingDragged, DragDropEffects.All Or DragDropEffects.Link)

                Debug.WriteLine(DragDrop_ItemBeingDragged + " dodragdrop")
            End If
        End If

    End Sub


    Private Sub Toolbox_GiveFeedback(ByVal sender As System.Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles Toolbox.GiveFeedback

        ' The Is check keeps a repeated feedback event from storing the hand itself as the cursor
        ' to restore.
        e.UseDefaultCursors = False
        If Not (PictureBox1.Cursor Is Cursors.Hand) Then
            m_CursorStash = PictureBox1.Cursor
            PictureBox1.Cursor = Cursors.Hand
        End If

    End Sub


    ''' <summary>
    ''' Raised repeatedly during the drag. When m_fContinueDrag is False, the drag is cancelled, the
    ''' preview is removed and the stored cursor comes back; otherwise the default action lets the
    ''' drag go on until the button is released.
    ''' </summary>
    Private Sub Toolbox_QueryContinueDrag(ByVal sender As System.Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles Toolbox.QueryContinueDrag
        If m_fContinueDrag = False Then
            e.Action = System.Windows.Forms.DragAction.Cancel
            If Not DragDropImage Is Nothing Then
                DragDropImage.Hide()
                DragDropImage.Dispose()
                DragDropImage = Nothing
            End If
            PictureBox1.Cursor = m_CursorStash
        Else

        End If

    End Sub

    Private Sub picturebox1_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles PictureBox1.DragOver

        ' Any drag that does not carry a String, such as files from outside, is refused here.
        If Not e.Data.GetDataPresent(GetType(System.String)) Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If
        If Not DragDropImage Is Nothing Then

            Dim p As Point
            ' The drag event gives screen coordinates, so they are converted to PictureBox1's
            ' client area, where the preview lives.
            p = PictureBox1.PointToClient(New System.Drawing.Point(e.X, e.Y))

            ' Puts the preview 60 pixels left of and 16 pixels above the
            ' pointer.
            DragDropImage.Location = New System.Drawing.Point(p.X - 60, p.Y - 16)

            DragDropImage.Visible = True
            ' The drag loop holds the UI thread, so DoEvents lets the moved preview repaint before
            ' the next drag event.
            Application.DoEvents()
            e.Effect = DragDropEffects.Move

        Else

        End If

    End Sub

End Class
