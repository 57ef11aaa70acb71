Option Strict Off
Option Explicit On 
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinToolbars
Partial Public Class frmHTML

    Private startURL As String = ""
    Private isAutoLoad As Boolean = False
    Private FormTitle As String = "Soft Systems Studio Help Provider"

    Private ProgressBarWidth As Integer = 0
    Private Const MAX_PBW_VALUE As Integer = 100

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Sub New(ByVal URL As String)
        MyBase.New()

        InitializeComponent()
        isAutoLoad = True
        ' The URL is only stored here; the browser navigates to it when the form loads.
        startURL = URL
    End Sub

#Region "Methods"
    ' sets the form's icon, position, caption and size
    Private Sub InitializeForm()
        ' set the form's icon based on the app icon
        Me.Icon = g_ofrmMain.Icon

        ' position the form
        Me.StartPosition = FormStartPosition.CenterScreen

        ' set the caption
        Me.Text = Me.FormTitle

        With Me
            .Width = 800
            .Height = 600
        End With
    End Sub
#End Region

    Private Sub frmHTML_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This replaces the designer caption and size, and reads g_ofrmMain, which must be set
        ' before this form loads.
        InitializeForm()
        If isAutoLoad Then LoadWebPage(startURL)
    End Sub

    Private Sub frmHTML_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Loading is stopped before the window hides, so no page keeps loading while the form is
        ' not visible.
        StopLoadWebPage()
        ' Cancelling the close keeps the form and its browser alive, so the same instance can be
        ' shown again later; only hiding it follows.
        e.Cancel = True
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Cases match the tool Key strings set in the designer; any other key is ignored.
    ''' </summary>
    Private Sub UltraToolbarsManager1_ToolClick(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinToolbars.ToolClickEventArgs) Handles UltraToolbarsManager1.ToolClick
        ' This handles the ToolClick events for all the ButtonTool-s, 
        ' StateButtonTool-s, MenuTool-s, etc... on the forms.  
        '
        ' The tool's key property is used to determine which tool caused 
        ' the event by using a select case statement.

        Select Case e.Tool.Key
            ' Toolbar items first
            Case "tlbBack"
                ' Go back one page
                Me.GoBack()

            Case "tlbForwards"
                ' Go forward one page
                Me.GoForward()

            Case "tlbStop"
                ' Stop loading page
                Me.StopLoadWebPage()

            Case "tlbRefresh"
                ' Refresh current page
                Me.RefreshWebPage()

            Case "mnuPrint"
                ' Print the page
                MsgBox("Right click on the document and choose 'Print'.", MsgBoxStyle.OKOnly + MsgBoxStyle.Information)

            Case "mnExit"
                ' Stop loading and hide the window
                Me.StopLoadWebPage()
                Me.Hide()

                ' VIEW menu
            Case "mnGoBack"
                Me.GoBack()
            Case "mnGoForward"
                Me.GoForward()
            Case "mnStop"
                Me.StopLoadWebPage()
            Case "mnRefresh"
                Me.RefreshWebPage()

        End Select
    End Sub

    ''' <summary>
    ''' URL must not be Nothing, since Length is read before any check; an empty string is ignored.
    ''' </summary>
    Public Sub LoadWebPage(ByVal URL As String)
        ' Loads a web page into the web browser assuming it's not blank
        If URL.Length > 0 Then
            Me.browser.Navigate(URL)
        End If
    End Sub

    Private Sub RefreshWebPage()
        ' This refresh command gets the URL from the browser and then 
        ' reloads the page.
        With Me.browser
            ' With no document loaded there is no URL to reload, and refresh does nothing.
            If Not (.Document Is Nothing) Then
                .Navigate(.LocationURL)
            End If
        End With  'BROWSER
    End Sub

    Private Sub StopLoadWebPage()
        ' This stops the loading of the web page
        With Me.browser
            ' Before the first navigation there is no location, so there is nothing to stop.
            If .LocationURL.Length > 0 Then .Stop()
        End With  'BROWSER
    End Sub

    Private Sub GoBack()
        ' This provides the same functionality as the 'Back'
        ' button in the browser
        Try
            ' Any failure of the browser call, such as having no earlier page, is ignored, so the
            ' command simply has no effect.
            Me.browser.GoBack()
        Catch exp_err As Exception

        End Try

    End Sub

    Private Sub GoForward()
        ' This provides the same functionality as the 'Forward'
        ' button in the browser
        Try
            Me.browser.GoForward()
        Catch exp_err As Exception

        End Try
    End Sub

    Private Sub GoHome()
        ' This provides the same functionality as the 'Home'
        ' button in the browser
        Me.browser.GoHome()
    End Sub

    Private Sub browser_ProgressChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_ProgressChangeEvent) Handles browser.ProgressChange
        ' This controls the display of how much of a document
        ' has been transmitted to the browser
        Me.ProgressBarWidth = (e.progress) / 100

        'Guarantee we won't go past the max value
        If Me.ProgressBarWidth > MAX_PBW_VALUE Then
            Me.ProgressBarWidth = MAX_PBW_VALUE
        End If

    End Sub

    Private Sub browser_TitleChange(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_TitleChangeEvent) Handles browser.TitleChange
        ' This event handler gets the page's title after the 
        ' page has been retrieved from the web server.  The
        ' title is then displayed in the form's caption
        Me.Text = e.text

    End Sub

End Class
