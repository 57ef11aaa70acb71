' Lets the user pick an image file and fills the file name box and the width and height spinners
' from the image's pixel size. When a working folder is set, only images in that folder are
' accepted. OK is enabled only after an image loads.
Imports System.IO

Public Class frmImage

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Browse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        OpenFileDialog1.InitialDirectory = gWorkingFolder
        OpenFileDialog1.Filter = "Image Files |*.jpg;*.jpeg;*.gif;*.tif;*.tiff;*.bmp;|" & _
                                 "All Files (*.*)|*.*"

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then

            If gWorkingFolder <> "" Then
                If OpenFileDialog1.FileName <> "" Then
                    If Not Path.GetDirectoryName(OpenFileDialog1.FileName) = gWorkingFolder Then
                        MsgBox("You cannot select an image in a folder other than the one where you have saved your VellaNex." & vbCrLf & vbCrLf & _
                        "Copy the images into this folder and then select them.", MsgBoxStyle.Critical)
                        Exit Sub
                    End If
                End If
            End If

            ' Remembers the chosen folder through SaveSetting, even when no working folder is set.
            SaveSetting("Calteren", "SSD", "ImagePath", Path.GetDirectoryName(OpenFileDialog1.FileName))

            txtFileName.Text = System.IO.Path.GetFileName(OpenFileDialog1.FileName)
            Dim Image As Bitmap = LoadChosenImage(OpenFileDialog1.FileName)
            ' If no bitmap comes back, OK is disabled and the spinners keep their earlier values.
            If Image Is Nothing Then
                btnOK.Enabled = False
                Exit Sub
            End If

            ' Maximum is raised before Value is set, because a Value above Maximum throws; for
            ' example, a 3000-pixel-tall image lifts a 2000 maximum to 3000.
            If Image.Height > nmrHeight.Maximum Then nmrHeight.Maximum = Image.Height
            If Image.Width > nmrWidth.Maximum Then nmrWidth.Maximum = Image.Width
            nmrWidth.Value = Image.Width
            nmrHeight.Value = Image.Height
            ' Only the dimensions are needed, so the bitmap is released at once.
            Image.Dispose()
            Image = Nothing

            btnOK.Enabled = True
        End If

    End Sub
    Private Sub txtFileName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFileName.KeyDown
        ' Clears the placeholder on the first keystroke so that typing replaces it instead of
        ' adding to it.
        If txtFileName.Text = "filename..." Then txtFileName.Text = ""
    End Sub

End Class
