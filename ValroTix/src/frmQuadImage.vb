' Lets the user pick four image files from the working folder and choose up to four feedback
' inputs, numbered 0 to 7, for one motor. Each browse button checks that the chosen file sits in
' gWorkingFolder, keeps only its file name in that slot's text box and sets that slot's flag.
' ChkImages enables OK only once all four flags are set, and the first slot also copies the
' image's size into the width and height boxes. The motor index m_Mot comes from the caption's
' last letter and is read by Load, which fills each feedback list with the inputs g_ofrmMain has
' not flagged in m_InUsed, plus the slot's current one. On closing, g_ofrmMain recomputes input
' use, and with OK the inputs in the ticked slots are also flagged as used.
Option Explicit On

Imports System.IO

Public Class frmQuadImage
    ''' <summary>
    ''' Motor index taken from the caption, used as the first index into g_ofrmMain.m_MotFeedBack by
    ''' Load and by Update1 to Update4.
    ''' </summary>
    Private m_Mot As Integer
    ''' <summary>
    ''' One flag per image slot, set True by a successful browse and False by a rejected or
    ''' unreadable pick. They start False, so ChkImages only enables OK after each of the four slots
    ''' has been browsed successfully in this instance.
    ''' </summary>
    Private mIm1OK As Boolean
    Private mIm2OK As Boolean
    Private mIm3OK As Boolean
    Private mIm4OK As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Image PlaceHolder"

    ''' <summary>
    ''' Browse handler for image slot 1, the only slot that also opens the image to read its size.
    ''' </summary>
    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click


        ' Two filter entries, images by extension and all files, and the dialog opens on the
        ' working folder.
        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder

        ' The placeholder text means no file has been picked yet. A real name preselects the file
        ' only if it still exists in the working folder, since the box holds just the bare file
        ' name.
        If txtFileName1.Text <> "filename..." Then
            If File.Exists(gWorkingFolder & "\" & txtFileName1.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileName1.Text
            End If
        End If


        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' With no working folder set, the folder check is skipped and a file from any folder
            ' is accepted.
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    ' The folder part of the pick must equal gWorkingFolder as a string, because
                    ' only the bare file name is kept and is later joined back onto that folder,
                    ' as the preselect step above does.
                    If Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & _
                               "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        ' A rejected pick clears this slot's flag even if the slot held an
                        ' accepted file before, so OK is disabled again while the text box still
                        ' shows the old name.
                        mIm1OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If
            ' Remembers the chosen folder in the registry through SaveSetting. Nothing in this
            ' form reads it back, and the dialog always opens on gWorkingFolder.
            SaveSetting("Calteren", "SSD", "ImagePath", Path.GetDirectoryName(OpenFileDialog1.FileName))
            ' Only the file name is kept, so "D:\Show\logo.jpg" becomes "logo.jpg".
            txtFileName1.Text = System.IO.Path.GetFileName(Me.OpenFileDialog1.FileName)
            Dim img As Bitmap = LoadChosenImage(OpenFileDialog1.FileName)
            ' An image that cannot be loaded clears the flag, but the text box keeps the new name
            ' set above.
            If img Is Nothing Then
                mIm1OK = False
                ChkImages()
                Exit Sub
            End If

            ' A width between 5 and 1600 is taken as is. For example, 640 stays 640, while 2000
            ' becomes 1600 and 3 becomes 5.
            If img.Width <= nmrWidthOFF.Maximum And img.Width >= nmrWidthOFF.Minimum Then
                nmrWidthOFF.Value = img.Width
            Else
                nmrWidthOFF.Value = If(img.Width < nmrWidthOFF.Minimum, nmrWidthOFF.Minimum, nmrWidthOFF.Maximum)
            End If

            If img.Height <= nmrHeightOFF.Maximum And img.Height >= nmrHeightOFF.Minimum Then
                nmrHeightOFF.Value = img.Height
            Else
                nmrHeightOFF.Value = If(img.Height < nmrHeightOFF.Minimum, nmrHeightOFF.Minimum, nmrHeightOFF.Maximum)
            End If

            ' The bitmap is needed only for its size, so it is disposed at once to release its
            ' GDI+ resources.
            img.Dispose()
            img = Nothing
            mIm1OK = True
            ChkImages()
        End If
    End Sub
    ''' <summary>
    ''' Clears the placeholder on the first key press so that typing does not append to it; once the
    ''' text differs, this does nothing.
    ''' </summary>
    Private Sub txtFileName1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileName1.KeyDown
        If txtFileName1.Text = "filename..." Then txtFileName1.Text = ""
    End Sub

    ''' <summary>
    ''' Same flow as Browse_Click, but for slot 2. The image is neither opened nor measured, so any
    ''' file in the working folder marks the slot OK.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click


        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder

        If txtFileName2.Text <> "filename..." Then
            If File.Exists(gWorkingFolder & "\" & txtFileName2.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileName2.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & _
                               "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm2OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If
            SaveSetting("Calteren", "SSD", "ImagePath", Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileName2.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            mIm2OK = True
            ChkImages()
        End If
    End Sub
    Private Sub txtFileName2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileName2.KeyDown
        If txtFileName2.Text = "filename..." Then txtFileName2.Text = ""
    End Sub

    ''' <summary>
    ''' Same flow as the slot 2 handler, for slot 3.
    ''' </summary>
    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click

        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder

        If txtFileName3.Text <> "filename..." Then
            If File.Exists(gWorkingFolder & "\" & txtFileName3.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileName3.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & _
                               "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm3OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If
            SaveSetting("Calteren", "SSD", "ImagePath", Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileName3.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            mIm3OK = True
            ChkImages()
        End If
    End Sub
    Private Sub txtFileName3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileName3.KeyDown
        If txtFileName3.Text = "filename..." Then txtFileName3.Text = ""
    End Sub
    ''' <summary>
    ''' Same flow as the slot 2 handler, for slot 4.
    ''' </summary>
    Private Sub UltraButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton3.Click

        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder

        If txtFileName4.Text <> "filename..." Then
            If File.Exists(gWorkingFolder & "\" & txtFileName4.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileName4.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & _
                               "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm4OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If
            SaveSetting("Calteren", "SSD", "ImagePath", Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileName4.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            mIm4OK = True
            ChkImages()
        End If
    End Sub
    Private Sub txtFileName4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileName4.KeyDown
        If txtFileName4.Text = "filename..." Then txtFileName4.Text = ""
    End Sub
#End Region

#Region "Feedback"

    ''' <summary>
    ''' Rebuilds the list for feedback slot 0 of motor m_Mot and keeps its selection. Update2 to
    ''' Update4 do the same for slots 1 to 3.
    ''' </summary>
    Private Sub Update1()
        Dim i As Integer
        Dim selected As Object = ComboBox1.SelectedItem
        ComboBox1.Items.Clear()
        For i = 0 To 7
            ' The slot's current input is added whatever its m_InUsed flag, and the second test
            ' skips it so that it appears only once. For example, with inputs 2 and 3 in use and
            ' current input 3, the list is 0, 1, 3, 4, 5, 6, 7 in ascending order.
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 0) Then ComboBox1.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 0) Then
                ComboBox1.Items.Add(i)
            End If
        Next
        ' Restores the earlier pick. After Clear nothing is selected, so a pick that is no longer
        ' offered leaves the list with no selected item.
        ComboBox1.SelectedItem = selected
    End Sub

    Private Sub Update2()
        Dim i As Integer
        Dim selected As Object = ComboBox2.SelectedItem
        ComboBox2.Items.Clear()
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 1) Then ComboBox2.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 1) Then
                ComboBox2.Items.Add(i)
            End If
        Next
        ComboBox2.SelectedItem = selected
    End Sub

    Private Sub Update3()
        Dim i As Integer
        Dim selected As Object = ComboBox3.SelectedItem
        ComboBox3.Items.Clear()
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 2) Then ComboBox3.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 2) Then
                ComboBox3.Items.Add(i)
            End If
        Next
        ComboBox3.SelectedItem = selected
    End Sub

    Private Sub Update4()
        Dim i As Integer
        Dim selected As Object = ComboBox4.SelectedItem
        ComboBox4.Items.Clear()
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 3) Then ComboBox4.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 3) Then
                ComboBox4.Items.Add(i)
            End If
        Next
        ComboBox4.SelectedItem = selected
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' Ticking enables the list, rebuilds it and selects its first entry, which is the lowest
        ' offered input. For example, with inputs 0 and 1 in use and current input 5, the list is
        ' 2 to 7 and 2 is chosen.
        If CheckBox1.Checked Then
            ComboBox1.Enabled = True
            Update1()
            ComboBox1.SelectedIndex = 0
        Else
            ' Unticking only disables the list. Its selection stays, but Closing ignores unticked
            ' slots.
            ComboBox1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list on hover so it follows the current m_InUsed flags.
    ''' </summary>
    Private Sub ComboBox1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.MouseEnter
        Update1()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Same as the CheckBox1 handler, for slot 2.
        If CheckBox2.Checked Then
            ComboBox2.Enabled = True
            Update2()
            ComboBox2.SelectedIndex = 0
        Else
            ComboBox2.Enabled = False
        End If
    End Sub

    Private Sub ComboBox2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.MouseEnter
        Update2()
    End Sub


    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' Same as the CheckBox1 handler, for slot 3.
        If CheckBox3.Checked Then
            ComboBox3.Enabled = True
            Update3()
            ComboBox3.SelectedIndex = 0
        Else
            ComboBox3.Enabled = False
        End If
    End Sub

    Private Sub ComboBox3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.MouseEnter
        Update3()
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        ' Same as the CheckBox1 handler, for slot 4.
        If CheckBox4.Checked Then
            ComboBox4.Enabled = True
            Update4()
            ComboBox4.SelectedIndex = 0
        Else
            ComboBox4.Enabled = False
        End If
    End Sub
    Private Sub ComboBox4_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.MouseEnter
        Update4()
    End Sub
#End Region

    ''' <summary>
    ''' This also runs whenever the caption changes later, so m_Mot keeps following the current
    ''' caption.
    ''' </summary>
    Private Sub frmQuadImage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.TextChanged
        ' The motor number is taken from the last character of the caption, so the caller must set
        ' Text to end in the motor's letter before it ticks the feedback boxes: "Edit Motor A"
        ' gives 0 and "Edit Motor D" gives 3.
        m_Mot = Asc(Me.Text.Chars(Me.Text.Length - 1)) - Asc("A")
    End Sub

    ''' <summary>
    ''' Fills the four lists the same way Update1 to Update4 do, but then selects each slot's stored
    ''' input instead of the previous pick. m_Mot must already be set from the caption at this
    ''' point, or motor 0 is used.
    ''' </summary>
    Private Sub frmQuadImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer
        ComboBox1.Items.Clear()
        ' Inputs 0 to 7 are candidates. Only those not flagged in m_InUsed are offered, plus the
        ' current one.
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 0) Then ComboBox1.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 0) Then
                ComboBox1.Items.Add(i)
            End If
        Next

        ComboBox2.Items.Clear()
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 1) Then ComboBox2.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 1) Then
                ComboBox2.Items.Add(i)
            End If
        Next

        ComboBox3.Items.Clear()
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 2) Then ComboBox3.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 2) Then
                ComboBox3.Items.Add(i)
            End If
        Next

        ComboBox4.Items.Clear()
        For i = 0 To 7
            If i = g_ofrmMain.m_MotFeedBack(m_Mot, 3) Then ComboBox4.Items.Add(i)
            If Not g_ofrmMain.m_InUsed(i) And i <> g_ofrmMain.m_MotFeedBack(m_Mot, 3) Then
                ComboBox4.Items.Add(i)
            End If
        Next

        ' Each stored input lies in its list whenever it is between 0 and 7, because the loops
        ' above add it regardless of m_InUsed.
        ComboBox1.SelectedItem = g_ofrmMain.m_MotFeedBack(m_Mot, 0)
        ComboBox2.SelectedItem = g_ofrmMain.m_MotFeedBack(m_Mot, 1)
        ComboBox3.SelectedItem = g_ofrmMain.m_MotFeedBack(m_Mot, 2)
        ComboBox4.SelectedItem = g_ofrmMain.m_MotFeedBack(m_Mot, 3)
    End Sub

    Private Sub frmQuadImage_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' This runs before the marks below, so the checked inputs are flagged on top of whatever
        ' UpdateInputUse sets. Closing runs for both OK and Cancel; only OK marks the inputs.
        g_ofrmMain.UpdateInputUse()
        If Me.DialogResult <> DialogResult.OK Then Exit Sub

        ' SelectedItem holds the boxed input number and indexes m_InUsed directly. An unticked
        ' slot leaves its input as UpdateInputUse set it.
        If CheckBox1.Checked Then g_ofrmMain.m_InUsed(ComboBox1.SelectedItem) = True
        If CheckBox2.Checked Then g_ofrmMain.m_InUsed(ComboBox2.SelectedItem) = True
        If CheckBox3.Checked Then g_ofrmMain.m_InUsed(ComboBox3.SelectedItem) = True
        If CheckBox4.Checked Then g_ofrmMain.m_InUsed(ComboBox4.SelectedItem) = True


    End Sub

    ''' <summary>
    ''' Called after every browse outcome. OK is enabled only when all four flags are True, and any
    ''' False flag disables it again.
    ''' </summary>
    Private Sub ChkImages()
        If mIm1OK And mIm2OK And mIm3OK And mIm4OK Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If

    End Sub
End Class
