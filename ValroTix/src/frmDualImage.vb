''' <summary>
''' Lets the user pick an OFF image, an ON image and a sound file for the form, each of which must
''' sit in the working folder held in gWorkingFolder. Each picker seeds the open dialog with the
''' file named in its text box, checks the chosen folder, remembers that folder under one shared
''' setting and keeps only the bare file name. Picking the OFF image also loads it so its width and
''' height can fill the two size controls. The two image pickers set flags that ChkImages combines,
''' so OK becomes available only once both images have been accepted; the sound pick never touches
''' them.
''' </summary>
Public Class frmDualImage

    ''' <summary>
    ''' Set True only when the OFF image is in the working folder and LoadChosenImage returns
    ''' something; a wrong folder or a Nothing result sets it back to False.
    ''' </summary>
    Private mIm1OK As Boolean
    ''' <summary>
    ''' Set True for any ON image in the working folder, since that picker never opens the file.
    ''' </summary>
    Private mIm2OK As Boolean

    Private Sub Browse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim objImage As System.Drawing.Bitmap

        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder
        ' The placeholder text means nothing has been chosen, so the dialog is only preselected
        ' when a real name exists in the working folder.
        If txtFileNameOFF.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFileNameOFF.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileNameOFF.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' With an empty working folder the folder check is skipped and a file from any folder
            ' is accepted; otherwise the chosen file's folder must equal gWorkingFolder as a whole
            ' string.
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf _
                               & vbCrLf & "Copy the images into this folder and then select them.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        ' Clearing the flag disables OK even if an earlier pick had been accepted.
                        mIm1OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If

            ' The image and sound pickers all write this same key, so whichever ran last wins.
            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            ' Only the name is stored because the folder is always taken to be the working folder.
            txtFileNameOFF.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            ' The name is already in the text box before loading, so a file that fails to load
            ' still shows its name while OK stays disabled.
            objImage = LoadChosenImage(OpenFileDialog1.FileName)
            If objImage Is Nothing Then
                mIm1OK = False
                ChkImages()
                Exit Sub
            End If

            ' A width outside 5 to 1600 becomes the nearer limit, so 2000 gives 1600 and 3 gives 5.
            If objImage.Width <= nmrWidthOFF.Maximum And objImage.Width >= nmrWidthOFF.Minimum Then
                nmrWidthOFF.Value = objImage.Width
            Else
                nmrWidthOFF.Value = If(objImage.Width < nmrWidthOFF.Minimum, nmrWidthOFF.Minimum, nmrWidthOFF.Maximum)
            End If
            If objImage.Height <= nmrHeightOFF.Maximum And objImage.Height >= nmrHeightOFF.Minimum Then
                nmrHeightOFF.Value = objImage.Height
            Else
                nmrHeightOFF.Value = If(objImage.Height < nmrHeightOFF.Minimum, nmrHeightOFF.Minimum, nmrHeightOFF.Maximum)
            End If

            ' The bitmap is only needed for its size, so it is released at once rather than kept
            ' open.
            objImage.Dispose()
            objImage = Nothing

            mIm1OK = True
            ChkImages()
        End If
    End Sub

    ''' <summary>
    ''' Clears the placeholder on the first key so typed text replaces it instead of being appended.
    ''' </summary>
    Private Sub txtFileNameOFF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileNameOFF.KeyDown
        If txtFileNameOFF.Text = "filename..." Then
            txtFileNameOFF.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Works like the OFF picker but never loads the file or touches the size controls.
    ''' </summary>
    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = gWorkingFolder
        If txtFileNameON.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFileNameON.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileNameON.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder _
                            Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf _
                               & vbCrLf & "Copy the images into this folder and then select them.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        mIm2OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If

            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileNameON.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            mIm2OK = True
            ChkImages()

        End If
    End Sub

    Private Sub txtFileNameON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileNameON.KeyDown
        If txtFileNameON.Text = "filename..." Then
            txtFileNameON.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' The sound pick sets no flag, so it has no effect on whether OK is enabled.
    ''' </summary>
    Private Sub UltraButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton2.Click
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
                        MsgBox("You cannot select an sound file from a folder other than the one where you have saved your VellaNex." & vbCrLf _
                               & vbCrLf & "Copy the file into this folder and then select it.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly)
                        ' Unlike the image pickers nothing is reset here, so any earlier sound
                        ' name stays in the box.
                        Exit Sub
                    End If
                End If
            End If

            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFilenameSnd.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

        End If
    End Sub


    Private Sub txtFileNameSnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFilenameSnd.KeyDown
        If txtFilenameSnd.Text = "filename..." Then
            txtFilenameSnd.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Must run after every change to either flag, since the button state is not updated anywhere
    ''' else on this form.
    ''' </summary>
    Private Sub ChkImages()
        If mIm1OK And mIm2OK Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If
    End Sub
End Class
