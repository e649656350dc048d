Partial Class FrmMain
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

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    Friend WithEvents SBManager As TD.SandBar.SandBarManager
    Friend WithEvents XpTkPLeft As ptxp1102.XPTaskPanel
    Friend WithEvents Btn_About As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Exit As TD.SandBar.ButtonItem
    Friend WithEvents Btn_Help As TD.SandBar.ButtonItem
    Friend WithEvents Splitter As System.Windows.Forms.Splitter
    Friend WithEvents MnuBar As TD.SandBar.MenuBar
    Friend WithEvents Btn_Span As TD.SandBar.ButtonItem
    Friend WithEvents Btn_France As TD.SandBar.ButtonItem
    Friend WithEvents XpTskBox As ptxp1102.XPTaskBox
    Friend WithEvents Btn_Engl As TD.SandBar.ButtonItem
    Friend WithEvents StBar As System.Windows.Forms.StatusBar
    Friend WithEvents Btn_German As TD.SandBar.ButtonItem
    Friend WithEvents StBarP1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents XpLinkedLabel_2 As ptxp1102.XPLinkedLabelIcon
    Friend WithEvents StBarP2 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents StBarP3 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents XpSBarrier As ptxp1102.XPSoftBarrier
    Friend WithEvents XpBoxView As ptxp1102.XPTaskBox
    Friend WithEvents XpLinkedLabel_3 As ptxp1102.XPLinkedLabelIcon
    Friend WithEvents ToolBar As TD.SandBar.ToolBar
    Friend WithEvents XpLinkedLabel_1 As ptxp1102.XPLinkedLabelIcon

    Public WithEvents AxWebBrowser1 As AxSHDocVw.AxWebBrowser
    Friend WithEvents MnuConInhalt As TD.SandBar.ContextMenuBarItem
    Friend WithEvents MnuFavoritHilfe As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuFavoritDel As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuFavoriten As TD.SandBar.ContextMenuBarItem
    Friend WithEvents XpBoxShow As ptxp1102.XPTaskBox
    Friend WithEvents StatusBarPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MnuCon_5_3 As TD.SandBar.MenuButtonItem
    Friend WithEvents MnuCon_5_1 As TD.SandBar.MenuButtonItem
    Friend WithEvents TbpInhalt As System.Windows.Forms.TabPage
    Friend WithEvents BarDockTop As TD.SandBar.ToolBarContainer
    Friend WithEvents XpTaskInhalt As ptxp1102.XPTaskPanel
    Friend WithEvents TbInhalt As System.Windows.Forms.TabControl
    Friend WithEvents BarDockRight As TD.SandBar.ToolBarContainer
    Friend WithEvents BarDockLeft As TD.SandBar.ToolBarContainer
    Friend WithEvents TrvInhalt As System.Windows.Forms.TreeView
    Friend WithEvents BarDockBottom As TD.SandBar.ToolBarContainer
    Friend WithEvents Mnu_1 As TD.SandBar.MenuBarItem
    Friend WithEvents Mnu_1_6 As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_3 As TD.SandBar.MenuBarItem
    Friend WithEvents Mnu_3_4 As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_4 As TD.SandBar.MenuBarItem
    Friend WithEvents Mnu_4_1 As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_3_3 As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_4_3 As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_3_2 As TD.SandBar.MenuButtonItem
    Friend WithEvents Mnu_3_1 As TD.SandBar.MenuButtonItem
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmMain))
        Me.SBManager = New TD.SandBar.SandBarManager
        Me.BarDockBottom = New TD.SandBar.ToolBarContainer
        Me.BarDockLeft = New TD.SandBar.ToolBarContainer
        Me.BarDockRight = New TD.SandBar.ToolBarContainer
        Me.BarDockTop = New TD.SandBar.ToolBarContainer
        Me.MnuBar = New TD.SandBar.MenuBar
        Me.Mnu_1 = New TD.SandBar.MenuBarItem
        Me.Mnu_1_6 = New TD.SandBar.MenuButtonItem
        Me.Mnu_3 = New TD.SandBar.MenuBarItem
        Me.Mnu_3_1 = New TD.SandBar.MenuButtonItem
        Me.Mnu_3_2 = New TD.SandBar.MenuButtonItem
        Me.Mnu_3_3 = New TD.SandBar.MenuButtonItem
        Me.Mnu_3_4 = New TD.SandBar.MenuButtonItem
        Me.Mnu_4 = New TD.SandBar.MenuBarItem
        Me.Mnu_4_1 = New TD.SandBar.MenuButtonItem
        Me.Mnu_4_3 = New TD.SandBar.MenuButtonItem
        Me.MnuConInhalt = New TD.SandBar.ContextMenuBarItem
        Me.MnuCon_5_1 = New TD.SandBar.MenuButtonItem
        Me.MnuCon_5_3 = New TD.SandBar.MenuButtonItem
        Me.MnuFavoriten = New TD.SandBar.ContextMenuBarItem
        Me.MnuFavoritDel = New TD.SandBar.MenuButtonItem
        Me.MnuFavoritHilfe = New TD.SandBar.MenuButtonItem
        Me.ToolBar = New TD.SandBar.ToolBar
        Me.Btn_About = New TD.SandBar.ButtonItem
        Me.Btn_German = New TD.SandBar.ButtonItem
        Me.Btn_Engl = New TD.SandBar.ButtonItem
        Me.Btn_France = New TD.SandBar.ButtonItem
        Me.Btn_Span = New TD.SandBar.ButtonItem
        Me.Btn_Help = New TD.SandBar.ButtonItem
        Me.Btn_Exit = New TD.SandBar.ButtonItem
        Me.TrvInhalt = New System.Windows.Forms.TreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.AxWebBrowser1 = New AxSHDocVw.AxWebBrowser
        Me.StBar = New System.Windows.Forms.StatusBar
        Me.StBarP1 = New System.Windows.Forms.StatusBarPanel
        Me.StBarP2 = New System.Windows.Forms.StatusBarPanel
        Me.StBarP3 = New System.Windows.Forms.StatusBarPanel
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.XpTkPLeft = New ptxp1102.XPTaskPanel
        Me.XpBoxView = New ptxp1102.XPTaskBox
        Me.TbInhalt = New System.Windows.Forms.TabControl
        Me.TbpInhalt = New System.Windows.Forms.TabPage
        Me.XpTaskInhalt = New ptxp1102.XPTaskPanel
        Me.XpTskBox = New ptxp1102.XPTaskBox
        Me.XpLinkedLabel_3 = New ptxp1102.XPLinkedLabelIcon
        Me.XpLinkedLabel_2 = New ptxp1102.XPLinkedLabelIcon
        Me.XpLinkedLabel_1 = New ptxp1102.XPLinkedLabelIcon
        Me.Splitter = New System.Windows.Forms.Splitter
        Me.XpSBarrier = New ptxp1102.XPSoftBarrier
        Me.XpBoxShow = New ptxp1102.XPTaskBox
        Me.BarDockTop.SuspendLayout()
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StBarP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StBarP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StBarP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XpTkPLeft.SuspendLayout()
        Me.XpBoxView.SuspendLayout()
        Me.TbInhalt.SuspendLayout()
        Me.TbpInhalt.SuspendLayout()
        Me.XpTaskInhalt.SuspendLayout()
        Me.XpTskBox.SuspendLayout()
        Me.XpSBarrier.SuspendLayout()
        Me.XpBoxShow.SuspendLayout()
        Me.SuspendLayout()
        '
        'SBManager
        '
        Me.SBManager.BottomContainer = Me.BarDockBottom
        Me.SBManager.LeftContainer = Me.BarDockLeft
        Me.SBManager.OwnerForm = Me
        Me.SBManager.RightContainer = Me.BarDockRight
        Me.SBManager.TopContainer = Me.BarDockTop
        '
        'BarDockBottom
        '
        Me.BarDockBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockBottom.Location = New System.Drawing.Point(0, 606)
        Me.BarDockBottom.Manager = Me.SBManager
        Me.BarDockBottom.Name = "BarDockBottom"
        Me.BarDockBottom.Size = New System.Drawing.Size(904, 0)
        Me.BarDockBottom.TabIndex = 2
        '
        'BarDockLeft
        '
        Me.BarDockLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockLeft.Location = New System.Drawing.Point(0, 50)
        Me.BarDockLeft.Manager = Me.SBManager
        Me.BarDockLeft.Name = "BarDockLeft"
        Me.BarDockLeft.Size = New System.Drawing.Size(0, 556)
        Me.BarDockLeft.TabIndex = 0
        '
        'BarDockRight
        '
        Me.BarDockRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockRight.Location = New System.Drawing.Point(904, 50)
        Me.BarDockRight.Manager = Me.SBManager
        Me.BarDockRight.Name = "BarDockRight"
        Me.BarDockRight.Size = New System.Drawing.Size(0, 556)
        Me.BarDockRight.TabIndex = 1
        '
        'BarDockTop
        '
        Me.BarDockTop.Controls.Add(Me.MnuBar)
        Me.BarDockTop.Controls.Add(Me.ToolBar)
        Me.BarDockTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockTop.Location = New System.Drawing.Point(0, 0)
        Me.BarDockTop.Manager = Me.SBManager
        Me.BarDockTop.Name = "BarDockTop"
        Me.BarDockTop.Size = New System.Drawing.Size(904, 50)
        Me.BarDockTop.TabIndex = 3
        Me.BarDockTop.TabStop = False
        '
        'MnuBar
        '
        Me.MnuBar.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.Mnu_1, Me.Mnu_3, Me.Mnu_4, Me.MnuConInhalt, Me.MnuFavoriten})
        Me.MnuBar.Guid = New System.Guid("afb9707e-d545-4cdc-90d1-f519b706f2c9")
        Me.MnuBar.Location = New System.Drawing.Point(2, 0)
        Me.MnuBar.Name = "MnuBar"
        Me.MnuBar.Size = New System.Drawing.Size(902, 24)
        Me.MnuBar.TabIndex = 0
        Me.MnuBar.TabStop = False
        '
        'Mnu_1
        '
        Me.Mnu_1.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_1_6})
        Me.Mnu_1.Text = "&File"
        '
        'Mnu_1_6
        '
        Me.Mnu_1_6.BeginGroup = True
        Me.Mnu_1_6.Icon = CType(resources.GetObject("Mnu_1_6.Icon"), System.Drawing.Icon)
        Me.Mnu_1_6.Text = "&Beenden"
        '
        'Mnu_3
        '
        Me.Mnu_3.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_3_1, Me.Mnu_3_2, Me.Mnu_3_3, Me.Mnu_3_4})
        Me.Mnu_3.Text = "&View"
        Me.Mnu_3.Visible = False
        '
        'Mnu_3_1
        '
        Me.Mnu_3_1.Icon = CType(resources.GetObject("Mnu_3_1.Icon"), System.Drawing.Icon)
        Me.Mnu_3_1.Text = "&Deutsch"
        '
        'Mnu_3_2
        '
        Me.Mnu_3_2.BeginGroup = True
        Me.Mnu_3_2.Icon = CType(resources.GetObject("Mnu_3_2.Icon"), System.Drawing.Icon)
        Me.Mnu_3_2.Text = "&Englisch"
        '
        'Mnu_3_3
        '
        Me.Mnu_3_3.BeginGroup = True
        Me.Mnu_3_3.Icon = CType(resources.GetObject("Mnu_3_3.Icon"), System.Drawing.Icon)
        Me.Mnu_3_3.Text = "&Französich"
        Me.Mnu_3_3.Visible = False
        '
        'Mnu_3_4
        '
        Me.Mnu_3_4.BeginGroup = True
        Me.Mnu_3_4.Icon = CType(resources.GetObject("Mnu_3_4.Icon"), System.Drawing.Icon)
        Me.Mnu_3_4.Text = "&Spanisch"
        Me.Mnu_3_4.Visible = False
        '
        'Mnu_4
        '
        Me.Mnu_4.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.Mnu_4_1, Me.Mnu_4_3})
        Me.Mnu_4.Text = "&Help"
        '
        'Mnu_4_1
        '
        Me.Mnu_4_1.Icon = CType(resources.GetObject("Mnu_4_1.Icon"), System.Drawing.Icon)
        Me.Mnu_4_1.Text = "&Handbuch"
        Me.Mnu_4_1.Visible = False
        '
        'Mnu_4_3
        '
        Me.Mnu_4_3.BeginGroup = True
        Me.Mnu_4_3.Icon = CType(resources.GetObject("Mnu_4_3.Icon"), System.Drawing.Icon)
        Me.Mnu_4_3.Text = "&About"
        '
        'MnuConInhalt
        '
        Me.MnuConInhalt.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.MnuCon_5_1, Me.MnuCon_5_3})
        '
        'MnuCon_5_1
        '
        Me.MnuCon_5_1.BeginGroup = True
        Me.MnuCon_5_1.Icon = CType(resources.GetObject("MnuCon_5_1.Icon"), System.Drawing.Icon)
        Me.MnuCon_5_1.Text = "&Zu Favoriten hinzufügen..."
        '
        'MnuCon_5_3
        '
        Me.MnuCon_5_3.BeginGroup = True
        Me.MnuCon_5_3.Icon = CType(resources.GetObject("MnuCon_5_3.Icon"), System.Drawing.Icon)
        Me.MnuCon_5_3.Text = "&Hilfe"
        '
        'MnuFavoriten
        '
        Me.MnuFavoriten.MenuItems.AddRange(New TD.SandBar.MenuButtonItem() {Me.MnuFavoritDel, Me.MnuFavoritHilfe})
        '
        'MnuFavoritDel
        '
        Me.MnuFavoritDel.BeginGroup = True
        Me.MnuFavoritDel.Icon = CType(resources.GetObject("MnuFavoritDel.Icon"), System.Drawing.Icon)
        Me.MnuFavoritDel.Text = "&Eintrag löschen"
        '
        'MnuFavoritHilfe
        '
        Me.MnuFavoritHilfe.BeginGroup = True
        Me.MnuFavoritHilfe.Icon = CType(resources.GetObject("MnuFavoritHilfe.Icon"), System.Drawing.Icon)
        Me.MnuFavoritHilfe.Text = "&Hilfe"
        '
        'ToolBar
        '
        Me.ToolBar.Buttons.AddRange(New TD.SandBar.ToolbarItemBase() {Me.Btn_About, Me.Btn_German, Me.Btn_Engl, Me.Btn_France, Me.Btn_Span, Me.Btn_Help, Me.Btn_Exit})
        Me.ToolBar.DockLine = 1
        Me.ToolBar.DrawActionsButton = False
        Me.ToolBar.Guid = New System.Guid("00b42e3b-e603-4af8-bbae-ead1e7f00483")
        Me.ToolBar.Location = New System.Drawing.Point(2, 24)
        Me.ToolBar.Name = "ToolBar"
        Me.ToolBar.Size = New System.Drawing.Size(902, 26)
        Me.ToolBar.Stretch = True
        Me.ToolBar.TabIndex = 1
        Me.ToolBar.TabStop = False
        Me.ToolBar.Text = "ToolBar"
        '
        'Btn_About
        '
        Me.Btn_About.Icon = CType(resources.GetObject("Btn_About.Icon"), System.Drawing.Icon)
        Me.Btn_About.Padding.Left = 10
        Me.Btn_About.Padding.Right = 10
        Me.Btn_About.Tag = "Btn_About"
        '
        'Btn_German
        '
        Me.Btn_German.BeginGroup = True
        Me.Btn_German.Icon = CType(resources.GetObject("Btn_German.Icon"), System.Drawing.Icon)
        Me.Btn_German.Padding.Left = 10
        Me.Btn_German.Padding.Right = 10
        Me.Btn_German.Tag = "Btn_German"
        Me.Btn_German.Visible = False
        '
        'Btn_Engl
        '
        Me.Btn_Engl.Icon = CType(resources.GetObject("Btn_Engl.Icon"), System.Drawing.Icon)
        Me.Btn_Engl.Padding.Left = 10
        Me.Btn_Engl.Padding.Right = 10
        Me.Btn_Engl.Tag = "Btn_Engl"
        Me.Btn_Engl.Visible = False
        '
        'Btn_France
        '
        Me.Btn_France.Icon = CType(resources.GetObject("Btn_France.Icon"), System.Drawing.Icon)
        Me.Btn_France.Padding.Left = 10
        Me.Btn_France.Padding.Right = 10
        Me.Btn_France.Tag = "Btn_France"
        Me.Btn_France.Visible = False
        '
        'Btn_Span
        '
        Me.Btn_Span.Icon = CType(resources.GetObject("Btn_Span.Icon"), System.Drawing.Icon)
        Me.Btn_Span.Tag = "Btn_Span"
        Me.Btn_Span.Visible = False
        '
        'Btn_Help
        '
        Me.Btn_Help.BeginGroup = True
        Me.Btn_Help.Icon = CType(resources.GetObject("Btn_Help.Icon"), System.Drawing.Icon)
        Me.Btn_Help.Padding.Left = 10
        Me.Btn_Help.Padding.Right = 10
        Me.Btn_Help.Tag = "Btn_Help"
        Me.Btn_Help.Visible = False
        '
        'Btn_Exit
        '
        Me.Btn_Exit.BeginGroup = True
        Me.Btn_Exit.Icon = CType(resources.GetObject("Btn_Exit.Icon"), System.Drawing.Icon)
        Me.Btn_Exit.Padding.Left = 10
        Me.Btn_Exit.Padding.Right = 10
        Me.Btn_Exit.Tag = "Btn_Exit"
        '
        'TrvInhalt
        '
        Me.TrvInhalt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TrvInhalt.ForeColor = System.Drawing.Color.DimGray
        Me.TrvInhalt.FullRowSelect = True
        Me.TrvInhalt.HotTracking = True
        Me.TrvInhalt.ImageIndex = 3
        Me.TrvInhalt.ImageList = Me.ImageList1
        Me.TrvInhalt.Location = New System.Drawing.Point(4, 4)
        Me.TrvInhalt.Name = "TrvInhalt"
        Me.TrvInhalt.SelectedImageIndex = 4
        Me.TrvInhalt.Size = New System.Drawing.Size(238, 316)
        Me.TrvInhalt.TabIndex = 0
        Me.TrvInhalt.TabStop = False
        Me.TrvInhalt.Tag = ""
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'AxWebBrowser1
        '
        Me.AxWebBrowser1.AllowDrop = True
        Me.AxWebBrowser1.ContainingControl = Me
        Me.AxWebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AxWebBrowser1.Enabled = True
        Me.AxWebBrowser1.Location = New System.Drawing.Point(6, 44)
        Me.AxWebBrowser1.OcxState = CType(resources.GetObject("AxWebBrowser1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWebBrowser1.Size = New System.Drawing.Size(594, 430)
        Me.AxWebBrowser1.TabIndex = 4
        Me.AxWebBrowser1.TabStop = False
        '
        'StBar
        '
        Me.StBar.Location = New System.Drawing.Point(0, 586)
        Me.StBar.Name = "StBar"
        Me.StBar.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StBarP1, Me.StBarP2, Me.StBarP3, Me.StatusBarPanel1})
        Me.StBar.ShowPanels = True
        Me.StBar.Size = New System.Drawing.Size(904, 20)
        Me.StBar.TabIndex = 4
        '
        'StBarP1
        '
        Me.StBarP1.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.StBarP1.Icon = CType(resources.GetObject("StBarP1.Icon"), System.Drawing.Icon)
        Me.StBarP1.ToolTipText = "Infozeile"
        Me.StBarP1.Width = 770
        '
        'StBarP2
        '
        Me.StBarP2.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StBarP2.Icon = CType(resources.GetObject("StBarP2.Icon"), System.Drawing.Icon)
        Me.StBarP2.ToolTipText = "Systemzeit"
        Me.StBarP2.Width = 31
        '
        'StBarP3
        '
        Me.StBarP3.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.StBarP3.Icon = CType(resources.GetObject("StBarP3.Icon"), System.Drawing.Icon)
        Me.StBarP3.ToolTipText = "Systemdatum"
        Me.StBarP3.Width = 31
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Width = 56
        '
        'XpTkPLeft
        '
        Me.XpTkPLeft.AutoScroll = True
        Me.XpTkPLeft.BackColor = System.Drawing.Color.Transparent
        Me.XpTkPLeft.Controls.Add(Me.XpBoxView)
        Me.XpTkPLeft.Controls.Add(Me.XpTskBox)
        Me.XpTkPLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.XpTkPLeft.DockPadding.Bottom = 8
        Me.XpTkPLeft.DockPadding.Left = 8
        Me.XpTkPLeft.DockPadding.Right = 8
        Me.XpTkPLeft.Location = New System.Drawing.Point(0, 50)
        Me.XpTkPLeft.Name = "XpTkPLeft"
        Me.XpTkPLeft.Size = New System.Drawing.Size(280, 536)
        Me.XpTkPLeft.TabIndex = 5
        '
        'XpBoxView
        '
        Me.XpBoxView.BackColor = System.Drawing.Color.Transparent
        Me.XpBoxView.Controls.Add(Me.TbInhalt)
        Me.XpBoxView.Dock = System.Windows.Forms.DockStyle.Top
        Me.XpBoxView.DockPadding.Bottom = 5
        Me.XpBoxView.DockPadding.Left = 5
        Me.XpBoxView.DockPadding.Right = 5
        Me.XpBoxView.DockPadding.Top = 44
        Me.XpBoxView.HeaderText = ""
        Me.XpBoxView.Icon = CType(resources.GetObject("XpBoxView.Icon"), System.Drawing.Icon)
        Me.XpBoxView.Location = New System.Drawing.Point(8, 128)
        Me.XpBoxView.Name = "XpBoxView"
        Me.XpBoxView.Size = New System.Drawing.Size(264, 400)
        Me.XpBoxView.Style = ptxp1102.TaskBoxStyle.Normal
        Me.XpBoxView.TabIndex = 1
        '
        'TbInhalt
        '
        Me.TbInhalt.Controls.Add(Me.TbpInhalt)
        Me.TbInhalt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TbInhalt.HotTrack = True
        Me.TbInhalt.ImageList = Me.ImageList1
        Me.TbInhalt.Location = New System.Drawing.Point(5, 44)
        Me.TbInhalt.Name = "TbInhalt"
        Me.TbInhalt.SelectedIndex = 0
        Me.TbInhalt.Size = New System.Drawing.Size(254, 351)
        Me.TbInhalt.TabIndex = 0
        '
        'TbpInhalt
        '
        Me.TbpInhalt.Controls.Add(Me.XpTaskInhalt)
        Me.TbpInhalt.ImageIndex = 1
        Me.TbpInhalt.Location = New System.Drawing.Point(4, 23)
        Me.TbpInhalt.Name = "TbpInhalt"
        Me.TbpInhalt.Size = New System.Drawing.Size(246, 324)
        Me.TbpInhalt.TabIndex = 0
        Me.TbpInhalt.Text = "Inhalt"
        '
        'XpTaskInhalt
        '
        Me.XpTaskInhalt.AutoScroll = True
        Me.XpTaskInhalt.BackColor = System.Drawing.Color.Transparent
        Me.XpTaskInhalt.Controls.Add(Me.TrvInhalt)
        Me.XpTaskInhalt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpTaskInhalt.DockPadding.All = 4
        Me.XpTaskInhalt.Location = New System.Drawing.Point(0, 0)
        Me.XpTaskInhalt.Name = "XpTaskInhalt"
        Me.XpTaskInhalt.Size = New System.Drawing.Size(246, 324)
        Me.XpTaskInhalt.TabIndex = 0
        '
        'XpTskBox
        '
        Me.XpTskBox.BackColor = System.Drawing.Color.Transparent
        Me.XpTskBox.Controls.Add(Me.XpLinkedLabel_3)
        Me.XpTskBox.Controls.Add(Me.XpLinkedLabel_2)
        Me.XpTskBox.Controls.Add(Me.XpLinkedLabel_1)
        Me.XpTskBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.XpTskBox.DockPadding.Bottom = 4
        Me.XpTskBox.DockPadding.Left = 4
        Me.XpTskBox.DockPadding.Right = 4
        Me.XpTskBox.DockPadding.Top = 44
        Me.XpTskBox.HeaderText = ""
        Me.XpTskBox.Highlighted = True
        Me.XpTskBox.Icon = CType(resources.GetObject("XpTskBox.Icon"), System.Drawing.Icon)
        Me.XpTskBox.Location = New System.Drawing.Point(8, 0)
        Me.XpTskBox.Name = "XpTskBox"
        Me.XpTskBox.Size = New System.Drawing.Size(264, 128)
        Me.XpTskBox.Style = ptxp1102.TaskBoxStyle.Normal
        Me.XpTskBox.TabIndex = 0
        Me.XpTskBox.TabStop = False
        '
        'XpLinkedLabel_3
        '
        Me.XpLinkedLabel_3.BackColor = System.Drawing.Color.Transparent
        Me.XpLinkedLabel_3.Icon = CType(resources.GetObject("XpLinkedLabel_3.Icon"), System.Drawing.Icon)
        Me.XpLinkedLabel_3.LinkArea = New System.Windows.Forms.LinkArea(0, 200)
        Me.XpLinkedLabel_3.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.XpLinkedLabel_3.LinkColor = System.Drawing.SystemColors.Highlight
        Me.XpLinkedLabel_3.Location = New System.Drawing.Point(16, 100)
        Me.XpLinkedLabel_3.Name = "XpLinkedLabel_3"
        Me.XpLinkedLabel_3.Size = New System.Drawing.Size(61, 16)
        Me.XpLinkedLabel_3.TabIndex = 2
        Me.XpLinkedLabel_3.TabStop = False
        Me.XpLinkedLabel_3.Text = "Kontakt"
        Me.XpLinkedLabel_3.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'XpLinkedLabel_2
        '
        Me.XpLinkedLabel_2.BackColor = System.Drawing.Color.Transparent
        Me.XpLinkedLabel_2.Icon = CType(resources.GetObject("XpLinkedLabel_2.Icon"), System.Drawing.Icon)
        Me.XpLinkedLabel_2.LinkArea = New System.Windows.Forms.LinkArea(0, 200)
        Me.XpLinkedLabel_2.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.XpLinkedLabel_2.LinkColor = System.Drawing.SystemColors.Highlight
        Me.XpLinkedLabel_2.Location = New System.Drawing.Point(16, 75)
        Me.XpLinkedLabel_2.Name = "XpLinkedLabel_2"
        Me.XpLinkedLabel_2.Size = New System.Drawing.Size(116, 16)
        Me.XpLinkedLabel_2.TabIndex = 1
        Me.XpLinkedLabel_2.TabStop = False
        Me.XpLinkedLabel_2.Text = "Lizenvereinbarung"
        Me.XpLinkedLabel_2.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'XpLinkedLabel_1
        '
        Me.XpLinkedLabel_1.BackColor = System.Drawing.Color.Transparent
        Me.XpLinkedLabel_1.DisabledLinkColor = System.Drawing.SystemColors.Highlight
        Me.XpLinkedLabel_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.XpLinkedLabel_1.Icon = CType(resources.GetObject("XpLinkedLabel_1.Icon"), System.Drawing.Icon)
        Me.XpLinkedLabel_1.LinkArea = New System.Windows.Forms.LinkArea(0, 200)
        Me.XpLinkedLabel_1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.XpLinkedLabel_1.LinkColor = System.Drawing.SystemColors.Highlight
        Me.XpLinkedLabel_1.Location = New System.Drawing.Point(16, 52)
        Me.XpLinkedLabel_1.Name = "XpLinkedLabel_1"
        Me.XpLinkedLabel_1.Size = New System.Drawing.Size(88, 16)
        Me.XpLinkedLabel_1.TabIndex = 0
        Me.XpLinkedLabel_1.TabStop = False
        Me.XpLinkedLabel_1.Text = "Urheberrecht"
        Me.XpLinkedLabel_1.VisitedLinkColor = System.Drawing.SystemColors.Highlight
        '
        'Splitter
        '
        Me.Splitter.BackColor = System.Drawing.SystemColors.Control
        Me.Splitter.Location = New System.Drawing.Point(280, 50)
        Me.Splitter.Name = "Splitter"
        Me.Splitter.Size = New System.Drawing.Size(2, 536)
        Me.Splitter.TabIndex = 6
        Me.Splitter.TabStop = False
        '
        'XpSBarrier
        '
        Me.XpSBarrier.BackColor = System.Drawing.Color.Transparent
        Me.XpSBarrier.Controls.Add(Me.XpBoxShow)
        Me.XpSBarrier.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpSBarrier.DockPadding.Bottom = 8
        Me.XpSBarrier.DockPadding.Left = 8
        Me.XpSBarrier.DockPadding.Right = 8
        Me.XpSBarrier.DockPadding.Top = 48
        Me.XpSBarrier.Icon = CType(resources.GetObject("XpSBarrier.Icon"), System.Drawing.Icon)
        Me.XpSBarrier.Location = New System.Drawing.Point(282, 50)
        Me.XpSBarrier.Name = "XpSBarrier"
        Me.XpSBarrier.Size = New System.Drawing.Size(622, 536)
        Me.XpSBarrier.TabIndex = 7
        Me.XpSBarrier.TabStop = False
        '
        'XpBoxShow
        '
        Me.XpBoxShow.BackColor = System.Drawing.Color.Transparent
        Me.XpBoxShow.Controls.Add(Me.AxWebBrowser1)
        Me.XpBoxShow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XpBoxShow.DockPadding.Bottom = 6
        Me.XpBoxShow.DockPadding.Left = 6
        Me.XpBoxShow.DockPadding.Right = 6
        Me.XpBoxShow.DockPadding.Top = 44
        Me.XpBoxShow.HeaderText = ""
        Me.XpBoxShow.Highlighted = True
        Me.XpBoxShow.Location = New System.Drawing.Point(8, 48)
        Me.XpBoxShow.Name = "XpBoxShow"
        Me.XpBoxShow.Size = New System.Drawing.Size(606, 480)
        Me.XpBoxShow.Style = ptxp1102.TaskBoxStyle.Normal
        Me.XpBoxShow.TabIndex = 0
        Me.XpBoxShow.TabStop = False
        '
        'FrmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(904, 606)
        Me.Controls.Add(Me.XpSBarrier)
        Me.Controls.Add(Me.Splitter)
        Me.Controls.Add(Me.XpTkPLeft)
        Me.Controls.Add(Me.StBar)
        Me.Controls.Add(Me.BarDockLeft)
        Me.Controls.Add(Me.BarDockRight)
        Me.Controls.Add(Me.BarDockBottom)
        Me.Controls.Add(Me.BarDockTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FrmMain"
        Me.Text = "HelpeBook"
        Me.BarDockTop.ResumeLayout(False)
        CType(Me.AxWebBrowser1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StBarP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StBarP2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StBarP3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XpTkPLeft.ResumeLayout(False)
        Me.XpBoxView.ResumeLayout(False)
        Me.TbInhalt.ResumeLayout(False)
        Me.TbpInhalt.ResumeLayout(False)
        Me.XpTaskInhalt.ResumeLayout(False)
        Me.XpTskBox.ResumeLayout(False)
        Me.XpSBarrier.ResumeLayout(False)
        Me.XpBoxShow.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
