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

End Module
