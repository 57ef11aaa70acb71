''' <summary>
''' Creates both shared forms, shows the main one, then runs the message loop.
''' </summary>
Module modStartup

    Public Sub Main()

        g_ofrmMain = New frmMain
        g_ofrmHTML = New frmHTML

        g_ofrmMain.Show()


        Application.Run()
    End Sub

End Module
