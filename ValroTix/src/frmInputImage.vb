' A form for choosing two image files, one for an OFF state and one for an ON state. Each browse
' handler shows a file dialog, rejects a file outside gWorkingFolder, puts the file name into its
' text box and saves the chosen folder as a user setting. The OFF handler also loads the image and
' copies its size into the width and height controls. Each handler sets its own flag, and
' ChkImages enables btnOK only when both flags are True.
Partial Public Class frmInputImage : Inherits System.Windows.Forms.Form

    ' mIm1OK = OFF state image chosen
    ' mIm2OK = ON state image chosen
    ' If both these exist, then enable the OK button

    Private mIm1OK As Boolean
    Private mIm2OK As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer. DO NOT REMOVE IT.
        InitializeComponent()

    End Sub

    Private Sub Browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        ' Load image into off image holder
        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        ' The OFF dialog opens in gWorkingFolder, while the ON dialog opens in the saved ImagePath
        ' setting.
        OpenFileDialog1.InitialDirectory = gWorkingFolder

        ' "filename..." is the placeholder text; a file is preselected only when the typed name
        ' exists in gWorkingFolder.
        If txtFileNameOFF.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFileNameOFF.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileNameOFF.Text
            End If
        End If

        ' If the dialog is cancelled, nothing changes and the flag keeps its earlier value.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            ' Only accept a file in the current model's folder
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    ' A rejected file clears the flag, so an earlier valid choice stops counting
                    ' and OK is disabled.
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm1OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If

            txtFileNameOFF.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            ' This saved folder becomes the starting folder for the ON image dialog.
            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))

            ' Set selected values based on img
            Dim img As System.Drawing.Bitmap = LoadChosenImage(OpenFileDialog1.FileName)
            ' The file name is already shown in the text box here, but a load that returns Nothing
            ' still leaves the flag False.
            If img Is Nothing Then
                mIm1OK = False
                ChkImages()
                Exit Sub
            End If
            ' A width in range, such as 800, is copied as it is.
            If img.Width <= nmrWidthOFF.Maximum And img.Width >= nmrWidthOFF.Minimum Then
                nmrWidthOFF.Value = img.Width
            Else
                ' A width outside 5..1600 becomes the nearer limit; a 3-pixel-wide image gets 5.
                nmrWidthOFF.Value = If(img.Width < nmrWidthOFF.Minimum, nmrWidthOFF.Minimum, nmrWidthOFF.Maximum)
            End If
            If img.Height <= nmrHeightOFF.Maximum And img.Height >= nmrHeightOFF.Minimum Then
                nmrHeightOFF.Value = img.Height
            Else
                nmrHeightOFF.Value = If(img.Height < nmrHeightOFF.Minimum, nmrHeightOFF.Minimum, nmrHeightOFF.Maximum)
            End If

            ' Only the size was needed, so the bitmap is released at once.
            img.Dispose()
            img = Nothing

            ' Ready to go
            mIm1OK = True
            ChkImages()

        End If

    End Sub

    Private Sub txtFileNameOFF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileNameOFF.KeyDown
        ' On the first key press the placeholder is cleared, so typed text does not get added to
        ' it.
        If txtFileNameOFF.Text = "filename..." Then txtFileNameOFF.Text = ""
    End Sub

    Private Sub UltraButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UltraButton1.Click
        ' Load image into on image holder

        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|All Files (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = GetSetting("Calteren", "SSD", "ImagePath", "")

        If txtFileNameON.Text <> "filename..." Then
            If System.IO.File.Exists(gWorkingFolder & "\" & txtFileNameON.Text) Then
                OpenFileDialog1.FileName = gWorkingFolder & "\" & txtFileNameON.Text
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then

            ' Only accept a file in the current model's folder
            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName) <> gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        mIm2OK = False
                        ChkImages()
                        Exit Sub
                    End If
                End If
            End If

            ' The ON image is never loaded or measured; only its folder and file name are checked
            ' and stored.
            SaveSetting("Calteren", "SSD", "ImagePath", System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName))
            txtFileNameON.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)

            mIm2OK = True
            ChkImages()
        End If

    End Sub

    Private Sub txtFileNameON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileNameON.KeyDown
        If txtFileNameON.Text = "filename..." Then txtFileNameON.Text = ""
    End Sub

    ''' <summary>
    ''' Called after every browse outcome, so the OK button always matches the two flags.
    ''' </summary>
    Private Sub ChkImages()

        If mIm1OK = True And mIm2OK = True Then
            btnOK.Enabled = True
        Else
            btnOK.Enabled = False
        End If

    End Sub

End Class
