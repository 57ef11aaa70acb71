''' <summary>
''' A dialog form for choosing an image, an AVI file and a sound file, each of which must sit in the
''' global working folder. Only the file name, not the full path, is kept in each text box. The
''' flags mIm1OK and mIm2OK record whether the image and the AVI were accepted, and ChkImages
''' enables btnOK only when both are set. Choosing an image also copies its pixel size into the
''' width and height spinners. The sound choice sets no flag and does not affect btnOK.
''' </summary>
Public Class frmAVIImage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True once an image has been chosen from the working folder and loaded; reset when the folder
    ''' check or the load fails.
    ''' </summary>
    Private mIm1OK As Boolean
    ''' <summary>
    ''' True once an AVI has been chosen from the working folder; reset when the folder check fails.
    ''' </summary>
    Private mIm2OK As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder
        ' "filename..." is the placeholder text, so only a real name is used to preselect a file,
        ' and only if that file still exists in the working folder.
        If txtFileNameOFF.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFileNameOFF.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileNameOFF.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Check folder
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    ' The directories are compared as plain strings, and the check is skipped when
                    ' gWorkingFolder is empty. Because only the bare file name is stored, a file
                    ' from another folder could not be found again from the working folder.
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbNewLine & vbNewLine & _
                                "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm1OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If
            ' Stores the chosen folder in the per-user VB application settings under "Calteren",
            ' "SSD", "ImagePath". All three pickers write to this same key.
            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileNameOFF.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            Dim img As System.Drawing.Bitmap = LoadChosenImage(OpenFileDialog1.FileName)
            ' A Nothing result means the image could not be loaded, so the image flag is cleared
            ' and OK stays disabled.
            If img Is Nothing Then
                mIm1OK = False
                ChkImages()
                Exit Sub
            End If
            ' A size outside the control's range becomes the nearer limit, e.g. a width of 2000
            ' becomes 1600 and a width of 3 becomes 5.
            If (img.Width <= nmrWidthOFF.Maximum) And (img.Width >= nmrWidthOFF.Minimum) Then
                nmrWidthOFF.Value = img.Width
            Else
                nmrWidthOFF.Value = If(img.Width < nmrWidthOFF.Minimum, nmrWidthOFF.Minimum, nmrWidthOFF.Maximum)
            End If
            ' Height is clamped the same way as width, for example a height below
            ' nmrHeightOFF.Minimum becomes that minimum.
            If (img.Height <= nmrHeightOFF.Maximum) And (img.Height >= nmrHeightOFF.Minimum) Then
                nmrHeightOFF.Value = img.Height
            Else
                nmrHeightOFF.Value = If(img.Height < nmrHeightOFF.Minimum, nmrHeightOFF.Minimum, nmrHeightOFF.Maximum)
            End If
            ' Only the dimensions were needed, so the bitmap is released as soon as they have been
            ' read.
            img.Dispose()
            img = Nothing
            mIm1OK = True
            ChkImages()
        End If
    End Sub


    Private Sub txtFileNameOFF_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileNameOFF.KeyDown
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        OpenFileDialog1.Filter = "AVI Files |*.avi;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder
        If txtFileNameON.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFileNameON.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileNameON.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Check folder

            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an avi in a folder other than the one where you have saved your VellaNex." & vbNewLine & vbNewLine & _
                                "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm2OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If
            ' The same settings key as the image picker, so the last folder used by any picker is
            ' the one remembered.
            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileNameON.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            mIm2OK = True
            btnOK.Enabled = True
        End If
    End Sub

    Private Sub txtFileNameON_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileNameON.KeyDown
        ' Clears the placeholder on the first key press, so typed text does not get appended to
        ' "filename...".
        If txtFileNameON.Text = "filename..." Then
            txtFileNameON.Text = ""
        End If
    End Sub

    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
        ' The filter also offers .avi files, which can serve as a sound source here.
        OpenFileDialog1.Filter = "Sound files |*.wav;*.mp3;*.avi;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder
        If txtFilenameSnd.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFilenameSnd.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFilenameSnd.Text
            End If
        End If
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select a sound file from a folder other than the one where you have saved your VellaNex." & vbNewLine & vbNewLine & _
                                "Copy the file into this folder and then select it.", MsgBoxStyle.Critical)
                        ' A sound file from the wrong folder is simply rejected; no flag or button
                        ' state changes.
                        Exit Sub
                    End If
                End If
            End If
            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFilenameSnd.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub txtFileNameSnd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilenameSnd.KeyDown
        If txtFilenameSnd.Text = "filename..." Then
            txtFilenameSnd.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Called after every image result, success or failure. Example: with an accepted image (mIm1OK
    ''' True) but no AVI yet (mIm2OK False), OK stays disabled.
    ''' </summary>
    Private Sub ChkImages()
        If mIm1OK And mIm2OK Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub
End Class
