Public Module [Global]
    Public g_ofrmMain As frmMain 'Instance of the main form.
    Public g_ofrmHTML As frmHTML 'Instance of the HTML form.

    Public Const g_AppTitle As String = "Soft Systems Studio"

    ''' <summary>
    ''' Project folder and full path of the current project file.
    ''' </summary>
    Public gWorkingFolder, gSSDFileName As String
    ''' <summary>
    ''' Set when the user asks not to see the wizard.
    ''' </summary>
    Public gNoWizard As Boolean

    ''' <summary>
    ''' The image in the file that an editor's Browse picked, or Nothing, once the user is told,
    ''' when the file is not an image.
    ''' </summary>
    Public Function LoadChosenImage(ByVal FileName As String) As System.Drawing.Bitmap
        Try
            Return New System.Drawing.Bitmap(FileName)
        Catch ex As Exception
            MsgBox("Cannot load image - the chosen file is either not an image or is not available.", MsgBoxStyle.Critical)
            Return Nothing
        End Try
    End Function

End Module
