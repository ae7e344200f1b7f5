Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusBar
    Friend WithEvents ILTool As System.Windows.Forms.ImageList
    Friend WithEvents ToolBarButton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton7 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRefresh As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbUninstall As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbExit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbView As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents CMView As System.Windows.Forms.ContextMenu
    Friend WithEvents menuLarge As UltimateMenus.KunalMenuItem
    Friend WithEvents menuList As UltimateMenus.KunalMenuItem
    Friend WithEvents menuReport As UltimateMenus.KunalMenuItem
    Friend WithEvents ILListView32 As System.Windows.Forms.ImageList
    Friend WithEvents ILListView As System.Windows.Forms.ImageList
    Friend WithEvents AcclExplorerBar1 As vbAccelerator.Components.Controls.acclExplorerBar
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblProCount As System.Windows.Forms.Label
    Friend WithEvents livUninstaller As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ILBar As System.Windows.Forms.ImageList
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents picSearch As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents tbbDetails As System.Windows.Forms.ToolBarButton
    Friend WithEvents CMRightKey As System.Windows.Forms.ContextMenu
    Friend WithEvents MenuUninstall As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuDetails As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem2 As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuView As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuRLarge As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuRList As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuRReport As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuRefresh As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem3 As UltimateMenus.KunalMenuItem
    Friend WithEvents tbbBackupReg As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbRestoreRegistry As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolBarButton5 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbDel As System.Windows.Forms.ToolBarButton
    Friend WithEvents MenuDelete As UltimateMenus.KunalMenuItem
    Friend WithEvents MenuItem1 As UltimateMenus.KunalMenuItem

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.ToolBar1 = New System.Windows.Forms.ToolBar()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.tbbRefresh = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton()
        Me.tbbUninstall = New System.Windows.Forms.ToolBarButton()
        Me.tbbDel = New System.Windows.Forms.ToolBarButton()
        Me.tbbDetails = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton()
        Me.tbbView = New System.Windows.Forms.ToolBarButton()
        Me.CMView = New System.Windows.Forms.ContextMenu()
        Me.menuLarge = New UltimateMenus.KunalMenuItem()
        Me.menuList = New UltimateMenus.KunalMenuItem()
        Me.menuReport = New UltimateMenus.KunalMenuItem()
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton()
        Me.tbbBackupReg = New System.Windows.Forms.ToolBarButton()
        Me.tbbRestoreRegistry = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton()
        Me.tbbExit = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton()
        Me.ILTool = New System.Windows.Forms.ImageList(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusBar()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picSearch = New System.Windows.Forms.PictureBox()
        Me.txtFileName = New System.Windows.Forms.TextBox()
        Me.livUninstaller = New System.Windows.Forms.ListView()
        Me.CHName = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.CMRightKey = New System.Windows.Forms.ContextMenu()
        Me.MenuUninstall = New UltimateMenus.KunalMenuItem()
        Me.MenuDelete = New UltimateMenus.KunalMenuItem()
        Me.MenuItem1 = New UltimateMenus.KunalMenuItem()
        Me.MenuDetails = New UltimateMenus.KunalMenuItem()
        Me.MenuItem2 = New UltimateMenus.KunalMenuItem()
        Me.MenuView = New UltimateMenus.KunalMenuItem()
        Me.MenuRLarge = New UltimateMenus.KunalMenuItem()
        Me.MenuRList = New UltimateMenus.KunalMenuItem()
        Me.MenuRReport = New UltimateMenus.KunalMenuItem()
        Me.MenuItem3 = New UltimateMenus.KunalMenuItem()
        Me.MenuRefresh = New UltimateMenus.KunalMenuItem()
        Me.ILListView32 = New System.Windows.Forms.ImageList(Me.components)
        Me.ILListView = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblProCount = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.AcclExplorerBar1 = New vbAccelerator.Components.Controls.acclExplorerBar()
        Me.ILBar = New System.Windows.Forms.ImageList(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar1
        '
        Me.ToolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.ToolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.ToolBarButton1, Me.tbbRefresh, Me.ToolBarButton3, Me.tbbUninstall, Me.tbbDel, Me.tbbDetails, Me.ToolBarButton7, Me.tbbView, Me.ToolBarButton2, Me.tbbBackupReg, Me.tbbRestoreRegistry, Me.ToolBarButton4, Me.tbbExit, Me.ToolBarButton5})
        Me.ToolBar1.ButtonSize = New System.Drawing.Size(90, 40)
        Me.ToolBar1.ContextMenu = Me.CMView
        Me.ToolBar1.DropDownArrows = True
        Me.ToolBar1.ImageList = Me.ILTool
        Me.ToolBar1.Location = New System.Drawing.Point(0, 0)
        Me.ToolBar1.Name = "ToolBar1"
        Me.ToolBar1.ShowToolTips = True
        Me.ToolBar1.Size = New System.Drawing.Size(736, 46)
        Me.ToolBar1.TabIndex = 4
        Me.ToolBar1.Wrappable = False
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbRefresh
        '
        Me.tbbRefresh.ImageIndex = 0
        Me.tbbRefresh.Text = "Refresh"
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbUninstall
        '
        Me.tbbUninstall.ImageIndex = 1
        Me.tbbUninstall.Text = "Uninstall"
        '
        'tbbDel
        '
        Me.tbbDel.ImageIndex = 2
        Me.tbbDel.Text = "Delete"
        '
        'tbbDetails
        '
        Me.tbbDetails.ImageIndex = 3
        Me.tbbDetails.Text = "Details"
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbView
        '
        Me.tbbView.DropDownMenu = Me.CMView
        Me.tbbView.ImageIndex = 4
        Me.tbbView.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbView.Text = " View"
        '
        'CMView
        '
        Me.CMView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.menuLarge, Me.menuList, Me.menuReport})
        '
        'menuLarge
        '
        Me.menuLarge.Checked = True
        Me.menuLarge.CheckedImageIndex = 0
        Me.menuLarge.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuLarge.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuLarge.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuLarge.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuLarge.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.menuLarge.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuLarge.FillMenuBarItem = False
        Me.menuLarge.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.menuLarge.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.menuLarge.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuLarge.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuLarge.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuLarge.IconShadowColor = System.Drawing.Color.Gray
        Me.menuLarge.ImageIndex = 0
        Me.menuLarge.Index = 0
        Me.menuLarge.MakeCheckedMenuItemIconTransparent = False
        Me.menuLarge.MakeTransparentIcon = False
        Me.menuLarge.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuLarge.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuLarge.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.menuLarge.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuLarge.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuLarge.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuLarge.OwnerDraw = True
        Me.menuLarge.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.menuLarge.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.menuLarge.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.menuLarge.RadioCheck = True
        Me.menuLarge.ShowBorderAroundMenuBar = False
        Me.menuLarge.ShowHiliteOverSideBar = False
        Me.menuLarge.ShowShadowUnderMenuBar = True
        Me.menuLarge.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuLarge.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.menuLarge.Text = "Large Icons"
        '
        'menuList
        '
        Me.menuList.CheckedImageIndex = 0
        Me.menuList.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuList.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuList.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuList.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuList.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.menuList.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuList.FillMenuBarItem = False
        Me.menuList.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.menuList.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.menuList.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuList.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuList.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuList.IconShadowColor = System.Drawing.Color.Gray
        Me.menuList.ImageIndex = 0
        Me.menuList.Index = 1
        Me.menuList.MakeCheckedMenuItemIconTransparent = False
        Me.menuList.MakeTransparentIcon = False
        Me.menuList.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuList.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuList.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.menuList.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuList.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuList.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuList.OwnerDraw = True
        Me.menuList.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.menuList.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.menuList.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.menuList.RadioCheck = True
        Me.menuList.ShowBorderAroundMenuBar = False
        Me.menuList.ShowHiliteOverSideBar = False
        Me.menuList.ShowShadowUnderMenuBar = True
        Me.menuList.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuList.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.menuList.Text = "List"
        '
        'menuReport
        '
        Me.menuReport.CheckedImageIndex = 0
        Me.menuReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.menuReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.menuReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.menuReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.menuReport.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.menuReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.menuReport.FillMenuBarItem = False
        Me.menuReport.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.menuReport.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.menuReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.menuReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.menuReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuReport.IconShadowColor = System.Drawing.Color.Gray
        Me.menuReport.ImageIndex = 0
        Me.menuReport.Index = 2
        Me.menuReport.MakeCheckedMenuItemIconTransparent = False
        Me.menuReport.MakeTransparentIcon = False
        Me.menuReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.menuReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.menuReport.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.menuReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.menuReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.menuReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.menuReport.OwnerDraw = True
        Me.menuReport.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.menuReport.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.menuReport.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.menuReport.RadioCheck = True
        Me.menuReport.ShowBorderAroundMenuBar = False
        Me.menuReport.ShowHiliteOverSideBar = False
        Me.menuReport.ShowShadowUnderMenuBar = True
        Me.menuReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.menuReport.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.menuReport.Text = "Report"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbBackupReg
        '
        Me.tbbBackupReg.ImageIndex = 5
        Me.tbbBackupReg.Text = "Backup Registry"
        '
        'tbbRestoreRegistry
        '
        Me.tbbRestoreRegistry.ImageIndex = 6
        Me.tbbRestoreRegistry.Text = "Restore Registry"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbExit
        '
        Me.tbbExit.ImageIndex = 7
        Me.tbbExit.Text = " Exit"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ILTool
        '
        Me.ILTool.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILTool.ImageSize = New System.Drawing.Size(24, 24)
        Me.ILTool.ImageStream = CType(resources.GetObject("ILTool.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILTool.TransparentColor = System.Drawing.Color.Transparent
        '
        'StatusBar1
        '
        Me.StatusBar1.Location = New System.Drawing.Point(0, 440)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(736, 22)
        Me.StatusBar1.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel1)
        Me.Panel3.Controls.Add(Me.livUninstaller)
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.Splitter1)
        Me.Panel3.Controls.Add(Me.AcclExplorerBar1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.DockPadding.Bottom = 5
        Me.Panel3.DockPadding.Left = 5
        Me.Panel3.DockPadding.Right = 5
        Me.Panel3.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Panel3.Location = New System.Drawing.Point(0, 46)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(736, 394)
        Me.Panel3.TabIndex = 8
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Panel1.Controls.Add(Me.picSearch)
        Me.Panel1.Controls.Add(Me.txtFileName)
        Me.Panel1.Location = New System.Drawing.Point(19, 115)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(172, 37)
        Me.Panel1.TabIndex = 4
        '
        'picSearch
        '
        Me.picSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picSearch.Image = CType(resources.GetObject("picSearch.Image"), System.Drawing.Image)
        Me.picSearch.Location = New System.Drawing.Point(137, 6)
        Me.picSearch.Name = "picSearch"
        Me.picSearch.Size = New System.Drawing.Size(24, 24)
        Me.picSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSearch.TabIndex = 4
        Me.picSearch.TabStop = False
        '
        'txtFileName
        '
        Me.txtFileName.Location = New System.Drawing.Point(11, 8)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(115, 21)
        Me.txtFileName.TabIndex = 3
        Me.txtFileName.Text = ""
        '
        'livUninstaller
        '
        Me.livUninstaller.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHName, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader1})
        Me.livUninstaller.ContextMenu = Me.CMRightKey
        Me.livUninstaller.Dock = System.Windows.Forms.DockStyle.Fill
        Me.livUninstaller.FullRowSelect = True
        Me.livUninstaller.HideSelection = False
        Me.livUninstaller.LargeImageList = Me.ILListView32
        Me.livUninstaller.Location = New System.Drawing.Point(228, 25)
        Me.livUninstaller.MultiSelect = False
        Me.livUninstaller.Name = "livUninstaller"
        Me.livUninstaller.Size = New System.Drawing.Size(503, 364)
        Me.livUninstaller.SmallImageList = Me.ILListView
        Me.livUninstaller.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.livUninstaller.TabIndex = 3
        '
        'CHName
        '
        Me.CHName.Text = "Name"
        Me.CHName.Width = 300
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Est.Size(MB)"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 75
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Installed Date"
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Uninstalled String"
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "SubKeyName"
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Installed Location"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "FileName"
        '
        'CMRightKey
        '
        Me.CMRightKey.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuUninstall, Me.MenuDelete, Me.MenuItem1, Me.MenuDetails, Me.MenuItem2, Me.MenuView, Me.MenuItem3, Me.MenuRefresh})
        '
        'MenuUninstall
        '
        Me.MenuUninstall.CheckedImageIndex = 0
        Me.MenuUninstall.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuUninstall.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuUninstall.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuUninstall.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuUninstall.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuUninstall.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuUninstall.FillMenuBarItem = False
        Me.MenuUninstall.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuUninstall.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuUninstall.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuUninstall.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuUninstall.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuUninstall.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuUninstall.Image = CType(resources.GetObject("MenuUninstall.Image"), System.Drawing.Image)
        Me.MenuUninstall.ImageIndex = 0
        Me.MenuUninstall.Index = 0
        Me.MenuUninstall.MakeCheckedMenuItemIconTransparent = False
        Me.MenuUninstall.MakeTransparentIcon = False
        Me.MenuUninstall.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuUninstall.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuUninstall.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuUninstall.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuUninstall.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuUninstall.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuUninstall.OwnerDraw = True
        Me.MenuUninstall.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuUninstall.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuUninstall.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuUninstall.Shortcut = System.Windows.Forms.Shortcut.Del
        Me.MenuUninstall.ShowBorderAroundMenuBar = False
        Me.MenuUninstall.ShowHiliteOverSideBar = False
        Me.MenuUninstall.ShowShadowUnderMenuBar = True
        Me.MenuUninstall.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuUninstall.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuUninstall.Text = "Uninstall"
        '
        'MenuDelete
        '
        Me.MenuDelete.CheckedImageIndex = 0
        Me.MenuDelete.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuDelete.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuDelete.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuDelete.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuDelete.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuDelete.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuDelete.FillMenuBarItem = False
        Me.MenuDelete.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuDelete.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuDelete.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuDelete.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuDelete.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuDelete.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuDelete.Image = CType(resources.GetObject("MenuDelete.Image"), System.Drawing.Image)
        Me.MenuDelete.ImageIndex = 0
        Me.MenuDelete.Index = 1
        Me.MenuDelete.MakeCheckedMenuItemIconTransparent = False
        Me.MenuDelete.MakeTransparentIcon = False
        Me.MenuDelete.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuDelete.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuDelete.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuDelete.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuDelete.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuDelete.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuDelete.OwnerDraw = True
        Me.MenuDelete.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuDelete.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuDelete.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuDelete.Shortcut = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Shortcut)
        Me.MenuDelete.ShowBorderAroundMenuBar = False
        Me.MenuDelete.ShowHiliteOverSideBar = False
        Me.MenuDelete.ShowShadowUnderMenuBar = True
        Me.MenuDelete.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuDelete.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuDelete.Text = "Delete"
        '
        'MenuItem1
        '
        Me.MenuItem1.CheckedImageIndex = 0
        Me.MenuItem1.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem1.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem1.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem1.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem1.FillMenuBarItem = False
        Me.MenuItem1.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem1.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuItem1.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem1.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem1.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem1.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem1.ImageIndex = 0
        Me.MenuItem1.Index = 2
        Me.MenuItem1.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem1.MakeTransparentIcon = False
        Me.MenuItem1.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem1.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuItem1.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem1.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem1.OwnerDraw = True
        Me.MenuItem1.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuItem1.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuItem1.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuItem1.ShowBorderAroundMenuBar = False
        Me.MenuItem1.ShowHiliteOverSideBar = False
        Me.MenuItem1.ShowShadowUnderMenuBar = True
        Me.MenuItem1.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem1.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuItem1.Text = "-"
        '
        'MenuDetails
        '
        Me.MenuDetails.CheckedImageIndex = 0
        Me.MenuDetails.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuDetails.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuDetails.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuDetails.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuDetails.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuDetails.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuDetails.FillMenuBarItem = False
        Me.MenuDetails.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuDetails.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuDetails.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuDetails.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuDetails.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuDetails.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuDetails.Image = CType(resources.GetObject("MenuDetails.Image"), System.Drawing.Image)
        Me.MenuDetails.ImageIndex = 0
        Me.MenuDetails.Index = 3
        Me.MenuDetails.MakeCheckedMenuItemIconTransparent = False
        Me.MenuDetails.MakeTransparentIcon = False
        Me.MenuDetails.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuDetails.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuDetails.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuDetails.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuDetails.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuDetails.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuDetails.OwnerDraw = True
        Me.MenuDetails.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuDetails.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuDetails.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuDetails.ShowBorderAroundMenuBar = False
        Me.MenuDetails.ShowHiliteOverSideBar = False
        Me.MenuDetails.ShowShadowUnderMenuBar = True
        Me.MenuDetails.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuDetails.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuDetails.Text = "Details"
        '
        'MenuItem2
        '
        Me.MenuItem2.CheckedImageIndex = 0
        Me.MenuItem2.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem2.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem2.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem2.FillMenuBarItem = False
        Me.MenuItem2.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem2.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuItem2.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem2.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem2.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem2.ImageIndex = 0
        Me.MenuItem2.Index = 4
        Me.MenuItem2.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem2.MakeTransparentIcon = False
        Me.MenuItem2.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem2.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuItem2.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem2.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem2.OwnerDraw = True
        Me.MenuItem2.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuItem2.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuItem2.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuItem2.ShowBorderAroundMenuBar = False
        Me.MenuItem2.ShowHiliteOverSideBar = False
        Me.MenuItem2.ShowShadowUnderMenuBar = True
        Me.MenuItem2.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem2.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuItem2.Text = "-"
        '
        'MenuView
        '
        Me.MenuView.CheckedImageIndex = 0
        Me.MenuView.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuView.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuView.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuView.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuView.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuView.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuView.FillMenuBarItem = False
        Me.MenuView.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuView.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuView.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuView.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuView.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuView.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuView.Image = CType(resources.GetObject("MenuView.Image"), System.Drawing.Image)
        Me.MenuView.ImageIndex = 0
        Me.MenuView.Index = 5
        Me.MenuView.MakeCheckedMenuItemIconTransparent = False
        Me.MenuView.MakeTransparentIcon = False
        Me.MenuView.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuView.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuView.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuView.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuView.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuView.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuRLarge, Me.MenuRList, Me.MenuRReport})
        Me.MenuView.OwnerDraw = True
        Me.MenuView.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuView.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuView.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuView.ShowBorderAroundMenuBar = False
        Me.MenuView.ShowHiliteOverSideBar = False
        Me.MenuView.ShowShadowUnderMenuBar = True
        Me.MenuView.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuView.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuView.Text = "View"
        '
        'MenuRLarge
        '
        Me.MenuRLarge.Checked = True
        Me.MenuRLarge.CheckedImageIndex = 0
        Me.MenuRLarge.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuRLarge.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuRLarge.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuRLarge.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuRLarge.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuRLarge.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuRLarge.FillMenuBarItem = False
        Me.MenuRLarge.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuRLarge.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuRLarge.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuRLarge.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuRLarge.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRLarge.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuRLarge.ImageIndex = 0
        Me.MenuRLarge.Index = 0
        Me.MenuRLarge.MakeCheckedMenuItemIconTransparent = False
        Me.MenuRLarge.MakeTransparentIcon = False
        Me.MenuRLarge.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuRLarge.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuRLarge.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuRLarge.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuRLarge.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuRLarge.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuRLarge.OwnerDraw = True
        Me.MenuRLarge.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuRLarge.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuRLarge.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuRLarge.RadioCheck = True
        Me.MenuRLarge.ShowBorderAroundMenuBar = False
        Me.MenuRLarge.ShowHiliteOverSideBar = False
        Me.MenuRLarge.ShowShadowUnderMenuBar = True
        Me.MenuRLarge.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRLarge.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuRLarge.Text = "Large Icons"
        '
        'MenuRList
        '
        Me.MenuRList.CheckedImageIndex = 0
        Me.MenuRList.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuRList.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuRList.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuRList.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuRList.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuRList.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuRList.FillMenuBarItem = False
        Me.MenuRList.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuRList.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuRList.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuRList.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuRList.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRList.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuRList.ImageIndex = 0
        Me.MenuRList.Index = 1
        Me.MenuRList.MakeCheckedMenuItemIconTransparent = False
        Me.MenuRList.MakeTransparentIcon = False
        Me.MenuRList.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuRList.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuRList.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuRList.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuRList.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuRList.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuRList.OwnerDraw = True
        Me.MenuRList.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuRList.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuRList.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuRList.RadioCheck = True
        Me.MenuRList.ShowBorderAroundMenuBar = False
        Me.MenuRList.ShowHiliteOverSideBar = False
        Me.MenuRList.ShowShadowUnderMenuBar = True
        Me.MenuRList.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRList.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuRList.Text = "List"
        '
        'MenuRReport
        '
        Me.MenuRReport.CheckedImageIndex = 0
        Me.MenuRReport.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuRReport.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuRReport.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuRReport.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuRReport.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuRReport.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuRReport.FillMenuBarItem = False
        Me.MenuRReport.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuRReport.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuRReport.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuRReport.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuRReport.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRReport.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuRReport.ImageIndex = 0
        Me.MenuRReport.Index = 2
        Me.MenuRReport.MakeCheckedMenuItemIconTransparent = False
        Me.MenuRReport.MakeTransparentIcon = False
        Me.MenuRReport.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuRReport.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuRReport.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuRReport.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuRReport.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuRReport.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuRReport.OwnerDraw = True
        Me.MenuRReport.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuRReport.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuRReport.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuRReport.RadioCheck = True
        Me.MenuRReport.ShowBorderAroundMenuBar = False
        Me.MenuRReport.ShowHiliteOverSideBar = False
        Me.MenuRReport.ShowShadowUnderMenuBar = True
        Me.MenuRReport.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRReport.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuRReport.Text = "Report"
        '
        'MenuItem3
        '
        Me.MenuItem3.CheckedImageIndex = 0
        Me.MenuItem3.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuItem3.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem3.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuItem3.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuItem3.FillMenuBarItem = False
        Me.MenuItem3.HighLightForeColor = System.Drawing.SystemColors.HighlightText
        Me.MenuItem3.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuItem3.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuItem3.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuItem3.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem3.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuItem3.ImageIndex = 0
        Me.MenuItem3.Index = 6
        Me.MenuItem3.MakeCheckedMenuItemIconTransparent = False
        Me.MenuItem3.MakeTransparentIcon = False
        Me.MenuItem3.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuItem3.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuItem3.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuItem3.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuItem3.OwnerDraw = True
        Me.MenuItem3.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuItem3.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuItem3.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuItem3.ShowBorderAroundMenuBar = False
        Me.MenuItem3.ShowHiliteOverSideBar = False
        Me.MenuItem3.ShowShadowUnderMenuBar = True
        Me.MenuItem3.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuItem3.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuItem3.Text = "-"
        '
        'MenuRefresh
        '
        Me.MenuRefresh.CheckedImageIndex = 0
        Me.MenuRefresh.CheckedMenuItemBackColor = System.Drawing.SystemColors.Control
        Me.MenuRefresh.CheckedMenuItemBorderColor = System.Drawing.SystemColors.Control
        Me.MenuRefresh.CheckedMenuItemDisabledBackColor = System.Drawing.Color.FromArgb(CType(CType(197, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(184, Byte), Integer))
        Me.MenuRefresh.CheckedMenuItemIconShadowColor = System.Drawing.Color.Gray
        Me.MenuRefresh.CheckedMenuItemStyle = CType(2, UltimateMenus.KunalMenuItem.CheckedMenuStyles)
        Me.MenuRefresh.CheckedMenuItemTickMarkColor = System.Drawing.SystemColors.Control
        Me.MenuRefresh.FillMenuBarItem = False
        Me.MenuRefresh.HighLightForeColor = System.Drawing.SystemColors.MenuText
        Me.MenuRefresh.HighLightScheme = CType(0, UltimateMenus.KunalMenuItem.HighLightColorDrawStyle)
        Me.MenuRefresh.HiliteGradientColor1 = System.Drawing.Color.WhiteSmoke
        Me.MenuRefresh.HiliteGradientColor2 = System.Drawing.Color.CornflowerBlue
        Me.MenuRefresh.HiLiteGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRefresh.IconShadowColor = System.Drawing.Color.Gray
        Me.MenuRefresh.Image = CType(resources.GetObject("MenuRefresh.Image"), System.Drawing.Image)
        Me.MenuRefresh.ImageIndex = 0
        Me.MenuRefresh.Index = 7
        Me.MenuRefresh.MakeCheckedMenuItemIconTransparent = False
        Me.MenuRefresh.MakeTransparentIcon = False
        Me.MenuRefresh.MenuBarItemBorderColor = System.Drawing.Color.Black
        Me.MenuRefresh.MenuBarItemFillColor = System.Drawing.SystemColors.Menu
        Me.MenuRefresh.MenuBarItemFillingStyle = CType(0, UltimateMenus.KunalMenuItem.MenuBarFillStyles)
        Me.MenuRefresh.MenuBarItemGradientColor1 = System.Drawing.SystemColors.Menu
        Me.MenuRefresh.MenuBarItemGradientColor2 = System.Drawing.SystemColors.Menu
        Me.MenuRefresh.MenuBarItemGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.MenuRefresh.OwnerDraw = True
        Me.MenuRefresh.PreDefinedHiLiteColors = CType(1, UltimateMenus.KunalMenuItem.PreDefinedHighLightColors)
        Me.MenuRefresh.PreDefinedHiLiteGradientColors = CType(0, UltimateMenus.KunalMenuItem.PreDefinedGrHighLightColors)
        Me.MenuRefresh.PreDefinedSideBarGradientColour = CType(5, UltimateMenus.KunalMenuItem.PreDefinedSideBarGradientColors)
        Me.MenuRefresh.Shortcut = System.Windows.Forms.Shortcut.F5
        Me.MenuRefresh.ShowBorderAroundMenuBar = False
        Me.MenuRefresh.ShowHiliteOverSideBar = False
        Me.MenuRefresh.ShowShadowUnderMenuBar = True
        Me.MenuRefresh.SideBarGradientStyle = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.MenuRefresh.SideBarStyle = CType(5, UltimateMenus.KunalMenuItem.SideBarDrawStyle)
        Me.MenuRefresh.Text = "Refresh"
        '
        'ILListView32
        '
        Me.ILListView32.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILListView32.ImageSize = New System.Drawing.Size(32, 32)
        Me.ILListView32.ImageStream = CType(resources.GetObject("ILListView32.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILListView32.TransparentColor = System.Drawing.Color.Transparent
        '
        'ILListView
        '
        Me.ILListView.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILListView.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILListView.ImageStream = CType(resources.GetObject("ILListView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILListView.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblProCount)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(228, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(503, 25)
        Me.Panel2.TabIndex = 2
        '
        'lblProCount
        '
        Me.lblProCount.BackColor = System.Drawing.SystemColors.Highlight
        Me.lblProCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblProCount.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.lblProCount.ForeColor = System.Drawing.SystemColors.Window
        Me.lblProCount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProCount.Location = New System.Drawing.Point(192, 0)
        Me.lblProCount.Name = "lblProCount"
        Me.lblProCount.Size = New System.Drawing.Size(311, 25)
        Me.lblProCount.TabIndex = 3
        Me.lblProCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Window
        Me.Label1.Image = CType(resources.GetObject("Label1.Image"), System.Drawing.Image)
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(192, 25)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "      Installed Programs"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Splitter1
        '
        Me.Splitter1.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Splitter1.Location = New System.Drawing.Point(225, 0)
        Me.Splitter1.MinSize = 220
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 389)
        Me.Splitter1.TabIndex = 1
        Me.Splitter1.TabStop = False
        '
        'AcclExplorerBar1
        '
        Me.AcclExplorerBar1.AnimateStateChanges = True
        Me.AcclExplorerBar1.BackColorEnd = System.Drawing.Color.Empty
        Me.AcclExplorerBar1.BackColorStart = System.Drawing.Color.Empty
        Me.AcclExplorerBar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.AcclExplorerBar1.DrawingStyle = vbAccelerator.Components.Controls.ExplorerBarDrawingStyle.Standard
        Me.AcclExplorerBar1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.AcclExplorerBar1.ImageList = Me.ILBar
        Me.AcclExplorerBar1.Location = New System.Drawing.Point(5, 0)
        Me.AcclExplorerBar1.Mode = vbAccelerator.Components.Controls.ExplorerBarMode.Accordian
        Me.AcclExplorerBar1.Name = "AcclExplorerBar1"
        Me.AcclExplorerBar1.Redraw = True
        Me.AcclExplorerBar1.ShowFocusRect = True
        Me.AcclExplorerBar1.Size = New System.Drawing.Size(220, 389)
        Me.AcclExplorerBar1.TabIndex = 0
        Me.AcclExplorerBar1.TitleImageList = Nothing
        Me.AcclExplorerBar1.ToolTip = Nothing
        '
        'ILBar
        '
        Me.ILBar.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILBar.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILBar.ImageStream = CType(resources.GetObject("ILBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ILBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(736, 462)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.ToolBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Smart Uninstaller"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
