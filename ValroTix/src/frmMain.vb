Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UltraExplorerBarGroup1 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup2 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup3 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim UltraExplorerBarGroup4 As Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ToolBar1")
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbNew")
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbOpen")
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbSave")
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbHelp")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("ImportedMainMenuBar")
        Dim PopupMenuTool1 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem1")
        Dim PopupMenuTool2 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem2")
        Dim PopupMenuTool3 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem4")
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbNew")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbOpen")
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbSave")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("tlbHelp")
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool4 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem1")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuNew")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuOpen")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSave")
        Dim ButtonTool12 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSaveAs")
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile1")
        Dim ButtonTool14 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile2")
        Dim ButtonTool15 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile3")
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile4")
        Dim ButtonTool17 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuExit")
        Dim ButtonTool18 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuNew")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool19 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuOpen")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool20 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSave")
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuSaveAs")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile1")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile2")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile3")
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRecFile4")
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuExit")
        Dim PopupMenuTool5 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem2")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuUndo")
        Dim ButtonTool28 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRedo")
        Dim ButtonTool29 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuDelete")
        Dim ButtonTool30 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuProperties")
        Dim ButtonTool31 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuUndo")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool32 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuRedo")
        Dim ButtonTool33 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuDelete")
        Dim ButtonTool34 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuProperties")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim PopupMenuTool6 As Infragistics.Win.UltraWinToolbars.PopupMenuTool = New Infragistics.Win.UltraWinToolbars.PopupMenuTool("MenuItem4")
        Dim ButtonTool35 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuAbout")
        Dim ButtonTool36 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuHelpCont")
        Dim StateButtonTool1 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("mnuWizard", "")
        Dim ButtonTool37 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuAbout")
        Dim ButtonTool38 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("mnuHelpCont")
        Dim Appearance10 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim StateButtonTool2 As Infragistics.Win.UltraWinToolbars.StateButtonTool = New Infragistics.Win.UltraWinToolbars.StateButtonTool("mnuWizard", "")
        Dim DockAreaPane1 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedRight, New System.Guid("11c782cd-99e6-414c-8426-a4558f084fc2"))
        Dim DockableControlPane1 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("d12e01ba-887d-4110-b656-443eca96e093"), New System.Guid("83849fe6-96e3-4f84-96bc-0f276d626b36"), -1, New System.Guid("11c782cd-99e6-414c-8426-a4558f084fc2"), 1)
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane2 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedLeft, New System.Guid("d203b938-4061-4a74-9c4f-5852e9900c27"))
        Dim DockableControlPane2 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("4ad06cfe-00df-4930-8455-8754483dd91d"), New System.Guid("61d8391a-119c-420f-9670-7a3a2c0b5431"), -1, New System.Guid("d203b938-4061-4a74-9c4f-5852e9900c27"), -1)
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockableControlPane3 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("4b991fb8-2931-42f9-9ca8-9b991598c3eb"), New System.Guid("0d36a6d5-1fa9-4df8-9125-3cf8bce30902"), -1, New System.Guid("d203b938-4061-4a74-9c4f-5852e9900c27"), 0)
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim DockAreaPane3 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("0d36a6d5-1fa9-4df8-9125-3cf8bce30902"))
        Dim DockAreaPane4 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("83849fe6-96e3-4f84-96bc-0f276d626b36"))
        Dim DockAreaPane5 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("159b46e7-3759-48dd-885f-2430facc16f4"))
        Dim DockAreaPane6 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.Floating, New System.Guid("61d8391a-119c-420f-9670-7a3a2c0b5431"))
        Dim DockAreaPane7 As Infragistics.Win.UltraWinDock.DockAreaPane = New Infragistics.Win.UltraWinDock.DockAreaPane(Infragistics.Win.UltraWinDock.DockedLocation.DockedBottom, New System.Guid("1dfcabae-be2c-48e2-b959-aa77212f884e"))
        Dim DockableControlPane4 As Infragistics.Win.UltraWinDock.DockableControlPane = New Infragistics.Win.UltraWinDock.DockableControlPane(New System.Guid("dcaf95d1-f9e7-4fd1-8abf-ca0422cab386"), New System.Guid("159b46e7-3759-48dd-885f-2430facc16f4"), -1, New System.Guid("1dfcabae-be2c-48e2-b959-aa77212f884e"), 0)
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance15 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Me.pnlPreview = New System.Windows.Forms.Panel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.pctM3S3 = New System.Windows.Forms.PictureBox
        Me.pctM3S2 = New System.Windows.Forms.PictureBox
        Me.pctM3S1 = New System.Windows.Forms.PictureBox
        Me.pctM3S0 = New System.Windows.Forms.PictureBox
        Me.pctM2S3 = New System.Windows.Forms.PictureBox
        Me.pctM2S2 = New System.Windows.Forms.PictureBox
        Me.pctM2S1 = New System.Windows.Forms.PictureBox
        Me.pctM2S0 = New System.Windows.Forms.PictureBox
        Me.pctM1S3 = New System.Windows.Forms.PictureBox
        Me.pctM1S2 = New System.Windows.Forms.PictureBox
        Me.pctM1S1 = New System.Windows.Forms.PictureBox
        Me.pctM1S0 = New System.Windows.Forms.PictureBox
        Me.pctM0S3 = New System.Windows.Forms.PictureBox
        Me.pctM0S2 = New System.Windows.Forms.PictureBox
        Me.pctM0S1 = New System.Windows.Forms.PictureBox
        Me.pctM0S0 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.pctO7S1 = New System.Windows.Forms.PictureBox
        Me.pctO7S0 = New System.Windows.Forms.PictureBox
        Me.pctI7S1 = New System.Windows.Forms.PictureBox
        Me.pctI7S0 = New System.Windows.Forms.PictureBox
        Me.pctO6S1 = New System.Windows.Forms.PictureBox
        Me.pctO6S0 = New System.Windows.Forms.PictureBox
        Me.pctI6S1 = New System.Windows.Forms.PictureBox
        Me.pctI6S0 = New System.Windows.Forms.PictureBox
        Me.pctO5S1 = New System.Windows.Forms.PictureBox
        Me.pctO5S0 = New System.Windows.Forms.PictureBox
        Me.pctI5S1 = New System.Windows.Forms.PictureBox
        Me.pctI5S0 = New System.Windows.Forms.PictureBox
        Me.pctO4S1 = New System.Windows.Forms.PictureBox
        Me.pctO4S0 = New System.Windows.Forms.PictureBox
        Me.pctI4S1 = New System.Windows.Forms.PictureBox
        Me.pctI4S0 = New System.Windows.Forms.PictureBox
        Me.pctO3S1 = New System.Windows.Forms.PictureBox
        Me.pctO3S0 = New System.Windows.Forms.PictureBox
        Me.pctI3S1 = New System.Windows.Forms.PictureBox
        Me.pctI3S0 = New System.Windows.Forms.PictureBox
        Me.pctO2S1 = New System.Windows.Forms.PictureBox
        Me.pctO2S0 = New System.Windows.Forms.PictureBox
        Me.pctI2S1 = New System.Windows.Forms.PictureBox
        Me.pctI2S0 = New System.Windows.Forms.PictureBox
        Me.pctO1S1 = New System.Windows.Forms.PictureBox
        Me.pctO1S0 = New System.Windows.Forms.PictureBox
        Me.pctI1S1 = New System.Windows.Forms.PictureBox
        Me.pctI1S0 = New System.Windows.Forms.PictureBox
        Me.pctO0S1 = New System.Windows.Forms.PictureBox
        Me.pctO0S0 = New System.Windows.Forms.PictureBox
        Me.pctI0S1 = New System.Windows.Forms.PictureBox
        Me.pctI0S0 = New System.Windows.Forms.PictureBox
        Me.pnlDigi = New System.Windows.Forms.Panel
        Me.grpInputs = New System.Windows.Forms.GroupBox
        Me.lblI7 = New System.Windows.Forms.Label
        Me.lblI6 = New System.Windows.Forms.Label
        Me.lblI5 = New System.Windows.Forms.Label
        Me.lblI4 = New System.Windows.Forms.Label
        Me.lblI3 = New System.Windows.Forms.Label
        Me.lblI2 = New System.Windows.Forms.Label
        Me.lblI1 = New System.Windows.Forms.Label
        Me.lblIn7 = New System.Windows.Forms.Label
        Me.lblIn6 = New System.Windows.Forms.Label
        Me.lblIn5 = New System.Windows.Forms.Label
        Me.lblIn4 = New System.Windows.Forms.Label
        Me.lblIn3 = New System.Windows.Forms.Label
        Me.lblIn2 = New System.Windows.Forms.Label
        Me.lblIn1 = New System.Windows.Forms.Label
        Me.lblIn0 = New System.Windows.Forms.Label
        Me.lblI0 = New System.Windows.Forms.Label
        Me.grpMotors = New System.Windows.Forms.GroupBox
        Me.lblMotD = New System.Windows.Forms.Label
        Me.lblMotC = New System.Windows.Forms.Label
        Me.lblMotB = New System.Windows.Forms.Label
        Me.lblMotA = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.grpOutputs = New System.Windows.Forms.GroupBox
        Me.lblO7 = New System.Windows.Forms.Label
        Me.lblO6 = New System.Windows.Forms.Label
        Me.lblO5 = New System.Windows.Forms.Label
        Me.lblO4 = New System.Windows.Forms.Label
        Me.lblO3 = New System.Windows.Forms.Label
        Me.lblO2 = New System.Windows.Forms.Label
        Me.lblO1 = New System.Windows.Forms.Label
        Me.lblOut7 = New System.Windows.Forms.Label
        Me.lblOut6 = New System.Windows.Forms.Label
        Me.lblOut5 = New System.Windows.Forms.Label
        Me.lblOut4 = New System.Windows.Forms.Label
        Me.lblOut3 = New System.Windows.Forms.Label
        Me.lblOut2 = New System.Windows.Forms.Label
        Me.lblOut1 = New System.Windows.Forms.Label
        Me.lblOut0 = New System.Windows.Forms.Label
        Me.lblO0 = New System.Windows.Forms.Label
        Me.Toolbox = New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBar
        Me.imgListLarge = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlInfo = New System.Windows.Forms.Panel
        Me.lblInfoBox = New System.Windows.Forms.Label
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me.imglistToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.frmMain_Fill_Panel = New System.Windows.Forms.Panel
        Me.AxAnimation1 = New AxMSComCtl2.AxAnimation
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.statBar = New Infragistics.Win.UltraWinStatusBar.UltraStatusBar
        Me._frmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.imgListSmall = New System.Windows.Forms.ImageList(Me.components)
        Me.UltraDockManager1 = New Infragistics.Win.UltraWinDock.UltraDockManager(Me.components)
        Me._frmMainUnpinnedTabAreaLeft = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaRight = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaTop = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainUnpinnedTabAreaBottom = New Infragistics.Win.UltraWinDock.UnpinnedTabArea
        Me._frmMainAutoHideControl = New Infragistics.Win.UltraWinDock.AutoHideControl
        Me.DockableWindow1 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuSave = New System.Windows.Forms.MenuItem
        Me.mnuSaveAs = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuRecFile1 = New System.Windows.Forms.MenuItem
        Me.mnuRecFile2 = New System.Windows.Forms.MenuItem
        Me.mnuRecFile3 = New System.Windows.Forms.MenuItem
        Me.mnuRecFile4 = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuUndo = New System.Windows.Forms.MenuItem
        Me.mnuRedo = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mnuDelete = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuProperties = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.mnuHelpCont = New System.Windows.Forms.MenuItem
        Me.MenuItem3 = New System.Windows.Forms.MenuItem
        Me.mnuWizard = New System.Windows.Forms.MenuItem
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.tmrDblClick = New System.Windows.Forms.Timer(Me.components)
        Me.WindowDockingArea1 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.DockableWindow3 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow4 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.DockableWindow2 = New Infragistics.Win.UltraWinDock.DockableWindow
        Me.WindowDockingArea2 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.WindowDockingArea4 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea3 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea5 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.WindowDockingArea7 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.tmrMotor = New System.Windows.Forms.Timer(Me.components)
        Me.WindowDockingArea8 = New Infragistics.Win.UltraWinDock.WindowDockingArea
        Me.Timer2 = New System.Timers.Timer
        Me.pnlPreview.SuspendLayout()
        Me.pnlDigi.SuspendLayout()
        Me.grpInputs.SuspendLayout()
        Me.grpMotors.SuspendLayout()
        Me.grpOutputs.SuspendLayout()
        CType(Me.Toolbox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfo.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmMain_Fill_Panel.SuspendLayout()
        CType(Me.AxAnimation1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._frmMainAutoHideControl.SuspendLayout()
        Me.DockableWindow1.SuspendLayout()
        Me.DockableWindow3.SuspendLayout()
        Me.DockableWindow4.SuspendLayout()
        Me.DockableWindow2.SuspendLayout()
        Me.WindowDockingArea2.SuspendLayout()
        Me.WindowDockingArea8.SuspendLayout()
        CType(Me.Timer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlPreview
        '
        Me.pnlPreview.AutoScroll = True
        Me.pnlPreview.BackColor = System.Drawing.Color.Lavender
        Me.pnlPreview.Controls.Add(Me.Label15)
        Me.pnlPreview.Controls.Add(Me.Label14)
        Me.pnlPreview.Controls.Add(Me.Label13)
        Me.pnlPreview.Controls.Add(Me.Label12)
        Me.pnlPreview.Controls.Add(Me.Label11)
        Me.pnlPreview.Controls.Add(Me.pctM3S3)
        Me.pnlPreview.Controls.Add(Me.pctM3S2)
        Me.pnlPreview.Controls.Add(Me.pctM3S1)
        Me.pnlPreview.Controls.Add(Me.pctM3S0)
        Me.pnlPreview.Controls.Add(Me.pctM2S3)
        Me.pnlPreview.Controls.Add(Me.pctM2S2)
        Me.pnlPreview.Controls.Add(Me.pctM2S1)
        Me.pnlPreview.Controls.Add(Me.pctM2S0)
        Me.pnlPreview.Controls.Add(Me.pctM1S3)
        Me.pnlPreview.Controls.Add(Me.pctM1S2)
        Me.pnlPreview.Controls.Add(Me.pctM1S1)
        Me.pnlPreview.Controls.Add(Me.pctM1S0)
        Me.pnlPreview.Controls.Add(Me.pctM0S3)
        Me.pnlPreview.Controls.Add(Me.pctM0S2)
        Me.pnlPreview.Controls.Add(Me.pctM0S1)
        Me.pnlPreview.Controls.Add(Me.pctM0S0)
        Me.pnlPreview.Controls.Add(Me.Label10)
        Me.pnlPreview.Controls.Add(Me.Label9)
        Me.pnlPreview.Controls.Add(Me.Label8)
        Me.pnlPreview.Controls.Add(Me.Label7)
        Me.pnlPreview.Controls.Add(Me.Label6)
        Me.pnlPreview.Controls.Add(Me.Label5)
        Me.pnlPreview.Controls.Add(Me.Label4)
        Me.pnlPreview.Controls.Add(Me.Label3)
        Me.pnlPreview.Controls.Add(Me.Label2)
        Me.pnlPreview.Controls.Add(Me.Label1)
        Me.pnlPreview.Controls.Add(Me.pctO7S1)
        Me.pnlPreview.Controls.Add(Me.pctO7S0)
        Me.pnlPreview.Controls.Add(Me.pctI7S1)
        Me.pnlPreview.Controls.Add(Me.pctI7S0)
        Me.pnlPreview.Controls.Add(Me.pctO6S1)
        Me.pnlPreview.Controls.Add(Me.pctO6S0)
        Me.pnlPreview.Controls.Add(Me.pctI6S1)
        Me.pnlPreview.Controls.Add(Me.pctI6S0)
        Me.pnlPreview.Controls.Add(Me.pctO5S1)
        Me.pnlPreview.Controls.Add(Me.pctO5S0)
        Me.pnlPreview.Controls.Add(Me.pctI5S1)
        Me.pnlPreview.Controls.Add(Me.pctI5S0)
        Me.pnlPreview.Controls.Add(Me.pctO4S1)
        Me.pnlPreview.Controls.Add(Me.pctO4S0)
        Me.pnlPreview.Controls.Add(Me.pctI4S1)
        Me.pnlPreview.Controls.Add(Me.pctI4S0)
        Me.pnlPreview.Controls.Add(Me.pctO3S1)
        Me.pnlPreview.Controls.Add(Me.pctO3S0)
        Me.pnlPreview.Controls.Add(Me.pctI3S1)
        Me.pnlPreview.Controls.Add(Me.pctI3S0)
        Me.pnlPreview.Controls.Add(Me.pctO2S1)
        Me.pnlPreview.Controls.Add(Me.pctO2S0)
        Me.pnlPreview.Controls.Add(Me.pctI2S1)
        Me.pnlPreview.Controls.Add(Me.pctI2S0)
        Me.pnlPreview.Controls.Add(Me.pctO1S1)
        Me.pnlPreview.Controls.Add(Me.pctO1S0)
        Me.pnlPreview.Controls.Add(Me.pctI1S1)
        Me.pnlPreview.Controls.Add(Me.pctI1S0)
        Me.pnlPreview.Controls.Add(Me.pctO0S1)
        Me.pnlPreview.Controls.Add(Me.pctO0S0)
        Me.pnlPreview.Controls.Add(Me.pctI0S1)
        Me.pnlPreview.Controls.Add(Me.pctI0S0)
        Me.pnlPreview.Location = New System.Drawing.Point(0, 19)
        Me.pnlPreview.Name = "pnlPreview"
        Me.pnlPreview.Size = New System.Drawing.Size(177, 652)
        Me.pnlPreview.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(8, 248)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 12)
        Me.Label15.TabIndex = 62
        Me.Label15.Text = "Motors"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 348)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 23)
        Me.Label14.TabIndex = 61
        Me.Label14.Text = "D"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 320)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 23)
        Me.Label13.TabIndex = 60
        Me.Label13.Text = "C"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(8, 292)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(18, 23)
        Me.Label12.TabIndex = 59
        Me.Label12.Text = "B"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(8, 264)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 23)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "A"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctM3S3
        '
        Me.pctM3S3.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM3S3.Location = New System.Drawing.Point(136, 348)
        Me.pctM3S3.Name = "pctM3S3"
        Me.pctM3S3.Size = New System.Drawing.Size(24, 24)
        Me.pctM3S3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM3S3.TabIndex = 57
        Me.pctM3S3.TabStop = False
        '
        'pctM3S2
        '
        Me.pctM3S2.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM3S2.Location = New System.Drawing.Point(104, 348)
        Me.pctM3S2.Name = "pctM3S2"
        Me.pctM3S2.Size = New System.Drawing.Size(24, 24)
        Me.pctM3S2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM3S2.TabIndex = 56
        Me.pctM3S2.TabStop = False
        '
        'pctM3S1
        '
        Me.pctM3S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM3S1.Location = New System.Drawing.Point(72, 348)
        Me.pctM3S1.Name = "pctM3S1"
        Me.pctM3S1.Size = New System.Drawing.Size(24, 24)
        Me.pctM3S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM3S1.TabIndex = 55
        Me.pctM3S1.TabStop = False
        '
        'pctM3S0
        '
        Me.pctM3S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM3S0.Location = New System.Drawing.Point(40, 348)
        Me.pctM3S0.Name = "pctM3S0"
        Me.pctM3S0.Size = New System.Drawing.Size(24, 24)
        Me.pctM3S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM3S0.TabIndex = 54
        Me.pctM3S0.TabStop = False
        '
        'pctM2S3
        '
        Me.pctM2S3.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM2S3.Location = New System.Drawing.Point(136, 320)
        Me.pctM2S3.Name = "pctM2S3"
        Me.pctM2S3.Size = New System.Drawing.Size(24, 24)
        Me.pctM2S3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM2S3.TabIndex = 53
        Me.pctM2S3.TabStop = False
        '
        'pctM2S2
        '
        Me.pctM2S2.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM2S2.Location = New System.Drawing.Point(104, 320)
        Me.pctM2S2.Name = "pctM2S2"
        Me.pctM2S2.Size = New System.Drawing.Size(24, 24)
        Me.pctM2S2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM2S2.TabIndex = 52
        Me.pctM2S2.TabStop = False
        '
        'pctM2S1
        '
        Me.pctM2S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM2S1.Location = New System.Drawing.Point(72, 320)
        Me.pctM2S1.Name = "pctM2S1"
        Me.pctM2S1.Size = New System.Drawing.Size(24, 24)
        Me.pctM2S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM2S1.TabIndex = 51
        Me.pctM2S1.TabStop = False
        '
        'pctM2S0
        '
        Me.pctM2S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM2S0.Location = New System.Drawing.Point(40, 320)
        Me.pctM2S0.Name = "pctM2S0"
        Me.pctM2S0.Size = New System.Drawing.Size(24, 24)
        Me.pctM2S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM2S0.TabIndex = 50
        Me.pctM2S0.TabStop = False
        '
        'pctM1S3
        '
        Me.pctM1S3.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM1S3.Location = New System.Drawing.Point(136, 292)
        Me.pctM1S3.Name = "pctM1S3"
        Me.pctM1S3.Size = New System.Drawing.Size(24, 24)
        Me.pctM1S3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM1S3.TabIndex = 49
        Me.pctM1S3.TabStop = False
        '
        'pctM1S2
        '
        Me.pctM1S2.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM1S2.Location = New System.Drawing.Point(104, 292)
        Me.pctM1S2.Name = "pctM1S2"
        Me.pctM1S2.Size = New System.Drawing.Size(24, 24)
        Me.pctM1S2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM1S2.TabIndex = 48
        Me.pctM1S2.TabStop = False
        '
        'pctM1S1
        '
        Me.pctM1S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM1S1.Location = New System.Drawing.Point(72, 292)
        Me.pctM1S1.Name = "pctM1S1"
        Me.pctM1S1.Size = New System.Drawing.Size(24, 24)
        Me.pctM1S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM1S1.TabIndex = 47
        Me.pctM1S1.TabStop = False
        '
        'pctM1S0
        '
        Me.pctM1S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM1S0.Location = New System.Drawing.Point(40, 292)
        Me.pctM1S0.Name = "pctM1S0"
        Me.pctM1S0.Size = New System.Drawing.Size(24, 24)
        Me.pctM1S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM1S0.TabIndex = 46
        Me.pctM1S0.TabStop = False
        '
        'pctM0S3
        '
        Me.pctM0S3.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM0S3.Location = New System.Drawing.Point(136, 264)
        Me.pctM0S3.Name = "pctM0S3"
        Me.pctM0S3.Size = New System.Drawing.Size(24, 24)
        Me.pctM0S3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM0S3.TabIndex = 45
        Me.pctM0S3.TabStop = False
        '
        'pctM0S2
        '
        Me.pctM0S2.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM0S2.Location = New System.Drawing.Point(104, 264)
        Me.pctM0S2.Name = "pctM0S2"
        Me.pctM0S2.Size = New System.Drawing.Size(24, 24)
        Me.pctM0S2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM0S2.TabIndex = 44
        Me.pctM0S2.TabStop = False
        '
        'pctM0S1
        '
        Me.pctM0S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM0S1.Location = New System.Drawing.Point(72, 264)
        Me.pctM0S1.Name = "pctM0S1"
        Me.pctM0S1.Size = New System.Drawing.Size(24, 24)
        Me.pctM0S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM0S1.TabIndex = 43
        Me.pctM0S1.TabStop = False
        '
        'pctM0S0
        '
        Me.pctM0S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctM0S0.Location = New System.Drawing.Point(40, 264)
        Me.pctM0S0.Name = "pctM0S0"
        Me.pctM0S0.Size = New System.Drawing.Size(24, 24)
        Me.pctM0S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctM0S0.TabIndex = 42
        Me.pctM0S0.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(88, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 23)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Outputs"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 23)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "Inputs"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(72, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 23)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "7"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(72, 192)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 23)
        Me.Label7.TabIndex = 38
        Me.Label7.Text = "6"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(72, 164)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 23)
        Me.Label6.TabIndex = 37
        Me.Label6.Text = "5"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(72, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(18, 23)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "4"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(72, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 23)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(72, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 23)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(72, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(18, 23)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(72, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 23)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "0"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pctO7S1
        '
        Me.pctO7S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO7S1.Location = New System.Drawing.Point(136, 220)
        Me.pctO7S1.Name = "pctO7S1"
        Me.pctO7S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO7S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO7S1.TabIndex = 31
        Me.pctO7S1.TabStop = False
        '
        'pctO7S0
        '
        Me.pctO7S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO7S0.Location = New System.Drawing.Point(104, 220)
        Me.pctO7S0.Name = "pctO7S0"
        Me.pctO7S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO7S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO7S0.TabIndex = 30
        Me.pctO7S0.TabStop = False
        '
        'pctI7S1
        '
        Me.pctI7S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI7S1.Location = New System.Drawing.Point(40, 220)
        Me.pctI7S1.Name = "pctI7S1"
        Me.pctI7S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI7S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI7S1.TabIndex = 29
        Me.pctI7S1.TabStop = False
        '
        'pctI7S0
        '
        Me.pctI7S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI7S0.Location = New System.Drawing.Point(8, 220)
        Me.pctI7S0.Name = "pctI7S0"
        Me.pctI7S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI7S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI7S0.TabIndex = 28
        Me.pctI7S0.TabStop = False
        '
        'pctO6S1
        '
        Me.pctO6S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO6S1.Location = New System.Drawing.Point(136, 192)
        Me.pctO6S1.Name = "pctO6S1"
        Me.pctO6S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO6S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO6S1.TabIndex = 27
        Me.pctO6S1.TabStop = False
        '
        'pctO6S0
        '
        Me.pctO6S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO6S0.Location = New System.Drawing.Point(104, 192)
        Me.pctO6S0.Name = "pctO6S0"
        Me.pctO6S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO6S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO6S0.TabIndex = 26
        Me.pctO6S0.TabStop = False
        '
        'pctI6S1
        '
        Me.pctI6S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI6S1.Location = New System.Drawing.Point(40, 192)
        Me.pctI6S1.Name = "pctI6S1"
        Me.pctI6S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI6S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI6S1.TabIndex = 25
        Me.pctI6S1.TabStop = False
        '
        'pctI6S0
        '
        Me.pctI6S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI6S0.Location = New System.Drawing.Point(8, 192)
        Me.pctI6S0.Name = "pctI6S0"
        Me.pctI6S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI6S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI6S0.TabIndex = 24
        Me.pctI6S0.TabStop = False
        '
        'pctO5S1
        '
        Me.pctO5S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO5S1.Location = New System.Drawing.Point(136, 164)
        Me.pctO5S1.Name = "pctO5S1"
        Me.pctO5S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO5S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO5S1.TabIndex = 23
        Me.pctO5S1.TabStop = False
        '
        'pctO5S0
        '
        Me.pctO5S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO5S0.Location = New System.Drawing.Point(104, 164)
        Me.pctO5S0.Name = "pctO5S0"
        Me.pctO5S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO5S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO5S0.TabIndex = 22
        Me.pctO5S0.TabStop = False
        '
        'pctI5S1
        '
        Me.pctI5S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI5S1.Location = New System.Drawing.Point(40, 164)
        Me.pctI5S1.Name = "pctI5S1"
        Me.pctI5S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI5S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI5S1.TabIndex = 21
        Me.pctI5S1.TabStop = False
        '
        'pctI5S0
        '
        Me.pctI5S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI5S0.Location = New System.Drawing.Point(8, 164)
        Me.pctI5S0.Name = "pctI5S0"
        Me.pctI5S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI5S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI5S0.TabIndex = 20
        Me.pctI5S0.TabStop = False
        '
        'pctO4S1
        '
        Me.pctO4S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO4S1.Location = New System.Drawing.Point(136, 136)
        Me.pctO4S1.Name = "pctO4S1"
        Me.pctO4S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO4S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO4S1.TabIndex = 19
        Me.pctO4S1.TabStop = False
        '
        'pctO4S0
        '
        Me.pctO4S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO4S0.Location = New System.Drawing.Point(104, 136)
        Me.pctO4S0.Name = "pctO4S0"
        Me.pctO4S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO4S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO4S0.TabIndex = 18
        Me.pctO4S0.TabStop = False
        '
        'pctI4S1
        '
        Me.pctI4S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI4S1.Location = New System.Drawing.Point(40, 136)
        Me.pctI4S1.Name = "pctI4S1"
        Me.pctI4S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI4S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI4S1.TabIndex = 17
        Me.pctI4S1.TabStop = False
        '
        'pctI4S0
        '
        Me.pctI4S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI4S0.Location = New System.Drawing.Point(8, 136)
        Me.pctI4S0.Name = "pctI4S0"
        Me.pctI4S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI4S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI4S0.TabIndex = 16
        Me.pctI4S0.TabStop = False
        '
        'pctO3S1
        '
        Me.pctO3S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO3S1.Location = New System.Drawing.Point(136, 108)
        Me.pctO3S1.Name = "pctO3S1"
        Me.pctO3S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO3S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO3S1.TabIndex = 15
        Me.pctO3S1.TabStop = False
        '
        'pctO3S0
        '
        Me.pctO3S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO3S0.Location = New System.Drawing.Point(104, 108)
        Me.pctO3S0.Name = "pctO3S0"
        Me.pctO3S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO3S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO3S0.TabIndex = 14
        Me.pctO3S0.TabStop = False
        '
        'pctI3S1
        '
        Me.pctI3S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI3S1.Location = New System.Drawing.Point(40, 108)
        Me.pctI3S1.Name = "pctI3S1"
        Me.pctI3S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI3S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI3S1.TabIndex = 13
        Me.pctI3S1.TabStop = False
        '
        'pctI3S0
        '
        Me.pctI3S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI3S0.Location = New System.Drawing.Point(8, 108)
        Me.pctI3S0.Name = "pctI3S0"
        Me.pctI3S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI3S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI3S0.TabIndex = 12
        Me.pctI3S0.TabStop = False
        '
        'pctO2S1
        '
        Me.pctO2S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO2S1.Location = New System.Drawing.Point(136, 80)
        Me.pctO2S1.Name = "pctO2S1"
        Me.pctO2S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO2S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO2S1.TabIndex = 11
        Me.pctO2S1.TabStop = False
        '
        'pctO2S0
        '
        Me.pctO2S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO2S0.Location = New System.Drawing.Point(104, 80)
        Me.pctO2S0.Name = "pctO2S0"
        Me.pctO2S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO2S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO2S0.TabIndex = 10
        Me.pctO2S0.TabStop = False
        '
        'pctI2S1
        '
        Me.pctI2S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI2S1.Location = New System.Drawing.Point(40, 80)
        Me.pctI2S1.Name = "pctI2S1"
        Me.pctI2S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI2S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI2S1.TabIndex = 9
        Me.pctI2S1.TabStop = False
        '
        'pctI2S0
        '
        Me.pctI2S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI2S0.Location = New System.Drawing.Point(8, 80)
        Me.pctI2S0.Name = "pctI2S0"
        Me.pctI2S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI2S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI2S0.TabIndex = 8
        Me.pctI2S0.TabStop = False
        '
        'pctO1S1
        '
        Me.pctO1S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO1S1.Location = New System.Drawing.Point(136, 52)
        Me.pctO1S1.Name = "pctO1S1"
        Me.pctO1S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO1S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO1S1.TabIndex = 7
        Me.pctO1S1.TabStop = False
        '
        'pctO1S0
        '
        Me.pctO1S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO1S0.Location = New System.Drawing.Point(104, 52)
        Me.pctO1S0.Name = "pctO1S0"
        Me.pctO1S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO1S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO1S0.TabIndex = 6
        Me.pctO1S0.TabStop = False
        '
        'pctI1S1
        '
        Me.pctI1S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI1S1.Location = New System.Drawing.Point(40, 52)
        Me.pctI1S1.Name = "pctI1S1"
        Me.pctI1S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI1S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI1S1.TabIndex = 5
        Me.pctI1S1.TabStop = False
        '
        'pctI1S0
        '
        Me.pctI1S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI1S0.Location = New System.Drawing.Point(8, 52)
        Me.pctI1S0.Name = "pctI1S0"
        Me.pctI1S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI1S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI1S0.TabIndex = 4
        Me.pctI1S0.TabStop = False
        '
        'pctO0S1
        '
        Me.pctO0S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO0S1.Location = New System.Drawing.Point(136, 24)
        Me.pctO0S1.Name = "pctO0S1"
        Me.pctO0S1.Size = New System.Drawing.Size(24, 24)
        Me.pctO0S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO0S1.TabIndex = 3
        Me.pctO0S1.TabStop = False
        '
        'pctO0S0
        '
        Me.pctO0S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctO0S0.Location = New System.Drawing.Point(104, 24)
        Me.pctO0S0.Name = "pctO0S0"
        Me.pctO0S0.Size = New System.Drawing.Size(24, 24)
        Me.pctO0S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctO0S0.TabIndex = 2
        Me.pctO0S0.TabStop = False
        '
        'pctI0S1
        '
        Me.pctI0S1.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI0S1.Location = New System.Drawing.Point(40, 24)
        Me.pctI0S1.Name = "pctI0S1"
        Me.pctI0S1.Size = New System.Drawing.Size(24, 24)
        Me.pctI0S1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI0S1.TabIndex = 1
        Me.pctI0S1.TabStop = False
        '
        'pctI0S0
        '
        Me.pctI0S0.BackColor = System.Drawing.Color.Gainsboro
        Me.pctI0S0.Location = New System.Drawing.Point(8, 24)
        Me.pctI0S0.Name = "pctI0S0"
        Me.pctI0S0.Size = New System.Drawing.Size(24, 24)
        Me.pctI0S0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pctI0S0.TabIndex = 0
        Me.pctI0S0.TabStop = False
        '
        'pnlDigi
        '
        Me.pnlDigi.BackColor = System.Drawing.Color.Lavender
        Me.pnlDigi.Controls.Add(Me.grpInputs)
        Me.pnlDigi.Controls.Add(Me.grpMotors)
        Me.pnlDigi.Controls.Add(Me.grpOutputs)
        Me.pnlDigi.Location = New System.Drawing.Point(0, 19)
        Me.pnlDigi.Name = "pnlDigi"
        Me.pnlDigi.Size = New System.Drawing.Size(190, 231)
        Me.pnlDigi.TabIndex = 2
        '
        'grpInputs
        '
        Me.grpInputs.Controls.Add(Me.lblI7)
        Me.grpInputs.Controls.Add(Me.lblI6)
        Me.grpInputs.Controls.Add(Me.lblI5)
        Me.grpInputs.Controls.Add(Me.lblI4)
        Me.grpInputs.Controls.Add(Me.lblI3)
        Me.grpInputs.Controls.Add(Me.lblI2)
        Me.grpInputs.Controls.Add(Me.lblI1)
        Me.grpInputs.Controls.Add(Me.lblIn7)
        Me.grpInputs.Controls.Add(Me.lblIn6)
        Me.grpInputs.Controls.Add(Me.lblIn5)
        Me.grpInputs.Controls.Add(Me.lblIn4)
        Me.grpInputs.Controls.Add(Me.lblIn3)
        Me.grpInputs.Controls.Add(Me.lblIn2)
        Me.grpInputs.Controls.Add(Me.lblIn1)
        Me.grpInputs.Controls.Add(Me.lblIn0)
        Me.grpInputs.Controls.Add(Me.lblI0)
        Me.grpInputs.Location = New System.Drawing.Point(8, 0)
        Me.grpInputs.Name = "grpInputs"
        Me.grpInputs.Size = New System.Drawing.Size(88, 152)
        Me.grpInputs.TabIndex = 21
        Me.grpInputs.TabStop = False
        Me.grpInputs.Text = "Inputs"
        '
        'lblI7
        '
        Me.lblI7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI7.Location = New System.Drawing.Point(52, 17)
        Me.lblI7.Name = "lblI7"
        Me.lblI7.Size = New System.Drawing.Size(16, 16)
        Me.lblI7.TabIndex = 42
        Me.lblI7.Text = "7"
        Me.lblI7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI6
        '
        Me.lblI6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI6.Location = New System.Drawing.Point(52, 33)
        Me.lblI6.Name = "lblI6"
        Me.lblI6.Size = New System.Drawing.Size(16, 16)
        Me.lblI6.TabIndex = 41
        Me.lblI6.Text = "6"
        Me.lblI6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI5
        '
        Me.lblI5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI5.Location = New System.Drawing.Point(52, 49)
        Me.lblI5.Name = "lblI5"
        Me.lblI5.Size = New System.Drawing.Size(16, 16)
        Me.lblI5.TabIndex = 40
        Me.lblI5.Text = "5"
        Me.lblI5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI4
        '
        Me.lblI4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI4.Location = New System.Drawing.Point(52, 65)
        Me.lblI4.Name = "lblI4"
        Me.lblI4.Size = New System.Drawing.Size(16, 16)
        Me.lblI4.TabIndex = 39
        Me.lblI4.Text = "4"
        Me.lblI4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI3
        '
        Me.lblI3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI3.Location = New System.Drawing.Point(52, 81)
        Me.lblI3.Name = "lblI3"
        Me.lblI3.Size = New System.Drawing.Size(16, 16)
        Me.lblI3.TabIndex = 38
        Me.lblI3.Text = "3"
        Me.lblI3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI2
        '
        Me.lblI2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI2.Location = New System.Drawing.Point(52, 97)
        Me.lblI2.Name = "lblI2"
        Me.lblI2.Size = New System.Drawing.Size(16, 16)
        Me.lblI2.TabIndex = 37
        Me.lblI2.Text = "2"
        Me.lblI2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI1
        '
        Me.lblI1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI1.Location = New System.Drawing.Point(52, 113)
        Me.lblI1.Name = "lblI1"
        Me.lblI1.Size = New System.Drawing.Size(16, 16)
        Me.lblI1.TabIndex = 36
        Me.lblI1.Text = "1"
        Me.lblI1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn7
        '
        Me.lblIn7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn7.BackColor = System.Drawing.Color.Red
        Me.lblIn7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn7.ForeColor = System.Drawing.Color.White
        Me.lblIn7.Location = New System.Drawing.Point(20, 17)
        Me.lblIn7.Name = "lblIn7"
        Me.lblIn7.Size = New System.Drawing.Size(24, 16)
        Me.lblIn7.TabIndex = 35
        Me.lblIn7.Text = "0"
        Me.lblIn7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn6
        '
        Me.lblIn6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn6.BackColor = System.Drawing.Color.Red
        Me.lblIn6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn6.ForeColor = System.Drawing.Color.White
        Me.lblIn6.Location = New System.Drawing.Point(20, 33)
        Me.lblIn6.Name = "lblIn6"
        Me.lblIn6.Size = New System.Drawing.Size(24, 16)
        Me.lblIn6.TabIndex = 34
        Me.lblIn6.Text = "0"
        Me.lblIn6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn5
        '
        Me.lblIn5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn5.BackColor = System.Drawing.Color.Red
        Me.lblIn5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn5.ForeColor = System.Drawing.Color.White
        Me.lblIn5.Location = New System.Drawing.Point(20, 49)
        Me.lblIn5.Name = "lblIn5"
        Me.lblIn5.Size = New System.Drawing.Size(24, 16)
        Me.lblIn5.TabIndex = 33
        Me.lblIn5.Text = "0"
        Me.lblIn5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn4
        '
        Me.lblIn4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn4.BackColor = System.Drawing.Color.Red
        Me.lblIn4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn4.ForeColor = System.Drawing.Color.White
        Me.lblIn4.Location = New System.Drawing.Point(20, 65)
        Me.lblIn4.Name = "lblIn4"
        Me.lblIn4.Size = New System.Drawing.Size(24, 16)
        Me.lblIn4.TabIndex = 32
        Me.lblIn4.Text = "0"
        Me.lblIn4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn3
        '
        Me.lblIn3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn3.BackColor = System.Drawing.Color.Red
        Me.lblIn3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn3.ForeColor = System.Drawing.Color.White
        Me.lblIn3.Location = New System.Drawing.Point(20, 81)
        Me.lblIn3.Name = "lblIn3"
        Me.lblIn3.Size = New System.Drawing.Size(24, 16)
        Me.lblIn3.TabIndex = 31
        Me.lblIn3.Text = "0"
        Me.lblIn3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn2
        '
        Me.lblIn2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn2.BackColor = System.Drawing.Color.Red
        Me.lblIn2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn2.ForeColor = System.Drawing.Color.White
        Me.lblIn2.Location = New System.Drawing.Point(20, 97)
        Me.lblIn2.Name = "lblIn2"
        Me.lblIn2.Size = New System.Drawing.Size(24, 16)
        Me.lblIn2.TabIndex = 30
        Me.lblIn2.Text = "0"
        Me.lblIn2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn1
        '
        Me.lblIn1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn1.BackColor = System.Drawing.Color.Red
        Me.lblIn1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn1.ForeColor = System.Drawing.Color.White
        Me.lblIn1.Location = New System.Drawing.Point(20, 113)
        Me.lblIn1.Name = "lblIn1"
        Me.lblIn1.Size = New System.Drawing.Size(24, 16)
        Me.lblIn1.TabIndex = 29
        Me.lblIn1.Text = "0"
        Me.lblIn1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblIn0
        '
        Me.lblIn0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblIn0.BackColor = System.Drawing.Color.Red
        Me.lblIn0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblIn0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblIn0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIn0.ForeColor = System.Drawing.Color.White
        Me.lblIn0.Location = New System.Drawing.Point(20, 129)
        Me.lblIn0.Name = "lblIn0"
        Me.lblIn0.Size = New System.Drawing.Size(24, 16)
        Me.lblIn0.TabIndex = 27
        Me.lblIn0.Text = "0"
        Me.lblIn0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblI0
        '
        Me.lblI0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblI0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblI0.Location = New System.Drawing.Point(52, 129)
        Me.lblI0.Name = "lblI0"
        Me.lblI0.Size = New System.Drawing.Size(16, 16)
        Me.lblI0.TabIndex = 28
        Me.lblI0.Text = "0"
        Me.lblI0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpMotors
        '
        Me.grpMotors.Controls.Add(Me.lblMotD)
        Me.grpMotors.Controls.Add(Me.lblMotC)
        Me.grpMotors.Controls.Add(Me.lblMotB)
        Me.grpMotors.Controls.Add(Me.lblMotA)
        Me.grpMotors.Controls.Add(Me.Label16)
        Me.grpMotors.Controls.Add(Me.Label17)
        Me.grpMotors.Controls.Add(Me.Label18)
        Me.grpMotors.Controls.Add(Me.Label19)
        Me.grpMotors.Location = New System.Drawing.Point(8, 152)
        Me.grpMotors.Name = "grpMotors"
        Me.grpMotors.Size = New System.Drawing.Size(176, 75)
        Me.grpMotors.TabIndex = 23
        Me.grpMotors.TabStop = False
        Me.grpMotors.Text = "Motors"
        '
        'lblMotD
        '
        Me.lblMotD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMotD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMotD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMotD.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotD.Location = New System.Drawing.Point(104, 42)
        Me.lblMotD.Name = "lblMotD"
        Me.lblMotD.Size = New System.Drawing.Size(64, 22)
        Me.lblMotD.TabIndex = 11
        Me.lblMotD.Text = "Stopped"
        Me.lblMotD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMotC
        '
        Me.lblMotC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMotC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMotC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMotC.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotC.Location = New System.Drawing.Point(104, 18)
        Me.lblMotC.Name = "lblMotC"
        Me.lblMotC.Size = New System.Drawing.Size(64, 22)
        Me.lblMotC.TabIndex = 10
        Me.lblMotC.Text = "Stopped"
        Me.lblMotC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMotB
        '
        Me.lblMotB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMotB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMotB.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMotB.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotB.Location = New System.Drawing.Point(20, 42)
        Me.lblMotB.Name = "lblMotB"
        Me.lblMotB.Size = New System.Drawing.Size(64, 22)
        Me.lblMotB.TabIndex = 9
        Me.lblMotB.Text = "Stopped"
        Me.lblMotB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMotA
        '
        Me.lblMotA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMotA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMotA.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblMotA.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotA.Location = New System.Drawing.Point(20, 18)
        Me.lblMotA.Name = "lblMotA"
        Me.lblMotA.Size = New System.Drawing.Size(64, 22)
        Me.lblMotA.TabIndex = 8
        Me.lblMotA.Text = "Stopped"
        Me.lblMotA.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(88, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(16, 9)
        Me.Label16.TabIndex = 7
        Me.Label16.Text = "D"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(88, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 9)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "C"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(4, 50)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(16, 9)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "B"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(4, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(16, 9)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "A"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpOutputs
        '
        Me.grpOutputs.Controls.Add(Me.lblO7)
        Me.grpOutputs.Controls.Add(Me.lblO6)
        Me.grpOutputs.Controls.Add(Me.lblO5)
        Me.grpOutputs.Controls.Add(Me.lblO4)
        Me.grpOutputs.Controls.Add(Me.lblO3)
        Me.grpOutputs.Controls.Add(Me.lblO2)
        Me.grpOutputs.Controls.Add(Me.lblO1)
        Me.grpOutputs.Controls.Add(Me.lblOut7)
        Me.grpOutputs.Controls.Add(Me.lblOut6)
        Me.grpOutputs.Controls.Add(Me.lblOut5)
        Me.grpOutputs.Controls.Add(Me.lblOut4)
        Me.grpOutputs.Controls.Add(Me.lblOut3)
        Me.grpOutputs.Controls.Add(Me.lblOut2)
        Me.grpOutputs.Controls.Add(Me.lblOut1)
        Me.grpOutputs.Controls.Add(Me.lblOut0)
        Me.grpOutputs.Controls.Add(Me.lblO0)
        Me.grpOutputs.Location = New System.Drawing.Point(96, 0)
        Me.grpOutputs.Name = "grpOutputs"
        Me.grpOutputs.Size = New System.Drawing.Size(88, 152)
        Me.grpOutputs.TabIndex = 22
        Me.grpOutputs.TabStop = False
        Me.grpOutputs.Text = "Outputs"
        '
        'lblO7
        '
        Me.lblO7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO7.Location = New System.Drawing.Point(56, 17)
        Me.lblO7.Name = "lblO7"
        Me.lblO7.Size = New System.Drawing.Size(16, 16)
        Me.lblO7.TabIndex = 26
        Me.lblO7.Text = "7"
        Me.lblO7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO6
        '
        Me.lblO6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO6.Location = New System.Drawing.Point(56, 33)
        Me.lblO6.Name = "lblO6"
        Me.lblO6.Size = New System.Drawing.Size(16, 16)
        Me.lblO6.TabIndex = 25
        Me.lblO6.Text = "6"
        Me.lblO6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO5
        '
        Me.lblO5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO5.Location = New System.Drawing.Point(56, 49)
        Me.lblO5.Name = "lblO5"
        Me.lblO5.Size = New System.Drawing.Size(16, 16)
        Me.lblO5.TabIndex = 24
        Me.lblO5.Text = "5"
        Me.lblO5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO4
        '
        Me.lblO4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO4.Location = New System.Drawing.Point(56, 65)
        Me.lblO4.Name = "lblO4"
        Me.lblO4.Size = New System.Drawing.Size(16, 16)
        Me.lblO4.TabIndex = 23
        Me.lblO4.Text = "4"
        Me.lblO4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO3
        '
        Me.lblO3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO3.Location = New System.Drawing.Point(56, 81)
        Me.lblO3.Name = "lblO3"
        Me.lblO3.Size = New System.Drawing.Size(16, 16)
        Me.lblO3.TabIndex = 22
        Me.lblO3.Text = "3"
        Me.lblO3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO2
        '
        Me.lblO2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO2.Location = New System.Drawing.Point(56, 97)
        Me.lblO2.Name = "lblO2"
        Me.lblO2.Size = New System.Drawing.Size(16, 16)
        Me.lblO2.TabIndex = 21
        Me.lblO2.Text = "2"
        Me.lblO2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO1
        '
        Me.lblO1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO1.Location = New System.Drawing.Point(56, 113)
        Me.lblO1.Name = "lblO1"
        Me.lblO1.Size = New System.Drawing.Size(16, 16)
        Me.lblO1.TabIndex = 20
        Me.lblO1.Text = "1"
        Me.lblO1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut7
        '
        Me.lblOut7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut7.BackColor = System.Drawing.Color.Red
        Me.lblOut7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut7.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut7.ForeColor = System.Drawing.Color.White
        Me.lblOut7.Location = New System.Drawing.Point(24, 17)
        Me.lblOut7.Name = "lblOut7"
        Me.lblOut7.Size = New System.Drawing.Size(24, 16)
        Me.lblOut7.TabIndex = 19
        Me.lblOut7.Text = "0"
        Me.lblOut7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut6
        '
        Me.lblOut6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut6.BackColor = System.Drawing.Color.Red
        Me.lblOut6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut6.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut6.ForeColor = System.Drawing.Color.White
        Me.lblOut6.Location = New System.Drawing.Point(24, 33)
        Me.lblOut6.Name = "lblOut6"
        Me.lblOut6.Size = New System.Drawing.Size(24, 16)
        Me.lblOut6.TabIndex = 18
        Me.lblOut6.Text = "0"
        Me.lblOut6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut5
        '
        Me.lblOut5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut5.BackColor = System.Drawing.Color.Red
        Me.lblOut5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut5.ForeColor = System.Drawing.Color.White
        Me.lblOut5.Location = New System.Drawing.Point(24, 49)
        Me.lblOut5.Name = "lblOut5"
        Me.lblOut5.Size = New System.Drawing.Size(24, 16)
        Me.lblOut5.TabIndex = 17
        Me.lblOut5.Text = "0"
        Me.lblOut5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut4
        '
        Me.lblOut4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut4.BackColor = System.Drawing.Color.Red
        Me.lblOut4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut4.ForeColor = System.Drawing.Color.White
        Me.lblOut4.Location = New System.Drawing.Point(24, 65)
        Me.lblOut4.Name = "lblOut4"
        Me.lblOut4.Size = New System.Drawing.Size(24, 16)
        Me.lblOut4.TabIndex = 16
        Me.lblOut4.Text = "0"
        Me.lblOut4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut3
        '
        Me.lblOut3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut3.BackColor = System.Drawing.Color.Red
        Me.lblOut3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut3.ForeColor = System.Drawing.Color.White
        Me.lblOut3.Location = New System.Drawing.Point(24, 81)
        Me.lblOut3.Name = "lblOut3"
        Me.lblOut3.Size = New System.Drawing.Size(24, 16)
        Me.lblOut3.TabIndex = 15
        Me.lblOut3.Text = "0"
        Me.lblOut3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut2
        '
        Me.lblOut2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut2.BackColor = System.Drawing.Color.Red
        Me.lblOut2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut2.ForeColor = System.Drawing.Color.White
        Me.lblOut2.Location = New System.Drawing.Point(24, 97)
        Me.lblOut2.Name = "lblOut2"
        Me.lblOut2.Size = New System.Drawing.Size(24, 16)
        Me.lblOut2.TabIndex = 14
        Me.lblOut2.Text = "0"
        Me.lblOut2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut1
        '
        Me.lblOut1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut1.BackColor = System.Drawing.Color.Red
        Me.lblOut1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut1.ForeColor = System.Drawing.Color.White
        Me.lblOut1.Location = New System.Drawing.Point(24, 113)
        Me.lblOut1.Name = "lblOut1"
        Me.lblOut1.Size = New System.Drawing.Size(24, 16)
        Me.lblOut1.TabIndex = 13
        Me.lblOut1.Text = "0"
        Me.lblOut1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOut0
        '
        Me.lblOut0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOut0.BackColor = System.Drawing.Color.Red
        Me.lblOut0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOut0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOut0.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOut0.ForeColor = System.Drawing.Color.White
        Me.lblOut0.Location = New System.Drawing.Point(24, 129)
        Me.lblOut0.Name = "lblOut0"
        Me.lblOut0.Size = New System.Drawing.Size(24, 16)
        Me.lblOut0.TabIndex = 12
        Me.lblOut0.Text = "0"
        Me.lblOut0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblO0
        '
        Me.lblO0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblO0.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblO0.Location = New System.Drawing.Point(56, 129)
        Me.lblO0.Name = "lblO0"
        Me.lblO0.Size = New System.Drawing.Size(16, 16)
        Me.lblO0.TabIndex = 12
        Me.lblO0.Text = "0"
        Me.lblO0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Toolbox
        '
        Me.Toolbox.AcceptsFocus = Infragistics.Win.DefaultableBoolean.[False]
        UltraExplorerBarGroup1.Expanded = False
        UltraExplorerBarGroup1.Text = "Outputs"
        UltraExplorerBarGroup2.Expanded = False
        UltraExplorerBarGroup2.Text = "Inputs"
        UltraExplorerBarGroup3.Text = "Motors"
        UltraExplorerBarGroup4.Text = "Analogue"
        Me.Toolbox.Groups.AddRange(New Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarGroup() {UltraExplorerBarGroup1, UltraExplorerBarGroup2, UltraExplorerBarGroup3, UltraExplorerBarGroup4})
        Me.Toolbox.GroupSettings.AllowDrag = Infragistics.Win.DefaultableBoolean.[True]
        Me.Toolbox.GroupSettings.Style = Infragistics.Win.UltraWinExplorerBar.GroupStyle.LargeImages
        Me.Toolbox.ImageListLarge = Me.imgListLarge
        Me.Toolbox.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Toolbox.Location = New System.Drawing.Point(0, 19)
        Me.Toolbox.Name = "Toolbox"
        Me.Toolbox.Size = New System.Drawing.Size(190, 376)
        Me.Toolbox.Style = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarStyle.ExplorerBar
        Me.Toolbox.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.Toolbox, "Drag objects from the Toolbox onto the canvas.")
        Me.Toolbox.ViewStyle = Infragistics.Win.UltraWinExplorerBar.UltraExplorerBarViewStyle.XPExplorerBar
        '
        'imgListLarge
        '
        Me.imgListLarge.ImageSize = New System.Drawing.Size(32, 32)
        Me.imgListLarge.ImageStream = CType(resources.GetObject("imgListLarge.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListLarge.TransparentColor = System.Drawing.Color.Magenta
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.Lavender
        Me.pnlInfo.Controls.Add(Me.lblInfoBox)
        Me.pnlInfo.Location = New System.Drawing.Point(0, 19)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(586, 0)
        Me.pnlInfo.TabIndex = 2
        '
        'lblInfoBox
        '
        Me.lblInfoBox.BackColor = System.Drawing.Color.Lavender
        Me.lblInfoBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfoBox.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoBox.Location = New System.Drawing.Point(0, 0)
        Me.lblInfoBox.Name = "lblInfoBox"
        Me.lblInfoBox.Size = New System.Drawing.Size(586, 0)
        Me.lblInfoBox.TabIndex = 0
        Me.lblInfoBox.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.lblInfoBox, "Displays information about the last object clicked upon")
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.AlwaysShowFullMenus = True
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.ImageListLarge = Me.imglistToolBar
        Me.UltraToolbarsManager1.ImageListSmall = Me.imglistToolBar
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 0
        Me.UltraToolbarsManager1.ShowShortcutsInToolTips = True
        Me.UltraToolbarsManager1.Style = Infragistics.Win.UltraWinToolbars.ToolbarStyle.OfficeXP
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 1
        UltraToolbar1.Settings.CaptionPlacement = Infragistics.Win.TextPlacement.RightOfImage
        UltraToolbar1.Settings.FillEntireRow = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Text = "ToolBar1"
        ButtonTool1.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        ButtonTool2.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        ButtonTool3.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        ButtonTool4.InstanceProps.IsFirstInGroup = True
        ButtonTool4.InstanceProps.Visible = Infragistics.Win.DefaultableBoolean.[True]
        UltraToolbar1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4})
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.IsMainMenuBar = True
        UltraToolbar2.Text = "ImportedMainMenuBar"
        UltraToolbar2.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {PopupMenuTool1, PopupMenuTool2, PopupMenuTool3})
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Appearance1.Image = resources.GetObject("Appearance1.Image")
        ButtonTool5.SharedProps.AppearancesSmall.Appearance = Appearance1
        ButtonTool5.SharedProps.Category = "Imported"
        Appearance2.Image = resources.GetObject("Appearance2.Image")
        ButtonTool6.SharedProps.AppearancesSmall.Appearance = Appearance2
        ButtonTool6.SharedProps.Category = "Imported"
        Appearance3.Image = resources.GetObject("Appearance3.Image")
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool7.SharedProps.Category = "Imported"
        Appearance4.Image = resources.GetObject("Appearance4.Image")
        ButtonTool8.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool8.SharedProps.Category = "Imported"
        PopupMenuTool4.SharedProps.Caption = "&File"
        PopupMenuTool4.SharedProps.Category = "MainMenu"
        ButtonTool13.InstanceProps.IsFirstInGroup = True
        ButtonTool17.InstanceProps.IsFirstInGroup = True
        PopupMenuTool4.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool9, ButtonTool10, ButtonTool11, ButtonTool12, ButtonTool13, ButtonTool14, ButtonTool15, ButtonTool16, ButtonTool17})
        Appearance5.Image = 0
        ButtonTool18.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool18.SharedProps.Caption = "&New"
        ButtonTool18.SharedProps.Category = "MainMenu"
        Appearance6.Image = 1
        ButtonTool19.SharedProps.AppearancesSmall.Appearance = Appearance6
        ButtonTool19.SharedProps.Caption = "&Open..."
        ButtonTool19.SharedProps.Category = "MainMenu"
        Appearance7.Image = 2
        ButtonTool20.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool20.SharedProps.Caption = "&Save..."
        ButtonTool20.SharedProps.Category = "MainMenu"
        ButtonTool21.SharedProps.Caption = "Save &As..."
        ButtonTool21.SharedProps.Category = "MainMenu"
        ButtonTool22.SharedProps.Caption = "&1 "
        ButtonTool22.SharedProps.Category = "MainMenu"
        ButtonTool23.SharedProps.Caption = "&2 "
        ButtonTool23.SharedProps.Category = "MainMenu"
        ButtonTool24.SharedProps.Caption = "&3 "
        ButtonTool24.SharedProps.Category = "MainMenu"
        ButtonTool25.SharedProps.Caption = "&4"
        ButtonTool25.SharedProps.Category = "MainMenu"
        ButtonTool26.SharedProps.Caption = "&Exit"
        ButtonTool26.SharedProps.Category = "MainMenu"
        PopupMenuTool5.SharedProps.Caption = "&Edit"
        PopupMenuTool5.SharedProps.Category = "MainMenu"
        ButtonTool29.InstanceProps.IsFirstInGroup = True
        ButtonTool30.InstanceProps.IsFirstInGroup = True
        PopupMenuTool5.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool27, ButtonTool28, ButtonTool29, ButtonTool30})
        Appearance8.Image = 20
        ButtonTool31.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool31.SharedProps.Caption = "&Undo"
        ButtonTool31.SharedProps.Category = "MainMenu"
        ButtonTool31.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        ButtonTool32.SharedProps.Caption = "&Redo"
        ButtonTool32.SharedProps.Category = "MainMenu"
        ButtonTool32.SharedProps.Enabled = False
        ButtonTool32.SharedProps.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        ButtonTool32.SharedProps.Visible = False
        ButtonTool33.SharedProps.Caption = "&Delete"
        ButtonTool33.SharedProps.Category = "MainMenu"
        ButtonTool33.SharedProps.Shortcut = System.Windows.Forms.Shortcut.Del
        Appearance9.Image = 12
        ButtonTool34.SharedProps.AppearancesSmall.Appearance = Appearance9
        ButtonTool34.SharedProps.Caption = "&Properties"
        ButtonTool34.SharedProps.Category = "MainMenu"
        ButtonTool34.SharedProps.Shortcut = System.Windows.Forms.Shortcut.F4
        PopupMenuTool6.SharedProps.Caption = "&Help"
        PopupMenuTool6.SharedProps.Category = "MainMenu"
        StateButtonTool1.InstanceProps.IsFirstInGroup = True
        StateButtonTool1.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        PopupMenuTool6.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool35, ButtonTool36, StateButtonTool1})
        ButtonTool37.SharedProps.Caption = "&About..."
        ButtonTool37.SharedProps.Category = "MainMenu"
        Appearance10.Image = 8
        ButtonTool38.SharedProps.AppearancesSmall.Appearance = Appearance10
        ButtonTool38.SharedProps.Caption = "&Contents"
        ButtonTool38.SharedProps.Category = "MainMenu"
        StateButtonTool2.MenuDisplayStyle = Infragistics.Win.UltraWinToolbars.StateButtonMenuDisplayStyle.DisplayCheckmark
        StateButtonTool2.SharedProps.Caption = "&Show Wizard at Startup"
        StateButtonTool2.SharedProps.Category = "MainMenu"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool5, ButtonTool6, ButtonTool7, ButtonTool8, PopupMenuTool4, ButtonTool18, ButtonTool19, ButtonTool20, ButtonTool21, ButtonTool22, ButtonTool23, ButtonTool24, ButtonTool25, ButtonTool26, PopupMenuTool5, ButtonTool31, ButtonTool32, ButtonTool33, ButtonTool34, PopupMenuTool6, ButtonTool37, ButtonTool38, StateButtonTool2})
        '
        'imglistToolBar
        '
        Me.imglistToolBar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglistToolBar.ImageStream = CType(resources.GetObject("imglistToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglistToolBar.TransparentColor = System.Drawing.Color.Magenta
        '
        'frmMain_Fill_Panel
        '
        Me.frmMain_Fill_Panel.AutoScroll = True
        Me.frmMain_Fill_Panel.BackColor = System.Drawing.SystemColors.Control
        Me.frmMain_Fill_Panel.Controls.Add(Me.AxAnimation1)
        Me.frmMain_Fill_Panel.Controls.Add(Me.PictureBox1)
        Me.frmMain_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMain_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frmMain_Fill_Panel.Location = New System.Drawing.Point(197, 50)
        Me.frmMain_Fill_Panel.Name = "frmMain_Fill_Panel"
        Me.frmMain_Fill_Panel.Size = New System.Drawing.Size(586, 631)
        Me.frmMain_Fill_Panel.TabIndex = 0
        '
        'AxAnimation1
        '
        Me.AxAnimation1.ContainingControl = Me
        Me.AxAnimation1.Location = New System.Drawing.Point(432, 104)
        Me.AxAnimation1.Name = "AxAnimation1"
        Me.AxAnimation1.OcxState = CType(resources.GetObject("AxAnimation1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxAnimation1.Size = New System.Drawing.Size(76, 38)
        Me.AxAnimation1.TabIndex = 2
        Me.AxAnimation1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(640, 480)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'statBar
        '
        Me.statBar.Location = New System.Drawing.Point(0, 702)
        Me.statBar.Name = "statBar"
        Me.statBar.Padding = New Infragistics.Win.UltraWinStatusBar.UIElementMargins(0, 2, 0, 0)
        Me.statBar.Size = New System.Drawing.Size(804, 23)
        Me.statBar.TabIndex = 2
        '
        '_frmMain_Toolbars_Dock_Area_Left
        '
        Me._frmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMain_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 50)
        Me._frmMain_Toolbars_Dock_Area_Left.Name = "_frmMain_Toolbars_Dock_Area_Left"
        Me._frmMain_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 652)
        Me._frmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Right
        '
        Me._frmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMain_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(804, 50)
        Me._frmMain_Toolbars_Dock_Area_Right.Name = "_frmMain_Toolbars_Dock_Area_Right"
        Me._frmMain_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 652)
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
        Me._frmMain_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(804, 50)
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Bottom
        '
        Me._frmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(158, Byte), Integer), CType(CType(190, Byte), Integer), CType(CType(245, Byte), Integer))
        Me._frmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMain_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.SystemColors.ControlText
        Me._frmMain_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 702)
        Me._frmMain_Toolbars_Dock_Area_Bottom.Name = "_frmMain_Toolbars_Dock_Area_Bottom"
        Me._frmMain_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(804, 0)
        Me._frmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'imgListSmall
        '
        Me.imgListSmall.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgListSmall.TransparentColor = System.Drawing.Color.Magenta
        '
        'UltraDockManager1
        '
        Me.UltraDockManager1.AnimationSpeed = Infragistics.Win.UltraWinDock.AnimationSpeed.Faster
        Me.UltraDockManager1.AutoHideDelay = 100
        Me.UltraDockManager1.DefaultGroupSettings.TabStyle = Infragistics.Win.UltraWinTabs.TabStyle.VisualStudio
        DockAreaPane1.DockedBefore = New System.Guid("d203b938-4061-4a74-9c4f-5852e9900c27")
        DockAreaPane1.FloatingLocation = New System.Drawing.Point(101, 257)
        DockableControlPane1.Control = Me.pnlPreview
        DockableControlPane1.FlyoutSize = New System.Drawing.Size(177, -1)
        DockableControlPane1.OriginalControlBounds = New System.Drawing.Rectangle(128, 40, 184, 264)
        DockableControlPane1.Pinned = False
        DockableControlPane1.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        Appearance11.Image = 18
        DockableControlPane1.Settings.TabAppearance = Appearance11
        DockableControlPane1.Size = New System.Drawing.Size(177, 317)
        DockableControlPane1.Text = "Image Preview"
        DockableControlPane1.TextTab = "Image Preview"
        DockAreaPane1.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane1})
        DockAreaPane1.Size = New System.Drawing.Size(177, 499)
        DockAreaPane2.DockedBefore = New System.Guid("0d36a6d5-1fa9-4df8-9125-3cf8bce30902")
        DockAreaPane2.FloatingLocation = New System.Drawing.Point(101, 257)
        DockableControlPane2.Control = Me.pnlDigi
        DockableControlPane2.MinimumSize = New System.Drawing.Size(190, 250)
        DockableControlPane2.OriginalControlBounds = New System.Drawing.Rectangle(120, 104, 192, 232)
        DockableControlPane2.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowMaximize = Infragistics.Win.DefaultableBoolean.[False]
        DockableControlPane2.Settings.AllowMinimize = Infragistics.Win.DefaultableBoolean.[False]
        Appearance12.Image = 13
        DockableControlPane2.Settings.TabAppearance = Appearance12
        DockableControlPane2.Size = New System.Drawing.Size(190, 241)
        DockableControlPane2.Text = "Digital Panel"
        DockableControlPane2.TextTab = "Digital Panel"
        DockableControlPane3.Control = Me.Toolbox
        DockableControlPane3.OriginalControlBounds = New System.Drawing.Rectangle(448, 0, 120, 382)
        DockableControlPane3.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        Appearance13.Image = 23
        DockableControlPane3.Settings.TabAppearance = Appearance13
        DockableControlPane3.Size = New System.Drawing.Size(190, 403)
        DockableControlPane3.Text = "Toolbox"
        DockableControlPane3.TextTab = "Toolbox"
        DockAreaPane2.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane2, DockableControlPane3})
        DockAreaPane2.SelectedTabIndex = 1
        DockAreaPane2.Size = New System.Drawing.Size(190, 652)
        DockAreaPane3.DockedBefore = New System.Guid("83849fe6-96e3-4f84-96bc-0f276d626b36")
        DockAreaPane3.FloatingLocation = New System.Drawing.Point(101, 257)
        DockAreaPane3.Size = New System.Drawing.Size(125, 382)
        DockAreaPane4.DockedBefore = New System.Guid("159b46e7-3759-48dd-885f-2430facc16f4")
        DockAreaPane4.FloatingLocation = New System.Drawing.Point(315, 242)
        DockAreaPane4.Size = New System.Drawing.Size(166, 306)
        DockAreaPane5.DockedBefore = New System.Guid("61d8391a-119c-420f-9670-7a3a2c0b5431")
        DockAreaPane5.FloatingLocation = New System.Drawing.Point(729, 225)
        DockAreaPane5.Size = New System.Drawing.Size(117, 70)
        DockAreaPane6.DockedBefore = New System.Guid("1dfcabae-be2c-48e2-b959-aa77212f884e")
        DockAreaPane6.FloatingLocation = New System.Drawing.Point(250, 168)
        DockAreaPane6.Size = New System.Drawing.Size(190, 249)
        DockAreaPane7.FloatingLocation = New System.Drawing.Point(729, 225)
        DockableControlPane4.Control = Me.pnlInfo
        DockableControlPane4.OriginalControlBounds = New System.Drawing.Rectangle(96, 128, 200, 100)
        DockableControlPane4.Settings.AllowClose = Infragistics.Win.DefaultableBoolean.[False]
        Appearance14.Image = 8
        DockableControlPane4.Settings.TabAppearance = Appearance14
        DockableControlPane4.Size = New System.Drawing.Size(170, 78)
        DockableControlPane4.Text = "Object Info"
        DockableControlPane4.TextTab = "Object Info"
        DockAreaPane7.Panes.AddRange(New Infragistics.Win.UltraWinDock.DockablePaneBase() {DockableControlPane4})
        DockAreaPane7.Size = New System.Drawing.Size(586, 14)
        Me.UltraDockManager1.DockAreas.AddRange(New Infragistics.Win.UltraWinDock.DockAreaPane() {DockAreaPane1, DockAreaPane2, DockAreaPane3, DockAreaPane4, DockAreaPane5, DockAreaPane6, DockAreaPane7})
        Me.UltraDockManager1.HostControl = Me
        Me.UltraDockManager1.ImageList = Me.imglistToolBar
        Me.UltraDockManager1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UltraDockManager1.ShowCloseButton = False
        Appearance15.BackColor = System.Drawing.Color.Gray
        Appearance15.BackColor2 = System.Drawing.Color.White
        Appearance15.BackGradientStyle = Infragistics.Win.GradientStyle.Horizontal
        Me.UltraDockManager1.SplitterBarAppearance = Appearance15
        Me.UltraDockManager1.SplitterBarWidth = 7
        '
        '_frmMainUnpinnedTabAreaLeft
        '
        Me._frmMainUnpinnedTabAreaLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me._frmMainUnpinnedTabAreaLeft.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaLeft.Location = New System.Drawing.Point(0, 50)
        Me._frmMainUnpinnedTabAreaLeft.Name = "_frmMainUnpinnedTabAreaLeft"
        Me._frmMainUnpinnedTabAreaLeft.Owner = Me.UltraDockManager1
        Me._frmMainUnpinnedTabAreaLeft.Size = New System.Drawing.Size(0, 652)
        Me._frmMainUnpinnedTabAreaLeft.TabIndex = 5
        '
        '_frmMainUnpinnedTabAreaRight
        '
        Me._frmMainUnpinnedTabAreaRight.Dock = System.Windows.Forms.DockStyle.Right
        Me._frmMainUnpinnedTabAreaRight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaRight.Location = New System.Drawing.Point(783, 50)
        Me._frmMainUnpinnedTabAreaRight.Name = "_frmMainUnpinnedTabAreaRight"
        Me._frmMainUnpinnedTabAreaRight.Owner = Me.UltraDockManager1
        Me._frmMainUnpinnedTabAreaRight.Size = New System.Drawing.Size(21, 652)
        Me._frmMainUnpinnedTabAreaRight.TabIndex = 6
        '
        '_frmMainUnpinnedTabAreaTop
        '
        Me._frmMainUnpinnedTabAreaTop.Dock = System.Windows.Forms.DockStyle.Top
        Me._frmMainUnpinnedTabAreaTop.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaTop.Location = New System.Drawing.Point(0, 50)
        Me._frmMainUnpinnedTabAreaTop.Name = "_frmMainUnpinnedTabAreaTop"
        Me._frmMainUnpinnedTabAreaTop.Owner = Me.UltraDockManager1
        Me._frmMainUnpinnedTabAreaTop.Size = New System.Drawing.Size(783, 0)
        Me._frmMainUnpinnedTabAreaTop.TabIndex = 7
        '
        '_frmMainUnpinnedTabAreaBottom
        '
        Me._frmMainUnpinnedTabAreaBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._frmMainUnpinnedTabAreaBottom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainUnpinnedTabAreaBottom.Location = New System.Drawing.Point(0, 702)
        Me._frmMainUnpinnedTabAreaBottom.Name = "_frmMainUnpinnedTabAreaBottom"
        Me._frmMainUnpinnedTabAreaBottom.Owner = Me.UltraDockManager1
        Me._frmMainUnpinnedTabAreaBottom.Size = New System.Drawing.Size(783, 0)
        Me._frmMainUnpinnedTabAreaBottom.TabIndex = 8
        '
        '_frmMainAutoHideControl
        '
        Me._frmMainAutoHideControl.Controls.Add(Me.DockableWindow1)
        Me._frmMainAutoHideControl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._frmMainAutoHideControl.Location = New System.Drawing.Point(719, 52)
        Me._frmMainAutoHideControl.Name = "_frmMainAutoHideControl"
        Me._frmMainAutoHideControl.Owner = Me.UltraDockManager1
        Me._frmMainAutoHideControl.Size = New System.Drawing.Size(64, 671)
        Me._frmMainAutoHideControl.TabIndex = 9
        '
        'DockableWindow1
        '
        Me.DockableWindow1.Controls.Add(Me.pnlPreview)
        Me.DockableWindow1.Location = New System.Drawing.Point(7, 0)
        Me.DockableWindow1.Name = "DockableWindow1"
        Me.DockableWindow1.Owner = Me.UltraDockManager1
        Me.DockableWindow1.Size = New System.Drawing.Size(177, 671)
        Me.DockableWindow1.TabIndex = 0
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem2, Me.MenuItem4})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.MenuItem9, Me.mnuRecFile1, Me.mnuRecFile2, Me.mnuRecFile3, Me.mnuRecFile4, Me.MenuItem10, Me.mnuExit})
        Me.MenuItem1.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Text = "&New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Text = "&Open..."
        '
        'mnuSave
        '
        Me.mnuSave.Index = 2
        Me.mnuSave.Text = "&Save..."
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.Index = 3
        Me.mnuSaveAs.Text = "Save &As..."
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 4
        Me.MenuItem9.Text = "-"
        '
        'mnuRecFile1
        '
        Me.mnuRecFile1.Index = 5
        Me.mnuRecFile1.Text = "&1 "
        '
        'mnuRecFile2
        '
        Me.mnuRecFile2.Index = 6
        Me.mnuRecFile2.Text = "&2 "
        '
        'mnuRecFile3
        '
        Me.mnuRecFile3.Index = 7
        Me.mnuRecFile3.Text = "&3 "
        '
        'mnuRecFile4
        '
        Me.mnuRecFile4.Index = 8
        Me.mnuRecFile4.Text = "&4"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 9
        Me.MenuItem10.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 10
        Me.mnuExit.Text = "&Exit"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuUndo, Me.mnuRedo, Me.MenuItem8, Me.mnuDelete, Me.MenuItem7, Me.mnuProperties})
        Me.MenuItem2.Text = "&Edit"
        '
        'mnuUndo
        '
        Me.mnuUndo.Index = 0
        Me.mnuUndo.Shortcut = System.Windows.Forms.Shortcut.CtrlZ
        Me.mnuUndo.Text = "&Undo"
        '
        'mnuRedo
        '
        Me.mnuRedo.Index = 1
        Me.mnuRedo.Shortcut = System.Windows.Forms.Shortcut.CtrlY
        Me.mnuRedo.Text = "&Redo"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 2
        Me.MenuItem8.Text = "-"
        '
        'mnuDelete
        '
        Me.mnuDelete.Index = 3
        Me.mnuDelete.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.mnuDelete.Text = "&Delete"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 4
        Me.MenuItem7.Text = "-"
        '
        'mnuProperties
        '
        Me.mnuProperties.Index = 5
        Me.mnuProperties.Shortcut = System.Windows.Forms.Shortcut.F4
        Me.mnuProperties.Text = "&Properties"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbout, Me.mnuHelpCont, Me.MenuItem3, Me.mnuWizard})
        Me.MenuItem4.Text = "&Help"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 0
        Me.mnuAbout.Text = "&About..."
        '
        'mnuHelpCont
        '
        Me.mnuHelpCont.Index = 1
        Me.mnuHelpCont.Text = "&Contents"
        '
        'MenuItem3
        '
        Me.MenuItem3.Index = 2
        Me.MenuItem3.Text = "-"
        '
        'mnuWizard
        '
        Me.mnuWizard.Checked = True
        Me.mnuWizard.Index = 3
        Me.mnuWizard.Text = "&Show Wizard at Startup"
        '
        'WindowDockingArea1
        '
        Me.WindowDockingArea1.Dock = System.Windows.Forms.DockStyle.Right
        Me.WindowDockingArea1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea1.Location = New System.Drawing.Point(0, 52)
        Me.WindowDockingArea1.Name = "WindowDockingArea1"
        Me.WindowDockingArea1.Owner = Me.UltraDockManager1
        Me.WindowDockingArea1.Size = New System.Drawing.Size(184, 499)
        Me.WindowDockingArea1.TabIndex = 0
        '
        'DockableWindow3
        '
        Me.DockableWindow3.Controls.Add(Me.pnlDigi)
        Me.DockableWindow3.Location = New System.Drawing.Point(0, 0)
        Me.DockableWindow3.Name = "DockableWindow3"
        Me.DockableWindow3.Owner = Me.UltraDockManager1
        Me.DockableWindow3.Size = New System.Drawing.Size(190, 250)
        Me.DockableWindow3.TabIndex = 0
        '
        'DockableWindow4
        '
        Me.DockableWindow4.Controls.Add(Me.Toolbox)
        Me.DockableWindow4.Location = New System.Drawing.Point(0, 257)
        Me.DockableWindow4.Name = "DockableWindow4"
        Me.DockableWindow4.Owner = Me.UltraDockManager1
        Me.DockableWindow4.Size = New System.Drawing.Size(190, 395)
        Me.DockableWindow4.TabIndex = 0
        '
        'DockableWindow2
        '
        Me.DockableWindow2.Controls.Add(Me.pnlInfo)
        Me.DockableWindow2.Location = New System.Drawing.Point(0, 7)
        Me.DockableWindow2.Name = "DockableWindow2"
        Me.DockableWindow2.Owner = Me.UltraDockManager1
        Me.DockableWindow2.Size = New System.Drawing.Size(586, 14)
        Me.DockableWindow2.TabIndex = 0
        '
        'WindowDockingArea2
        '
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow3)
        Me.WindowDockingArea2.Controls.Add(Me.DockableWindow4)
        Me.WindowDockingArea2.Dock = System.Windows.Forms.DockStyle.Left
        Me.WindowDockingArea2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea2.Location = New System.Drawing.Point(0, 50)
        Me.WindowDockingArea2.Name = "WindowDockingArea2"
        Me.WindowDockingArea2.Owner = Me.UltraDockManager1
        Me.WindowDockingArea2.Size = New System.Drawing.Size(197, 652)
        Me.WindowDockingArea2.TabIndex = 16
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 100
        Me.ToolTip1.AutoPopDelay = 5000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.ReshowDelay = 20
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'WindowDockingArea4
        '
        Me.WindowDockingArea4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea4.Location = New System.Drawing.Point(4, 4)
        Me.WindowDockingArea4.Name = "WindowDockingArea4"
        Me.WindowDockingArea4.Owner = Me.UltraDockManager1
        Me.WindowDockingArea4.Size = New System.Drawing.Size(125, 382)
        Me.WindowDockingArea4.TabIndex = 0
        '
        'WindowDockingArea3
        '
        Me.WindowDockingArea3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea3.Location = New System.Drawing.Point(184, 474)
        Me.WindowDockingArea3.Name = "WindowDockingArea3"
        Me.WindowDockingArea3.Owner = Me.UltraDockManager1
        Me.WindowDockingArea3.Size = New System.Drawing.Size(166, 306)
        Me.WindowDockingArea3.TabIndex = 14
        '
        'WindowDockingArea5
        '
        Me.WindowDockingArea5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea5.Location = New System.Drawing.Point(4, 4)
        Me.WindowDockingArea5.Name = "WindowDockingArea5"
        Me.WindowDockingArea5.Owner = Me.UltraDockManager1
        Me.WindowDockingArea5.Size = New System.Drawing.Size(117, 70)
        Me.WindowDockingArea5.TabIndex = 0
        '
        'WindowDockingArea7
        '
        Me.WindowDockingArea7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WindowDockingArea7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea7.Location = New System.Drawing.Point(603, 52)
        Me.WindowDockingArea7.Name = "WindowDockingArea7"
        Me.WindowDockingArea7.Owner = Me.UltraDockManager1
        Me.WindowDockingArea7.Size = New System.Drawing.Size(190, 249)
        Me.WindowDockingArea7.TabIndex = 19
        '
        'tmrMotor
        '
        Me.tmrMotor.Interval = 400
        '
        'WindowDockingArea8
        '
        Me.WindowDockingArea8.Controls.Add(Me.DockableWindow2)
        Me.WindowDockingArea8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WindowDockingArea8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WindowDockingArea8.Location = New System.Drawing.Point(197, 681)
        Me.WindowDockingArea8.Name = "WindowDockingArea8"
        Me.WindowDockingArea8.Owner = Me.UltraDockManager1
        Me.WindowDockingArea8.Size = New System.Drawing.Size(586, 21)
        Me.WindowDockingArea8.TabIndex = 21
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.SynchronizingObject = Me
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(804, 725)
        Me.Controls.Add(Me._frmMainAutoHideControl)
        Me.Controls.Add(Me.frmMain_Fill_Panel)
        Me.Controls.Add(Me.WindowDockingArea8)
        Me.Controls.Add(Me.WindowDockingArea2)
        Me.Controls.Add(Me.WindowDockingArea1)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaTop)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaBottom)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaLeft)
        Me.Controls.Add(Me._frmMainUnpinnedTabAreaRight)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Left)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Right)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Bottom)
        Me.Controls.Add(Me.statBar)
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.pnlPreview.ResumeLayout(False)
        Me.pnlDigi.ResumeLayout(False)
        Me.grpInputs.ResumeLayout(False)
        Me.grpMotors.ResumeLayout(False)
        Me.grpOutputs.ResumeLayout(False)
        CType(Me.Toolbox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInfo.ResumeLayout(False)
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmMain_Fill_Panel.ResumeLayout(False)
        CType(Me.AxAnimation1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UltraDockManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me._frmMainAutoHideControl.ResumeLayout(False)
        Me.DockableWindow1.ResumeLayout(False)
        Me.DockableWindow3.ResumeLayout(False)
        Me.DockableWindow4.ResumeLayout(False)
        Me.DockableWindow2.ResumeLayout(False)
        Me.WindowDockingArea2.ResumeLayout(False)
        Me.WindowDockingArea8.ResumeLayout(False)
        CType(Me.Timer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
