Partial Class frmMain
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDashOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuMapping As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPolygon As System.Windows.Forms.MenuItem
    Friend WithEvents mnuRectangle As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpContents As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEvmeTor As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDashAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDashHelpContents As System.Windows.Forms.MenuItem
    Friend WithEvents tbrMain As System.Windows.Forms.ToolBar
    Friend WithEvents btnOpen As System.Windows.Forms.ToolBarButton
    Friend WithEvents pnlImageMapContainer As System.Windows.Forms.Panel
    Friend WithEvents pnlMdiBack As System.Windows.Forms.Panel
    Friend WithEvents pnlProperties As System.Windows.Forms.Panel
    Friend WithEvents pnlRulerTop As System.Windows.Forms.Panel
    Friend WithEvents pnlRulerLeft As System.Windows.Forms.Panel
    Friend WithEvents pnlRulerCorner As System.Windows.Forms.Panel
    Friend WithEvents pnlPicture As System.Windows.Forms.PictureBox
    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents cdlOpenImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sbrMain As System.Windows.Forms.StatusBar
    Friend WithEvents statpnlInformation As System.Windows.Forms.StatusBarPanel
    Friend WithEvents statPnlImageDimensions As System.Windows.Forms.StatusBarPanel
    Friend WithEvents statpnlMousePosition As System.Windows.Forms.StatusBarPanel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents lblNoOpenDisplay As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolbar As System.Windows.Forms.ImageList
    Friend WithEvents btnSeparatorSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnCopyCoordinates As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnSeparatorMappingTools As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnMappingElipse As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnMappingRectangle As System.Windows.Forms.ToolBarButton
    Friend WithEvents btnMappingPolygon As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuEllipse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCompanySite As System.Windows.Forms.MenuItem
    Friend WithEvents pnlPropertySelection As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboShape As System.Windows.Forms.ComboBox
    Friend WithEvents pnlPropertyContainer As System.Windows.Forms.Panel
    Friend WithEvents lstMapProperties As System.Windows.Forms.ListView
    Friend WithEvents tmrRedrawCoords As System.Windows.Forms.Timer
    Friend WithEvents lblTagName As System.Windows.Forms.Label
    Friend WithEvents txtTagName As System.Windows.Forms.TextBox
    Friend WithEvents txtTagHyperlink As System.Windows.Forms.TextBox
    Friend WithEvents txtTagAlt As System.Windows.Forms.TextBox
    Friend WithEvents lblTagAlt As System.Windows.Forms.Label
    Friend WithEvents txtTagTarget As System.Windows.Forms.TextBox
    Friend WithEvents lblTagTarget As System.Windows.Forms.Label
    Friend WithEvents lblTagHyperlink As System.Windows.Forms.Label
    Friend WithEvents mnuSaveContentsFileAs As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.MenuItem
    Friend WithEvents cdlSaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDashClose As System.Windows.Forms.MenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblShape As System.Windows.Forms.Label
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents mnuDashDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.MenuItem
    Friend WithEvents mnuDashWebHosting As System.Windows.Forms.MenuItem
    Friend WithEvents mnuWebHosting As System.Windows.Forms.MenuItem

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.mnuMain = New System.Windows.Forms.MainMenu()
        Me.mnuFile = New System.Windows.Forms.MenuItem()
        Me.mnuNew = New System.Windows.Forms.MenuItem()
        Me.mnuOpen = New System.Windows.Forms.MenuItem()
        Me.mnuClose = New System.Windows.Forms.MenuItem()
        Me.mnuDashClose = New System.Windows.Forms.MenuItem()
        Me.mnuSave = New System.Windows.Forms.MenuItem()
        Me.mnuSaveContentsFileAs = New System.Windows.Forms.MenuItem()
        Me.mnuDashOpen = New System.Windows.Forms.MenuItem()
        Me.mnuExit = New System.Windows.Forms.MenuItem()
        Me.mnuEdit = New System.Windows.Forms.MenuItem()
        Me.mnuCopy = New System.Windows.Forms.MenuItem()
        Me.mnuMapping = New System.Windows.Forms.MenuItem()
        Me.mnuEllipse = New System.Windows.Forms.MenuItem()
        Me.mnuPolygon = New System.Windows.Forms.MenuItem()
        Me.mnuRectangle = New System.Windows.Forms.MenuItem()
        Me.mnuDashDelete = New System.Windows.Forms.MenuItem()
        Me.mnuDelete = New System.Windows.Forms.MenuItem()
        Me.mnuHelp = New System.Windows.Forms.MenuItem()
        Me.mnuHelpContents = New System.Windows.Forms.MenuItem()
        Me.mnuDashHelpContents = New System.Windows.Forms.MenuItem()
        Me.mnuCompanySite = New System.Windows.Forms.MenuItem()
        Me.mnuEvmeTor = New System.Windows.Forms.MenuItem()
        Me.mnuDashWebHosting = New System.Windows.Forms.MenuItem()
        Me.mnuWebHosting = New System.Windows.Forms.MenuItem()
        Me.mnuDashAbout = New System.Windows.Forms.MenuItem()
        Me.mnuAbout = New System.Windows.Forms.MenuItem()
        Me.tbrMain = New System.Windows.Forms.ToolBar()
        Me.btnOpen = New System.Windows.Forms.ToolBarButton()
        Me.btnSave = New System.Windows.Forms.ToolBarButton()
        Me.btnSeparatorSave = New System.Windows.Forms.ToolBarButton()
        Me.btnCopyCoordinates = New System.Windows.Forms.ToolBarButton()
        Me.btnSeparatorMappingTools = New System.Windows.Forms.ToolBarButton()
        Me.btnMappingElipse = New System.Windows.Forms.ToolBarButton()
        Me.btnMappingRectangle = New System.Windows.Forms.ToolBarButton()
        Me.btnMappingPolygon = New System.Windows.Forms.ToolBarButton()
        Me.imlToolbar = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlImageMapContainer = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.pnlMdiBack = New System.Windows.Forms.Panel()
        Me.lstMapProperties = New System.Windows.Forms.ListView()
        Me.lblNoOpenDisplay = New System.Windows.Forms.Label()
        Me.pnlPicture = New System.Windows.Forms.PictureBox()
        Me.pnlRulerLeft = New System.Windows.Forms.Panel()
        Me.pnlRulerTop = New System.Windows.Forms.Panel()
        Me.pnlRulerCorner = New System.Windows.Forms.Panel()
        Me.pnlProperties = New System.Windows.Forms.Panel()
        Me.lblShape = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboShape = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlPropertySelection = New System.Windows.Forms.Panel()
        Me.pnlPropertyContainer = New System.Windows.Forms.Panel()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.txtTagTarget = New System.Windows.Forms.TextBox()
        Me.lblTagTarget = New System.Windows.Forms.Label()
        Me.txtTagAlt = New System.Windows.Forms.TextBox()
        Me.lblTagAlt = New System.Windows.Forms.Label()
        Me.txtTagHyperlink = New System.Windows.Forms.TextBox()
        Me.lblTagHyperlink = New System.Windows.Forms.Label()
        Me.txtTagName = New System.Windows.Forms.TextBox()
        Me.lblTagName = New System.Windows.Forms.Label()
        Me.cdlOpenImage = New System.Windows.Forms.OpenFileDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.sbrMain = New System.Windows.Forms.StatusBar()
        Me.statpnlInformation = New System.Windows.Forms.StatusBarPanel()
        Me.statPnlImageDimensions = New System.Windows.Forms.StatusBarPanel()
        Me.statpnlMousePosition = New System.Windows.Forms.StatusBarPanel()
        Me.tmrRedrawCoords = New System.Windows.Forms.Timer(Me.components)
        Me.cdlSaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.pnlImageMapContainer.SuspendLayout()
        Me.pnlMdiBack.SuspendLayout()
        Me.pnlProperties.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlPropertySelection.SuspendLayout()
        Me.pnlPropertyContainer.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.statpnlInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statPnlImageDimensions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.statpnlMousePosition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuMapping, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.mnuClose, Me.mnuDashClose, Me.mnuSave, Me.mnuSaveContentsFileAs, Me.mnuDashOpen, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.Shortcut = System.Windows.Forms.Shortcut.CtrlN
        Me.mnuNew.Text = "Create New Image Map..."
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.Shortcut = System.Windows.Forms.Shortcut.CtrlO
        Me.mnuOpen.Text = "&Open Existing Image Map File..."
        '
        'mnuClose
        '
        Me.mnuClose.Index = 2
        Me.mnuClose.Text = "&Close"
        '
        'mnuDashClose
        '
        Me.mnuDashClose.Index = 3
        Me.mnuDashClose.Text = "-"
        '
        'mnuSave
        '
        Me.mnuSave.Enabled = False
        Me.mnuSave.Index = 4
        Me.mnuSave.Shortcut = System.Windows.Forms.Shortcut.CtrlS
        Me.mnuSave.Text = "&Save"
        '
        'mnuSaveContentsFileAs
        '
        Me.mnuSaveContentsFileAs.Enabled = False
        Me.mnuSaveContentsFileAs.Index = 5
        Me.mnuSaveContentsFileAs.Text = "&Save Coordinates File As..."
        '
        'mnuDashOpen
        '
        Me.mnuDashOpen.Index = 6
        Me.mnuDashOpen.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 7
        Me.mnuExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCopy})
        Me.mnuEdit.Text = "&Edit"
        Me.mnuEdit.Visible = False
        '
        'mnuCopy
        '
        Me.mnuCopy.Index = 0
        Me.mnuCopy.Shortcut = System.Windows.Forms.Shortcut.CtrlC
        Me.mnuCopy.Text = "&Copy Coordinates"
        '
        'mnuMapping
        '
        Me.mnuMapping.Index = 2
        Me.mnuMapping.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuEllipse, Me.mnuPolygon, Me.mnuRectangle, Me.mnuDashDelete, Me.mnuDelete})
        Me.mnuMapping.Text = "&Mapping"
        Me.mnuMapping.Visible = False
        '
        'mnuEllipse
        '
        Me.mnuEllipse.Index = 0
        Me.mnuEllipse.Shortcut = System.Windows.Forms.Shortcut.CtrlE
        Me.mnuEllipse.Text = "Circle"
        '
        'mnuPolygon
        '
        Me.mnuPolygon.Index = 1
        Me.mnuPolygon.Shortcut = System.Windows.Forms.Shortcut.CtrlW
        Me.mnuPolygon.Text = "&Polygon"
        '
        'mnuRectangle
        '
        Me.mnuRectangle.Index = 2
        Me.mnuRectangle.Shortcut = System.Windows.Forms.Shortcut.CtrlR
        Me.mnuRectangle.Text = "&Rectangle"
        '
        'mnuDashDelete
        '
        Me.mnuDashDelete.Index = 3
        Me.mnuDashDelete.Text = "-"
        '
        'mnuDelete
        '
        Me.mnuDelete.Index = 4
        Me.mnuDelete.Text = "&Delete Selected Region"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpContents, Me.mnuDashHelpContents, Me.mnuCompanySite, Me.mnuEvmeTor, Me.mnuDashWebHosting, Me.mnuWebHosting, Me.mnuDashAbout, Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Index = 0
        Me.mnuHelpContents.Shortcut = System.Windows.Forms.Shortcut.F1
        Me.mnuHelpContents.Text = "&Contents and Index..."
        '
        'mnuDashHelpContents
        '
        Me.mnuDashHelpContents.Index = 1
        Me.mnuDashHelpContents.Text = "-"
        '
        'mnuCompanySite
        '
        Me.mnuCompanySite.Index = 2
        Me.mnuCompanySite.Text = "Example Studio's Website..."
        '
        'mnuEvmeTor
        '
        Me.mnuEvmeTor.Index = 3
        Me.mnuEvmeTor.Text = "&EvmeTor.NET Technical Support..."
        '
        'mnuDashWebHosting
        '
        Me.mnuDashWebHosting.Index = 4
        Me.mnuDashWebHosting.Text = "-"
        '
        'mnuWebHosting
        '
        Me.mnuWebHosting.Index = 5
        Me.mnuWebHosting.Text = "Order Web hosting..."
        '
        'mnuDashAbout
        '
        Me.mnuDashAbout.Index = 6
        Me.mnuDashAbout.Text = "-"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 7
        Me.mnuAbout.Text = "&About..."
        '
        'tbrMain
        '
        Me.tbrMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbrMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnOpen, Me.btnSave, Me.btnSeparatorSave, Me.btnCopyCoordinates, Me.btnSeparatorMappingTools, Me.btnMappingElipse, Me.btnMappingRectangle, Me.btnMappingPolygon})
        Me.tbrMain.DropDownArrows = True
        Me.tbrMain.ImageList = Me.imlToolbar
        Me.tbrMain.Location = New System.Drawing.Point(0, 0)
        Me.tbrMain.Name = "tbrMain"
        Me.tbrMain.ShowToolTips = True
        Me.tbrMain.Size = New System.Drawing.Size(624, 28)
        Me.tbrMain.TabIndex = 0
        '
        'btnOpen
        '
        Me.btnOpen.ImageIndex = 0
        Me.btnOpen.ToolTipText = "Open Image File"
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.ImageIndex = 1
        Me.btnSave.ToolTipText = "Save Coordinates File"
        '
        'btnSeparatorSave
        '
        Me.btnSeparatorSave.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnCopyCoordinates
        '
        Me.btnCopyCoordinates.Enabled = False
        Me.btnCopyCoordinates.ImageIndex = 2
        Me.btnCopyCoordinates.ToolTipText = "Copy Coordinates"
        '
        'btnSeparatorMappingTools
        '
        Me.btnSeparatorMappingTools.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnMappingElipse
        '
        Me.btnMappingElipse.Enabled = False
        Me.btnMappingElipse.ImageIndex = 3
        Me.btnMappingElipse.Pushed = True
        Me.btnMappingElipse.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnMappingElipse.ToolTipText = "Circle Tool"
        '
        'btnMappingRectangle
        '
        Me.btnMappingRectangle.Enabled = False
        Me.btnMappingRectangle.ImageIndex = 4
        Me.btnMappingRectangle.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnMappingRectangle.ToolTipText = "Rectangle Tool"
        '
        'btnMappingPolygon
        '
        Me.btnMappingPolygon.Enabled = False
        Me.btnMappingPolygon.ImageIndex = 5
        Me.btnMappingPolygon.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnMappingPolygon.ToolTipText = "Polygon Tool"
        '
        'imlToolbar
        '
        Me.imlToolbar.ColorDepth = System.Windows.Forms.ColorDepth.Depth24Bit
        Me.imlToolbar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlToolbar.ImageStream = CType(resources.GetObject("imlToolbar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolbar.TransparentColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        '
        'pnlImageMapContainer
        '
        Me.pnlImageMapContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImageMapContainer.Controls.Add(Me.Splitter1)
        Me.pnlImageMapContainer.Controls.Add(Me.pnlMdiBack)
        Me.pnlImageMapContainer.Controls.Add(Me.pnlProperties)
        Me.pnlImageMapContainer.Location = New System.Drawing.Point(0, 28)
        Me.pnlImageMapContainer.Name = "pnlImageMapContainer"
        Me.pnlImageMapContainer.Size = New System.Drawing.Size(624, 324)
        Me.pnlImageMapContainer.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(180, 0)
        Me.Splitter1.MinSize = 100
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 324)
        Me.Splitter1.TabIndex = 4
        Me.Splitter1.TabStop = False
        '
        'pnlMdiBack
        '
        Me.pnlMdiBack.AutoScroll = True
        Me.pnlMdiBack.AutoScrollMargin = New System.Drawing.Size(1, 1)
        Me.pnlMdiBack.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.pnlMdiBack.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlMdiBack.Controls.Add(Me.lstMapProperties)
        Me.pnlMdiBack.Controls.Add(Me.lblNoOpenDisplay)
        Me.pnlMdiBack.Controls.Add(Me.pnlPicture)
        Me.pnlMdiBack.Controls.Add(Me.pnlRulerLeft)
        Me.pnlMdiBack.Controls.Add(Me.pnlRulerTop)
        Me.pnlMdiBack.Controls.Add(Me.pnlRulerCorner)
        Me.pnlMdiBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMdiBack.Location = New System.Drawing.Point(180, 0)
        Me.pnlMdiBack.Name = "pnlMdiBack"
        Me.pnlMdiBack.Size = New System.Drawing.Size(444, 324)
        Me.pnlMdiBack.TabIndex = 2
        '
        'lstMapProperties
        '
        Me.lstMapProperties.Location = New System.Drawing.Point(40, 208)
        Me.lstMapProperties.Name = "lstMapProperties"
        Me.lstMapProperties.Size = New System.Drawing.Size(392, 80)
        Me.lstMapProperties.TabIndex = 5
        Me.lstMapProperties.View = System.Windows.Forms.View.Details
        Me.lstMapProperties.Visible = False
        '
        'lblNoOpenDisplay
        '
        Me.lblNoOpenDisplay.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNoOpenDisplay.AutoSize = True
        Me.lblNoOpenDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblNoOpenDisplay.ForeColor = System.Drawing.SystemColors.Control
        Me.lblNoOpenDisplay.Location = New System.Drawing.Point(26, 128)
        Me.lblNoOpenDisplay.Name = "lblNoOpenDisplay"
        Me.lblNoOpenDisplay.Size = New System.Drawing.Size(348, 16)
        Me.lblNoOpenDisplay.TabIndex = 4
        Me.lblNoOpenDisplay.Text = "No image map is open. Click here to open or start a new image map."
        '
        'pnlPicture
        '
        Me.pnlPicture.AccessibleRole = System.Windows.Forms.AccessibleRole.Document
        Me.pnlPicture.BackColor = System.Drawing.Color.White
        Me.pnlPicture.Cursor = System.Windows.Forms.Cursors.Cross
        Me.pnlPicture.Location = New System.Drawing.Point(20, 20)
        Me.pnlPicture.Name = "pnlPicture"
        Me.pnlPicture.Size = New System.Drawing.Size(136, 56)
        Me.pnlPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pnlPicture.TabIndex = 3
        Me.pnlPicture.TabStop = False
        Me.pnlPicture.Visible = False
        '
        'pnlRulerLeft
        '
        Me.pnlRulerLeft.BackColor = System.Drawing.SystemColors.Control
        Me.pnlRulerLeft.BackgroundImage = CType(resources.GetObject("pnlRulerLeft.BackgroundImage"), System.Drawing.Image)
        Me.pnlRulerLeft.Location = New System.Drawing.Point(0, 20)
        Me.pnlRulerLeft.Name = "pnlRulerLeft"
        Me.pnlRulerLeft.Size = New System.Drawing.Size(20, 100)
        Me.pnlRulerLeft.TabIndex = 2
        '
        'pnlRulerTop
        '
        Me.pnlRulerTop.BackColor = System.Drawing.SystemColors.Control
        Me.pnlRulerTop.BackgroundImage = CType(resources.GetObject("pnlRulerTop.BackgroundImage"), System.Drawing.Image)
        Me.pnlRulerTop.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlRulerTop.Location = New System.Drawing.Point(20, 0)
        Me.pnlRulerTop.Name = "pnlRulerTop"
        Me.pnlRulerTop.Size = New System.Drawing.Size(300, 20)
        Me.pnlRulerTop.TabIndex = 1
        '
        'pnlRulerCorner
        '
        Me.pnlRulerCorner.BackColor = System.Drawing.SystemColors.Control
        Me.pnlRulerCorner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRulerCorner.Location = New System.Drawing.Point(-1, -1)
        Me.pnlRulerCorner.Name = "pnlRulerCorner"
        Me.pnlRulerCorner.Size = New System.Drawing.Size(22, 22)
        Me.pnlRulerCorner.TabIndex = 0
        '
        'pnlProperties
        '
        Me.pnlProperties.Controls.Add(Me.lblShape)
        Me.pnlProperties.Controls.Add(Me.GroupBox1)
        Me.pnlProperties.Controls.Add(Me.cboShape)
        Me.pnlProperties.Controls.Add(Me.Panel2)
        Me.pnlProperties.Controls.Add(Me.pnlPropertySelection)
        Me.pnlProperties.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlProperties.Location = New System.Drawing.Point(0, 0)
        Me.pnlProperties.Name = "pnlProperties"
        Me.pnlProperties.Size = New System.Drawing.Size(180, 324)
        Me.pnlProperties.TabIndex = 3
        '
        'lblShape
        '
        Me.lblShape.Location = New System.Drawing.Point(4, 24)
        Me.lblShape.Name = "lblShape"
        Me.lblShape.Size = New System.Drawing.Size(72, 16)
        Me.lblShape.TabIndex = 6
        Me.lblShape.Text = "Shape:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.GroupBox1.Location = New System.Drawing.Point(178, 20)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(2, 304)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'cboShape
        '
        Me.cboShape.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboShape.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShape.Enabled = False
        Me.cboShape.Location = New System.Drawing.Point(4, 40)
        Me.cboShape.Name = "cboShape"
        Me.cboShape.Size = New System.Drawing.Size(172, 21)
        Me.cboShape.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(180, 20)
        Me.Panel2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(8, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Properties"
        '
        'pnlPropertySelection
        '
        Me.pnlPropertySelection.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPropertySelection.BackColor = System.Drawing.SystemColors.Window
        Me.pnlPropertySelection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlPropertySelection.Controls.Add(Me.pnlPropertyContainer)
        Me.pnlPropertySelection.Location = New System.Drawing.Point(4, 72)
        Me.pnlPropertySelection.Name = "pnlPropertySelection"
        Me.pnlPropertySelection.Size = New System.Drawing.Size(170, 248)
        Me.pnlPropertySelection.TabIndex = 0
        '
        'pnlPropertyContainer
        '
        Me.pnlPropertyContainer.Controls.Add(Me.cmdDelete)
        Me.pnlPropertyContainer.Controls.Add(Me.txtTagTarget)
        Me.pnlPropertyContainer.Controls.Add(Me.lblTagTarget)
        Me.pnlPropertyContainer.Controls.Add(Me.txtTagAlt)
        Me.pnlPropertyContainer.Controls.Add(Me.lblTagAlt)
        Me.pnlPropertyContainer.Controls.Add(Me.txtTagHyperlink)
        Me.pnlPropertyContainer.Controls.Add(Me.lblTagHyperlink)
        Me.pnlPropertyContainer.Controls.Add(Me.txtTagName)
        Me.pnlPropertyContainer.Controls.Add(Me.lblTagName)
        Me.pnlPropertyContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPropertyContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlPropertyContainer.Name = "pnlPropertyContainer"
        Me.pnlPropertyContainer.Size = New System.Drawing.Size(166, 244)
        Me.pnlPropertyContainer.TabIndex = 0
        Me.pnlPropertyContainer.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDelete.Location = New System.Drawing.Point(8, 120)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(148, 24)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "Delete the selected region"
        '
        'txtTagTarget
        '
        Me.txtTagTarget.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTagTarget.Location = New System.Drawing.Point(64, 80)
        Me.txtTagTarget.Name = "txtTagTarget"
        Me.txtTagTarget.Size = New System.Drawing.Size(92, 20)
        Me.txtTagTarget.TabIndex = 7
        Me.txtTagTarget.Text = ""
        '
        'lblTagTarget
        '
        Me.lblTagTarget.AutoSize = True
        Me.lblTagTarget.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagTarget.Location = New System.Drawing.Point(8, 80)
        Me.lblTagTarget.Name = "lblTagTarget"
        Me.lblTagTarget.Size = New System.Drawing.Size(37, 16)
        Me.lblTagTarget.TabIndex = 6
        Me.lblTagTarget.Text = "Target"
        '
        'txtTagAlt
        '
        Me.txtTagAlt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagAlt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTagAlt.Location = New System.Drawing.Point(64, 56)
        Me.txtTagAlt.Name = "txtTagAlt"
        Me.txtTagAlt.Size = New System.Drawing.Size(92, 20)
        Me.txtTagAlt.TabIndex = 5
        Me.txtTagAlt.Text = ""
        '
        'lblTagAlt
        '
        Me.lblTagAlt.AutoSize = True
        Me.lblTagAlt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagAlt.Location = New System.Drawing.Point(8, 56)
        Me.lblTagAlt.Name = "lblTagAlt"
        Me.lblTagAlt.Size = New System.Drawing.Size(17, 16)
        Me.lblTagAlt.TabIndex = 4
        Me.lblTagAlt.Text = "Alt"
        '
        'txtTagHyperlink
        '
        Me.txtTagHyperlink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagHyperlink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTagHyperlink.Location = New System.Drawing.Point(64, 32)
        Me.txtTagHyperlink.Name = "txtTagHyperlink"
        Me.txtTagHyperlink.Size = New System.Drawing.Size(92, 20)
        Me.txtTagHyperlink.TabIndex = 3
        Me.txtTagHyperlink.Text = ""
        '
        'lblTagHyperlink
        '
        Me.lblTagHyperlink.AutoSize = True
        Me.lblTagHyperlink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagHyperlink.Location = New System.Drawing.Point(8, 32)
        Me.lblTagHyperlink.Name = "lblTagHyperlink"
        Me.lblTagHyperlink.Size = New System.Drawing.Size(52, 16)
        Me.lblTagHyperlink.TabIndex = 2
        Me.lblTagHyperlink.Text = "Hyperlink"
        '
        'txtTagName
        '
        Me.txtTagName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTagName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTagName.Location = New System.Drawing.Point(64, 8)
        Me.txtTagName.Name = "txtTagName"
        Me.txtTagName.Size = New System.Drawing.Size(92, 20)
        Me.txtTagName.TabIndex = 1
        Me.txtTagName.Text = ""
        '
        'lblTagName
        '
        Me.lblTagName.AutoSize = True
        Me.lblTagName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTagName.Location = New System.Drawing.Point(8, 8)
        Me.lblTagName.Name = "lblTagName"
        Me.lblTagName.Size = New System.Drawing.Size(35, 16)
        Me.lblTagName.TabIndex = 0
        Me.lblTagName.Text = "Name"
        '
        'cdlOpenImage
        '
        Me.cdlOpenImage.Filter = "All Supported Image Files|*.bmp;*.ico;*.gif;*.wmf;*.jpg;*.map;*.png|Imagination Im" & _
        "age Map File (*.map)|*.map"
        Me.cdlOpenImage.Title = "Open Image Source File"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.sbrMain)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 353)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(624, 24)
        Me.Panel1.TabIndex = 4
        '
        'sbrMain
        '
        Me.sbrMain.Location = New System.Drawing.Point(0, 0)
        Me.sbrMain.Name = "sbrMain"
        Me.sbrMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.statpnlInformation, Me.statPnlImageDimensions, Me.statpnlMousePosition})
        Me.sbrMain.ShowPanels = True
        Me.sbrMain.Size = New System.Drawing.Size(624, 24)
        Me.sbrMain.TabIndex = 5
        Me.sbrMain.Text = "StatusBar1"
        '
        'statpnlInformation
        '
        Me.statpnlInformation.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.statpnlInformation.Text = "Ready"
        Me.statpnlInformation.Width = 408
        '
        'statPnlImageDimensions
        '
        Me.statPnlImageDimensions.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.statPnlImageDimensions.MinWidth = 100
        '
        'statpnlMousePosition
        '
        Me.statpnlMousePosition.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.statpnlMousePosition.MinWidth = 100
        '
        'tmrRedrawCoords
        '
        Me.tmrRedrawCoords.Enabled = True
        '
        'cdlSaveFile
        '
        Me.cdlSaveFile.DefaultExt = "map"
        Me.cdlSaveFile.Filter = "Imagination Image Map File (*.map)|*.map"
        Me.cdlSaveFile.Title = "Save Imagination Image Map Coordinates File"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(624, 377)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlImageMapContainer)
        Me.Controls.Add(Me.tbrMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Imagination Image Map Editor"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlImageMapContainer.ResumeLayout(False)
        Me.pnlMdiBack.ResumeLayout(False)
        Me.pnlProperties.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlPropertySelection.ResumeLayout(False)
        Me.pnlPropertyContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.statpnlInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statPnlImageDimensions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.statpnlMousePosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
