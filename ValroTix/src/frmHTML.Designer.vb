Partial Public Class frmHTML
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents mmMenu As System.Windows.Forms.MainMenu


    Friend WithEvents ofDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents browser As AxSHDocVw.AxWebBrowser

    Friend WithEvents ImgList1 As System.Windows.Forms.ImageList
    Friend WithEvents mnFile As System.Windows.Forms.MenuItem
    Friend WithEvents ImgList2 As System.Windows.Forms.ImageList
    Friend WithEvents mnRefresh As System.Windows.Forms.MenuItem
    Friend WithEvents mnStop As System.Windows.Forms.MenuItem
    Friend WithEvents mnGoForward As System.Windows.Forms.MenuItem
    Friend WithEvents mnGoBack As System.Windows.Forms.MenuItem
    Friend WithEvents mnGoTo As System.Windows.Forms.MenuItem
    Friend WithEvents mnView As System.Windows.Forms.MenuItem

    Friend WithEvents mnExit As System.Windows.Forms.MenuItem
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmHTML))
        Dim ToolBar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolBar1")
        Dim tlbBack As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbBack")
        Dim tlbForwards As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbForwards")
        Dim tlbStop As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbStop")
        Dim tlbRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbRefresh")
        Dim ImportedMainMenuBar As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ImportedMainMenuBar")
        Dim mnFile As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnFile")
        Dim mnView As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnView")
        Dim tlbBack1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbBack")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim tlbForwards1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbForwards")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim tlbStop1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbStop")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim tlbRefresh1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbRefresh")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance()
        Dim mnFile1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnFile")
        Dim mnuPrint As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuPrint")
        Dim mnExit As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnExit")
        Dim mnuPrint1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuPrint")
        Dim mnExit1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnExit")
        Dim mnView1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnView")
        Dim mnGoTo As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnGoTo")
        Dim mnStop As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnStop")
        Dim mnRefresh As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnRefresh")
        Dim mnGoTo1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("mnGoTo")
        Dim mnGoBack As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnGoBack")
        Dim mnGoForward As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnGoForward")
        Dim mnGoBack1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnGoBack")
        Dim mnGoForward1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnGoForward")
        Dim mnStop1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnStop")
        Dim mnRefresh1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnRefresh")
        Me.ImgList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.mnFile = New System.Windows.Forms.MenuItem()
        Me.mnuPrint = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.mnExit = New System.Windows.Forms.MenuItem()
        Me.mnView = New System.Windows.Forms.MenuItem()
        Me.mnGoTo = New System.Windows.Forms.MenuItem()
        Me.mnGoBack = New System.Windows.Forms.MenuItem()
        Me.mnGoForward = New System.Windows.Forms.MenuItem()
        Me.mnStop = New System.Windows.Forms.MenuItem()
        Me.mnRefresh = New System.Windows.Forms.MenuItem()
        Me.mmMenu = New System.Windows.Forms.MainMenu()
        Me.ImgList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.ofDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.browser = New AxSHDocVw.AxWebBrowser()
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me._frmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Panel1.SuspendLayout()
        CType(Me.browser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgList1
        '
        Me.ImgList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImgList1.ImageStream = CType(resources.GetObject("ImgList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'mnFile
        '
        Me.mnFile.Index = 0
        Me.mnFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuPrint, Me.MenuItem2, Me.mnExit})
        Me.mnFile.Text = "&File"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 0
        Me.mnuPrint.Text = "&Print"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnExit
        '
        Me.mnExit.Index = 2
        Me.mnExit.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftX
        Me.mnExit.Text = "E&xit"
        '
        'mnView
        '
        Me.mnView.Index = 1
        Me.mnView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnGoTo, Me.mnStop, Me.mnRefresh})
        Me.mnView.Text = "&View"
        '
        'mnGoTo
        '
        Me.mnGoTo.Index = 0
        Me.mnGoTo.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnGoBack, Me.mnGoForward})
        Me.mnGoTo.Text = "G&o To"
        '
        'mnGoBack
        '
        Me.mnGoBack.Index = 0
        Me.mnGoBack.Shortcut = System.Windows.Forms.Shortcut.F2
        Me.mnGoBack.Text = "&Back"
        '
        'mnGoForward
        '
        Me.mnGoForward.Index = 1
        Me.mnGoForward.Shortcut = System.Windows.Forms.Shortcut.F3
        Me.mnGoForward.Text = "&Forward"
        '
        'mnStop
        '
        Me.mnStop.Index = 1
        Me.mnStop.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.mnStop.Text = "&Stop"
        '
        'mnRefresh
        '
        Me.mnRefresh.Index = 2
        Me.mnRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.mnRefresh.Text = "&Refresh"
        '
        'mmMenu
        '
        Me.mmMenu.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnFile, Me.mnView})
        '
        'ImgList2
        '
        Me.ImgList2.ImageSize = New System.Drawing.Size(24, 24)
        Me.ImgList2.ImageStream = CType(resources.GetObject("ImgList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList2.TransparentColor = System.Drawing.Color.Transparent
        '
        'ofDialog
        '
        Me.ofDialog.Filter = "HTML Document (.htm)|*.htm|All files|*.*"
        Me.ofDialog.Title = "Open file"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.browser)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(520, 220)
        Me.Panel1.TabIndex = 6
        '
        'browser
        '
        Me.browser.ContainingControl = Me
        Me.browser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browser.Enabled = True
        Me.browser.Location = New System.Drawing.Point(0, 0)
        Me.browser.OcxState = CType(resources.GetObject("browser.OcxState"), System.Windows.Forms.AxHost.State)
        Me.browser.Size = New System.Drawing.Size(520, 220)
        Me.browser.TabIndex = 5
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ImageListLarge = Me.ImgList2
        Me.UltraToolbarsManager1.ImageListSmall = Me.ImgList1
        Me.UltraToolbarsManager1.ImageSizeLarge = New System.Drawing.Size(24, 24)
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.OfficeXP
        ToolBar1.DockedColumn = 0
        ToolBar1.DockedRow = 1
        ToolBar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        ToolBar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        ToolBar1.Settings.ToolDisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.TextOnlyAlways
        ToolBar1.Text = "ToolBar1"
        tlbBack.InstanceProps.Caption = "Back"
        tlbBack.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        tlbForwards.InstanceProps.Caption = "Forwards"
        tlbForwards.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        tlbStop.InstanceProps.IsFirstInGroup = True
        tlbStop.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        tlbRefresh.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        ToolBar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {tlbBack, tlbForwards, tlbStop, tlbRefresh})
        ImportedMainMenuBar.DockedColumn = 0
        ImportedMainMenuBar.DockedRow = 0
        ImportedMainMenuBar.IsMainMenuBar = True
        ImportedMainMenuBar.Text = "ImportedMainMenuBar"
        ImportedMainMenuBar.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mnFile, mnView})
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {ToolBar1, ImportedMainMenuBar})
        Me.UltraToolbarsManager1.ToolbarSettings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]

        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        tlbBack1.SharedProps.AppearancesSmall.Appearance = Appearance1
        tlbBack1.SharedProps.Category = "Toolbar"
        tlbBack1.SharedProps.ToolTipText = "Back"
        Appearance2.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        tlbForwards1.SharedProps.AppearancesSmall.Appearance = Appearance2
        tlbForwards1.SharedProps.Category = "Toolbar"
        tlbForwards1.SharedProps.ToolTipText = "Forwards"
        Appearance3.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        tlbStop1.SharedProps.AppearancesSmall.Appearance = Appearance3
        tlbStop1.SharedProps.Category = "Toolbar"
        tlbStop1.SharedProps.ToolTipText = "Stop"
        Appearance4.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        tlbRefresh1.SharedProps.AppearancesSmall.Appearance = Appearance4
        tlbRefresh1.SharedProps.Category = "Toolbar"
        tlbRefresh1.SharedProps.ToolTipText = "Refresh"
        mnFile1.SharedProps.Caption = "&File"
        mnFile1.SharedProps.Category = "MainMenu"
        mnExit.InstanceProps.IsFirstInGroup = True
        mnFile1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mnuPrint, mnExit})
        mnuPrint1.SharedProps.Caption = "&Print"
        mnuPrint1.SharedProps.Category = "MainMenu"
        mnuPrint1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlP
        mnExit1.SharedProps.Caption = "E&xit"
        mnExit1.SharedProps.Category = "MainMenu"
        mnExit1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlShiftX
        mnView1.SharedProps.Caption = "&View"
        mnView1.SharedProps.Category = "MainMenu"
        mnView1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mnGoTo, mnStop, mnRefresh})
        mnGoTo1.SharedProps.Caption = "G&o To"
        mnGoTo1.SharedProps.Category = "MainMenu"
        mnGoTo1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {mnGoBack, mnGoForward})
        mnGoBack1.SharedProps.Caption = "&Back"
        mnGoBack1.SharedProps.Category = "MainMenu"
        mnGoBack1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F2
        mnGoForward1.SharedProps.Caption = "&Forward"
        mnGoForward1.SharedProps.Category = "MainMenu"
        mnGoForward1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F3
        mnStop1.SharedProps.Caption = "&Stop"
        mnStop1.SharedProps.Category = "MainMenu"
        mnStop1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F4
        mnRefresh1.SharedProps.Caption = "&Refresh"
        mnRefresh1.SharedProps.Category = "MainMenu"
        mnRefresh1.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {tlbBack1, tlbForwards1, tlbStop1, tlbRefresh1, mnFile1, mnuPrint1, mnExit1, mnView1, mnGoTo1, mnGoBack1, mnGoForward1, mnStop1, mnRefresh1})
        '
        '_frmMain_Toolbars_Dock_Area_Left
        '
        Me._frmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMain_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 52)
        Me._frmMain_Toolbars_Dock_Area_Left.Name = "_frmMain_Toolbars_Dock_Area_Left"
        Me._frmMain_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 220)
        Me._frmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Right
        '
        Me._frmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMain_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(520, 52)
        Me._frmMain_Toolbars_Dock_Area_Right.Name = "_frmMain_Toolbars_Dock_Area_Right"
        Me._frmMain_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 220)
        Me._frmMain_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Top
        '
        Me._frmMain_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMain_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMain_Toolbars_Dock_Area_Top.Name = "_frmMain_Toolbars_Dock_Area_Top"
        Me._frmMain_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(520, 52)
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Bottom
        '
        Me._frmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMain_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 272)
        Me._frmMain_Toolbars_Dock_Area_Bottom.Name = "_frmMain_Toolbars_Dock_Area_Bottom"
        Me._frmMain_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(520, 0)
        Me._frmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmHTML
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 272)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Bottom)
        Me.Name = "frmHTML"
        Me.Text = "Soft Systems Help Provider"
        Me.Panel1.ResumeLayout(False)
        CType(Me.browser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
