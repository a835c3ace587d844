Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ' Overrides dispose so it can clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Dim ButtonBarGroup1 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup
        Dim ButtonBarItem1 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem2 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem3 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem4 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem5 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarGroup2 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup
        Dim ButtonBarItem6 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem7 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem8 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem9 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem10 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim ButtonBarItem11 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.mnuMain = New System.Windows.Forms.MainMenu
        Me.mnuFile = New System.Windows.Forms.MenuItem
        Me.mnuNew = New System.Windows.Forms.MenuItem
        Me.mnuNewCustomer = New System.Windows.Forms.MenuItem
        Me.mnuNewEmployee = New System.Windows.Forms.MenuItem
        Me.mnuNewProduct = New System.Windows.Forms.MenuItem
        Me.mnuNewService = New System.Windows.Forms.MenuItem
        Me.mnuNewSupplier = New System.Windows.Forms.MenuItem
        Me.mnuOpen = New System.Windows.Forms.MenuItem
        Me.mnuOpenSelected = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuPrintPreview = New System.Windows.Forms.MenuItem
        Me.mnuPrint = New System.Windows.Forms.MenuItem
        Me.MenuItem9 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.mnuEdit = New System.Windows.Forms.MenuItem
        Me.mnuView = New System.Windows.Forms.MenuItem
        Me.mnuShowFields = New System.Windows.Forms.MenuItem
        Me.mnuSort = New System.Windows.Forms.MenuItem
        Me.mnuGroupBy = New System.Windows.Forms.MenuItem
        Me.mnuFormatView = New System.Windows.Forms.MenuItem
        Me.mnuAutomaticFormatting = New System.Windows.Forms.MenuItem
        Me.mnuExpandCollapse = New System.Windows.Forms.MenuItem
        Me.mnuExpand = New System.Windows.Forms.MenuItem
        Me.mnuCollapse = New System.Windows.Forms.MenuItem
        Me.mnuViewSummary = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mnuExplorerBarVisibility = New System.Windows.Forms.MenuItem
        Me.mnuFoldersListVisibility = New System.Windows.Forms.MenuItem
        Me.MenuItem10 = New System.Windows.Forms.MenuItem
        Me.mnuGroupByboxVisibility = New System.Windows.Forms.MenuItem
        Me.mnuHelp = New System.Windows.Forms.MenuItem
        Me.mnuHelpTopics = New System.Windows.Forms.MenuItem
        Me.mnuAbout = New System.Windows.Forms.MenuItem
        Me.tbMain = New System.Windows.Forms.ToolBar
        Me.tbtnNew = New System.Windows.Forms.ToolBarButton
        Me.tbtnEdit = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton
        Me.tbtnPrint = New System.Windows.Forms.ToolBarButton
        Me.tbtnPrintPreview = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton
        Me.tbtnDay = New System.Windows.Forms.ToolBarButton
        Me.tbtnWorkWeek = New System.Windows.Forms.ToolBarButton
        Me.tbtnWeek = New System.Windows.Forms.ToolBarButton
        Me.tbtnMonth = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton
        Me.tbtnMultiOwner = New System.Windows.Forms.ToolBarButton
        Me.tbtnSep4 = New System.Windows.Forms.ToolBarButton
        Me.imlSmallIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.sbMain = New System.Windows.Forms.StatusBar
        Me.sbPanel1 = New System.Windows.Forms.StatusBarPanel
        Me.imlLargeIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblCatalogName = New System.Windows.Forms.Label
        Me.lblCatalogImage = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.panRight = New System.Windows.Forms.Panel
        Me.sptTreeView = New System.Windows.Forms.Splitter
        Me.tvwCatalogs = New System.Windows.Forms.TreeView
        Me.sptButtonBar = New System.Windows.Forms.Splitter
        Me.bbarMain = New Janus.Windows.ButtonBar.ButtonBar
        Me.cboViews = New System.Windows.Forms.ComboBox
        Me.lblView = New System.Windows.Forms.Label
        Me.lblEmployee = New System.Windows.Forms.Label
        Me.jsmcEmployeeID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.hlpApplication = New System.Windows.Forms.HelpProvider
        Me.ctmProductFormSelect = New System.Windows.Forms.ContextMenu
        Me.mnuNewProductItem = New System.Windows.Forms.MenuItem
        Me.mnuNewProductItemCategory = New System.Windows.Forms.MenuItem
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.ctmServiceFormSelect = New System.Windows.Forms.ContextMenu
        Me.mnuNewServiceItem = New System.Windows.Forms.MenuItem
        Me.mnuNewServiceItemCategory = New System.Windows.Forms.MenuItem
        CType(Me.sbPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.bbarMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuHelp})
        '
        'mnuFile
        '
        Me.mnuFile.Index = 0
        Me.mnuFile.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNew, Me.mnuOpen, Me.MenuItem4, Me.mnuPrintPreview, Me.mnuPrint, Me.MenuItem9, Me.mnuExit})
        Me.mnuFile.Text = "&File"
        '
        'mnuNew
        '
        Me.mnuNew.Index = 0
        Me.mnuNew.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewCustomer, Me.mnuNewEmployee, Me.mnuNewProduct, Me.mnuNewService, Me.mnuNewSupplier})
        Me.mnuNew.Text = "Ne&w"
        '
        'mnuNewCustomer
        '
        Me.mnuNewCustomer.Index = 0
        Me.mnuNewCustomer.Text = "&Customer"
        '
        'mnuNewEmployee
        '
        Me.mnuNewEmployee.Index = 1
        Me.mnuNewEmployee.Text = "&Employee"
        '
        'mnuNewProduct
        '
        Me.mnuNewProduct.Index = 2
        Me.mnuNewProduct.Text = "&Product"
        '
        'mnuNewService
        '
        Me.mnuNewService.Index = 3
        Me.mnuNewService.Text = "Se&rvice"
        '
        'mnuNewSupplier
        '
        Me.mnuNewSupplier.Index = 4
        Me.mnuNewSupplier.Text = "S&upplier"
        '
        'mnuOpen
        '
        Me.mnuOpen.Index = 1
        Me.mnuOpen.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuOpenSelected})
        Me.mnuOpen.Text = "&Open"
        '
        'mnuOpenSelected
        '
        Me.mnuOpenSelected.Index = 0
        Me.mnuOpenSelected.Text = "&Selected Item"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'mnuPrintPreview
        '
        Me.mnuPrintPreview.Index = 3
        Me.mnuPrintPreview.Text = "Print Pre&view"
        '
        'mnuPrint
        '
        Me.mnuPrint.Index = 4
        Me.mnuPrint.Text = "&Print"
        '
        'MenuItem9
        '
        Me.MenuItem9.Index = 5
        Me.MenuItem9.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 6
        Me.mnuExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Index = 1
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuView
        '
        Me.mnuView.Index = 2
        Me.mnuView.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShowFields, Me.mnuSort, Me.mnuGroupBy, Me.mnuFormatView, Me.mnuAutomaticFormatting, Me.mnuExpandCollapse, Me.mnuViewSummary, Me.MenuItem7, Me.mnuExplorerBarVisibility, Me.mnuFoldersListVisibility, Me.MenuItem10, Me.mnuGroupByboxVisibility})
        Me.mnuView.Text = "&View"
        '
        'mnuShowFields
        '
        Me.mnuShowFields.Index = 0
        Me.mnuShowFields.Text = "Show Fields..."
        '
        'mnuSort
        '
        Me.mnuSort.Index = 1
        Me.mnuSort.Text = "Sort..."
        '
        'mnuGroupBy
        '
        Me.mnuGroupBy.Index = 2
        Me.mnuGroupBy.Text = "Group By..."
        '
        'mnuFormatView
        '
        Me.mnuFormatView.Index = 3
        Me.mnuFormatView.Text = "Format View..."
        '
        'mnuAutomaticFormatting
        '
        Me.mnuAutomaticFormatting.Index = 4
        Me.mnuAutomaticFormatting.Text = "Automatic Formatting..."
        '
        'mnuExpandCollapse
        '
        Me.mnuExpandCollapse.Index = 5
        Me.mnuExpandCollapse.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuExpand, Me.mnuCollapse})
        Me.mnuExpandCollapse.Text = "Expand/Collapse Groups"
        '
        'mnuExpand
        '
        Me.mnuExpand.Index = 0
        Me.mnuExpand.Text = "Expand All"
        '
        'mnuCollapse
        '
        Me.mnuCollapse.Index = 1
        Me.mnuCollapse.Text = "Collapse All"
        '
        'mnuViewSummary
        '
        Me.mnuViewSummary.Index = 6
        Me.mnuViewSummary.Text = "View Summary..."
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 7
        Me.MenuItem7.Text = "-"
        '
        'mnuExplorerBarVisibility
        '
        Me.mnuExplorerBarVisibility.Checked = True
        Me.mnuExplorerBarVisibility.Index = 8
        Me.mnuExplorerBarVisibility.Text = "Explorer Bar"
        '
        'mnuFoldersListVisibility
        '
        Me.mnuFoldersListVisibility.Checked = True
        Me.mnuFoldersListVisibility.Index = 9
        Me.mnuFoldersListVisibility.Text = "Folders List"
        '
        'MenuItem10
        '
        Me.MenuItem10.Index = 10
        Me.MenuItem10.Text = "-"
        '
        'mnuGroupByboxVisibility
        '
        Me.mnuGroupByboxVisibility.Index = 11
        Me.mnuGroupByboxVisibility.Text = "Group By Box"
        '
        'mnuHelp
        '
        Me.mnuHelp.Index = 3
        Me.mnuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuHelpTopics, Me.mnuAbout})
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpTopics
        '
        Me.mnuHelpTopics.Index = 0
        Me.mnuHelpTopics.Text = "&Help Topics"
        '
        'mnuAbout
        '
        Me.mnuAbout.Index = 1
        Me.mnuAbout.Text = "&About"
        '
        'tbMain
        '
        Me.tbMain.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tbMain.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnNew, Me.tbtnEdit, Me.tbtnSep1, Me.tbtnPrint, Me.tbtnPrintPreview, Me.tbtnSep2, Me.tbtnDay, Me.tbtnWorkWeek, Me.tbtnWeek, Me.tbtnMonth, Me.tbtnSep3, Me.tbtnMultiOwner, Me.tbtnSep4})
        Me.tbMain.DropDownArrows = True
        Me.tbMain.ImageList = Me.imlSmallIcons
        Me.tbMain.Location = New System.Drawing.Point(0, 0)
        Me.tbMain.Name = "tbMain"
        Me.tbMain.ShowToolTips = True
        Me.tbMain.Size = New System.Drawing.Size(1191, 29)
        Me.tbMain.TabIndex = 0
        Me.tbMain.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbtnNew
        '
        Me.tbtnNew.Enabled = False
        Me.tbtnNew.ImageIndex = 2
        Me.tbtnNew.Tag = "AddNew"
        Me.tbtnNew.Text = "New..."
        '
        'tbtnEdit
        '
        Me.tbtnEdit.ImageIndex = 1
        Me.tbtnEdit.Tag = "Edit"
        Me.tbtnEdit.ToolTipText = "Edit"
        '
        'tbtnSep1
        '
        Me.tbtnSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnPrint
        '
        Me.tbtnPrint.ImageIndex = 9
        Me.tbtnPrint.Tag = "Print"
        Me.tbtnPrint.ToolTipText = "Print"
        '
        'tbtnPrintPreview
        '
        Me.tbtnPrintPreview.ImageIndex = 10
        Me.tbtnPrintPreview.Tag = "PrintPreview"
        Me.tbtnPrintPreview.ToolTipText = "Print Preview"
        '
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnDay
        '
        Me.tbtnDay.ImageIndex = 13
        Me.tbtnDay.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbtnDay.Tag = "Day"
        Me.tbtnDay.Text = "Day"
        '
        'tbtnWorkWeek
        '
        Me.tbtnWorkWeek.ImageIndex = 14
        Me.tbtnWorkWeek.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbtnWorkWeek.Tag = "WorkWeek"
        Me.tbtnWorkWeek.Text = "Work Week"
        '
        'tbtnWeek
        '
        Me.tbtnWeek.ImageIndex = 15
        Me.tbtnWeek.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbtnWeek.Tag = "Week"
        Me.tbtnWeek.Text = "Week"
        '
        'tbtnMonth
        '
        Me.tbtnMonth.ImageIndex = 16
        Me.tbtnMonth.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbtnMonth.Tag = "Month"
        Me.tbtnMonth.Text = "Month"
        '
        'tbtnSep3
        '
        Me.tbtnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnMultiOwner
        '
        Me.tbtnMultiOwner.ImageIndex = 11
        Me.tbtnMultiOwner.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.tbtnMultiOwner.Tag = "MultiOwner"
        Me.tbtnMultiOwner.Text = "Multi Owner"
        '
        'tbtnSep4
        '
        Me.tbtnSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'imlSmallIcons
        '
        Me.imlSmallIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlSmallIcons.ImageStream = CType(resources.GetObject("imlSmallIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlSmallIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'sbMain
        '
        Me.sbMain.Location = New System.Drawing.Point(0, 723)
        Me.sbMain.Name = "sbMain"
        Me.sbMain.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.sbPanel1})
        Me.sbMain.ShowPanels = True
        Me.sbMain.Size = New System.Drawing.Size(1191, 32)
        Me.sbMain.TabIndex = 1
        '
        'sbPanel1
        '
        Me.sbPanel1.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.sbPanel1.Width = 140
        '
        'imlLargeIcons
        '
        Me.imlLargeIcons.ImageSize = New System.Drawing.Size(32, 32)
        Me.imlLargeIcons.ImageStream = CType(resources.GetObject("imlLargeIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlLargeIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Controls.Add(Me.lblCatalogName)
        Me.Panel1.Controls.Add(Me.lblCatalogImage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.ForeColor = System.Drawing.SystemColors.ControlLight
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1191, 37)
        Me.Panel1.TabIndex = 2
        '
        'lblCatalogName
        '
        Me.lblCatalogName.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCatalogName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCatalogName.Location = New System.Drawing.Point(934, 0)
        Me.lblCatalogName.Name = "lblCatalogName"
        Me.lblCatalogName.Size = New System.Drawing.Size(222, 37)
        Me.lblCatalogName.TabIndex = 2
        Me.lblCatalogName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCatalogImage
        '
        Me.lblCatalogImage.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCatalogImage.ImageList = Me.imlSmallIcons
        Me.lblCatalogImage.Location = New System.Drawing.Point(1156, 0)
        Me.lblCatalogImage.Name = "lblCatalogImage"
        Me.lblCatalogImage.Size = New System.Drawing.Size(35, 37)
        Me.lblCatalogImage.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.panRight)
        Me.Panel2.Controls.Add(Me.sptTreeView)
        Me.Panel2.Controls.Add(Me.tvwCatalogs)
        Me.Panel2.Controls.Add(Me.sptButtonBar)
        Me.Panel2.Controls.Add(Me.bbarMain)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.DockPadding.All = 2
        Me.Panel2.Location = New System.Drawing.Point(0, 66)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1191, 657)
        Me.Panel2.TabIndex = 4
        '
        'panRight
        '
        Me.panRight.BackColor = System.Drawing.SystemColors.Window
        Me.panRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panRight.Location = New System.Drawing.Point(465, 2)
        Me.panRight.Name = "panRight"
        Me.panRight.Size = New System.Drawing.Size(724, 653)
        Me.panRight.TabIndex = 4
        '
        'sptTreeView
        '
        Me.sptTreeView.Location = New System.Drawing.Point(461, 2)
        Me.sptTreeView.Name = "sptTreeView"
        Me.sptTreeView.Size = New System.Drawing.Size(4, 653)
        Me.sptTreeView.TabIndex = 3
        Me.sptTreeView.TabStop = False
        Me.sptTreeView.Visible = False
        '
        'tvwCatalogs
        '
        Me.tvwCatalogs.Dock = System.Windows.Forms.DockStyle.Left
        Me.tvwCatalogs.HideSelection = False
        Me.tvwCatalogs.ImageList = Me.imlSmallIcons
        Me.tvwCatalogs.Location = New System.Drawing.Point(183, 2)
        Me.tvwCatalogs.Name = "tvwCatalogs"
        Me.tvwCatalogs.Size = New System.Drawing.Size(278, 653)
        Me.tvwCatalogs.TabIndex = 2
        Me.tvwCatalogs.Visible = False
        '
        'sptButtonBar
        '
        Me.sptButtonBar.Location = New System.Drawing.Point(177, 2)
        Me.sptButtonBar.Name = "sptButtonBar"
        Me.sptButtonBar.Size = New System.Drawing.Size(6, 653)
        Me.sptButtonBar.TabIndex = 1
        Me.sptButtonBar.TabStop = False
        '
        'bbarMain
        '
        Me.bbarMain.Alpha = 255
        Me.bbarMain.BackColor = System.Drawing.SystemColors.Control
        Me.bbarMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.bbarMain.ForeColor = System.Drawing.SystemColors.ControlText
        ButtonBarItem1.Key = "Home"
        ButtonBarItem1.LargeImageIndex = 0
        ButtonBarItem1.SmallImageIndex = 0
        ButtonBarItem1.Text = "Home"
        ButtonBarItem2.Key = "Schedule"
        ButtonBarItem2.LargeImageIndex = 6
        ButtonBarItem2.SmallImageIndex = 8
        ButtonBarItem2.Text = "Schedule"
        ButtonBarItem3.Key = "Timeline"
        ButtonBarItem3.LargeImageIndex = 7
        ButtonBarItem3.SmallImageIndex = 17
        ButtonBarItem3.Text = "Timeline"
        ButtonBarItem4.Key = "Sales"
        ButtonBarItem4.LargeImageIndex = 11
        ButtonBarItem4.SmallImageIndex = 21
        ButtonBarItem4.Text = "Sales"
        ButtonBarItem5.Key = "Reports"
        ButtonBarItem5.LargeImageIndex = 12
        ButtonBarItem5.SmallImageIndex = 22
        ButtonBarItem5.Text = "Reports"
        ButtonBarGroup1.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {ButtonBarItem1, ButtonBarItem2, ButtonBarItem3, ButtonBarItem4, ButtonBarItem5})
        ButtonBarGroup1.Key = "Group1"
        ButtonBarGroup1.Text = "Task Views"
        ButtonBarItem6.Key = "Customers1"
        ButtonBarItem6.LargeImageIndex = 1
        ButtonBarItem6.SmallImageIndex = 2
        ButtonBarItem6.Text = "Customers"
        ButtonBarItem7.Key = "Employees1"
        ButtonBarItem7.LargeImageIndex = 3
        ButtonBarItem7.SmallImageIndex = 4
        ButtonBarItem7.Text = "Employees"
        ButtonBarItem8.Key = "Suppliers1"
        ButtonBarItem8.LargeImageIndex = 2
        ButtonBarItem8.SmallImageIndex = 3
        ButtonBarItem8.Text = "Suppliers"
        ButtonBarItem9.Key = "Products1"
        ButtonBarItem9.LargeImageIndex = 4
        ButtonBarItem9.SmallImageIndex = 5
        ButtonBarItem9.Text = "Products"
        ButtonBarItem10.Key = "Orders1"
        ButtonBarItem10.LargeImageIndex = 5
        ButtonBarItem10.SmallImageIndex = 7
        ButtonBarItem10.Text = "Orders"
        ButtonBarItem11.Key = "Services1"
        ButtonBarItem11.LargeImageIndex = 9
        ButtonBarItem11.SmallImageIndex = 20
        ButtonBarItem11.Text = "Services"
        ButtonBarGroup2.Items.AddRange(New Janus.Windows.ButtonBar.ButtonBarItem() {ButtonBarItem6, ButtonBarItem7, ButtonBarItem8, ButtonBarItem9, ButtonBarItem10, ButtonBarItem11})
        ButtonBarGroup2.Key = "Group2"
        ButtonBarGroup2.Text = "Data Views"
        Me.bbarMain.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {ButtonBarGroup1, ButtonBarGroup2})
        Me.bbarMain.HoverItemFormatStyle.BackColor = System.Drawing.SystemColors.Highlight
        Me.bbarMain.HoverItemFormatStyle.Blend = 0.7!
        Me.bbarMain.ItemAppearance = Janus.Windows.ButtonBar.ItemAppearance.SmallIcons
        Me.bbarMain.ItemsFormatStyle.Blend = 0.2!
        Me.bbarMain.LargeImageList = Me.imlLargeIcons
        Me.bbarMain.Location = New System.Drawing.Point(2, 2)
        Me.bbarMain.Name = "bbarMain"
        Me.bbarMain.SelectedItemFormatStyle.BackColor = System.Drawing.SystemColors.Highlight
        Me.bbarMain.SelectedItemFormatStyle.Blend = 0.75!
        Me.bbarMain.ShadowOnHover = True
        Me.bbarMain.Size = New System.Drawing.Size(175, 653)
        Me.bbarMain.SmallImageList = Me.imlSmallIcons
        Me.bbarMain.TabIndex = 0
        Me.bbarMain.Text = "ButtonBar1"
        '
        'cboViews
        '
        Me.cboViews.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboViews.Location = New System.Drawing.Point(630, 0)
        Me.cboViews.Name = "cboViews"
        Me.cboViews.Size = New System.Drawing.Size(199, 25)
        Me.cboViews.TabIndex = 0
        '
        'lblView
        '
        Me.lblView.AutoSize = True
        Me.lblView.Location = New System.Drawing.Point(580, 5)
        Me.lblView.Name = "lblView"
        Me.lblView.Size = New System.Drawing.Size(40, 20)
        Me.lblView.TabIndex = 5
        Me.lblView.Text = "View:"
        '
        'lblEmployee
        '
        Me.lblEmployee.AutoSize = True
        Me.lblEmployee.Location = New System.Drawing.Point(840, 5)
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Size = New System.Drawing.Size(71, 20)
        Me.lblEmployee.TabIndex = 7
        Me.lblEmployee.Text = "Employee:"
        '
        'jsmcEmployeeID
        '
        Me.jsmcEmployeeID.AutoSize = False
        Me.jsmcEmployeeID.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcEmployeeID.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Caption>EmployeeList</Caption><Columns Collection=" & _
            """true""><Column0 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSize>False</" & _
            "AllowSize><AllowSort>False</AllowSort><ColumnType>BoundImage</ColumnType><DataMe" & _
            "mber>ImageBytes</DataMember><ImageSize>16, 16</ImageSize><Key>Photo</Key><Positi" & _
            "on>0</Position><Width>22</Width></Column0><Column1 ID=""EmployeeID""><Caption>Em" & _
            "ployeeID</Caption><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key><Posit" & _
            "ion>1</Position><Visible>False</Visible><Width>75</Width></Column1><Column2 ID=""" & _
            "Name""><Caption>Name</Caption><DataMember>Name</DataMember><Key>Name</Key><Posit" & _
            "ion>2</Position><Width>175</Width></Column2></Columns><GroupCondition ID="""" /><Key>" & _
            "EmployeeList</Key></RootTable><WatermarkImage /><ThemedAreas>None</ThemedAreas><" & _
            "Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ColumnHea" & _
            "ders>False</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GridLines>N" & _
            "one</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlig" & _
            "ht</HideSelection><DisplayMember>Name</DisplayMember><ValueMember>Value</ValueMe" & _
            "mber><ImageColumnIndex>0</ImageColumnIndex></GridEXLayoutData>"
        Me.jsmcEmployeeID.DesignTimeLayout = GridEXLayout2
        Me.jsmcEmployeeID.DisplayMember = "Name"
        Me.jsmcEmployeeID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcEmployeeID.HasImage = True
        Me.jsmcEmployeeID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Center
        Me.jsmcEmployeeID.Location = New System.Drawing.Point(925, 0)
        Me.jsmcEmployeeID.Name = "jsmcEmployeeID"
        Me.jsmcEmployeeID.Size = New System.Drawing.Size(195, 26)
        Me.jsmcEmployeeID.TabIndex = 8
        Me.jsmcEmployeeID.ThemedAreas = Janus.Windows.GridEX.ComboThemedArea.None
        Me.jsmcEmployeeID.ValueMember = "Value"
        '
        'hlpApplication
        '
        Me.hlpApplication.HelpNamespace = System.IO.Path.Combine(Application.StartupPath, "ApptBook.chm")
        '
        'ctmProductFormSelect
        '
        Me.ctmProductFormSelect.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewProductItem, Me.mnuNewProductItemCategory})
        '
        'mnuNewProductItem
        '
        Me.mnuNewProductItem.Index = 0
        Me.mnuNewProductItem.Text = "Product"
        '
        'mnuNewProductItemCategory
        '
        Me.mnuNewProductItemCategory.Index = 1
        Me.mnuNewProductItemCategory.Text = "Product Category"
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'ctmServiceFormSelect
        '
        Me.ctmServiceFormSelect.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuNewServiceItem, Me.mnuNewServiceItemCategory})
        '
        'mnuNewServiceItem
        '
        Me.mnuNewServiceItem.Index = 0
        Me.mnuNewServiceItem.Text = "Service"
        '
        'mnuNewServiceItemCategory
        '
        Me.mnuNewServiceItemCategory.Index = 1
        Me.mnuNewServiceItemCategory.Text = "Service Category"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.ClientSize = New System.Drawing.Size(1191, 755)
        Me.Controls.Add(Me.jsmcEmployeeID)
        Me.Controls.Add(Me.lblEmployee)
        Me.Controls.Add(Me.lblView)
        Me.Controls.Add(Me.cboViews)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.sbMain)
        Me.Controls.Add(Me.tbMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Menu = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "cyrivik Software Appointment Book"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.sbPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.bbarMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents mnuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuFile As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNew As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewCustomer As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewEmployee As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewProduct As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewService As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewSupplier As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.MenuItem
    Friend WithEvents mnuOpenSelected As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrintPreview As System.Windows.Forms.MenuItem
    Friend WithEvents mnuPrint As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem9 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mnuView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuShowFields As System.Windows.Forms.MenuItem
    Friend WithEvents mnuSort As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupBy As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFormatView As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAutomaticFormatting As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExpandCollapse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExpand As System.Windows.Forms.MenuItem
    Friend WithEvents mnuCollapse As System.Windows.Forms.MenuItem
    Friend WithEvents mnuViewSummary As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExplorerBarVisibility As System.Windows.Forms.MenuItem
    Friend WithEvents mnuFoldersListVisibility As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem10 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuGroupByboxVisibility As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents mnuHelpTopics As System.Windows.Forms.MenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents tbMain As System.Windows.Forms.ToolBar
    Friend WithEvents tbtnNew As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnEdit As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnPrintPreview As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnDay As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnWorkWeek As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnWeek As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnMonth As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnMultiOwner As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep4 As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlSmallIcons As System.Windows.Forms.ImageList
    Friend WithEvents sbMain As System.Windows.Forms.StatusBar
    Friend WithEvents sbPanel1 As System.Windows.Forms.StatusBarPanel
    Friend WithEvents imlLargeIcons As System.Windows.Forms.ImageList
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCatalogName As System.Windows.Forms.Label
    Friend WithEvents lblCatalogImage As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents panRight As System.Windows.Forms.Panel
    Friend WithEvents sptTreeView As System.Windows.Forms.Splitter
    Friend WithEvents tvwCatalogs As System.Windows.Forms.TreeView
    Friend WithEvents sptButtonBar As System.Windows.Forms.Splitter
    Friend WithEvents bbarMain As Janus.Windows.ButtonBar.ButtonBar
    Friend WithEvents cboViews As System.Windows.Forms.ComboBox
    Friend WithEvents lblView As System.Windows.Forms.Label
    Friend WithEvents lblEmployee As System.Windows.Forms.Label
    Friend WithEvents jsmcEmployeeID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents hlpApplication As System.Windows.Forms.HelpProvider
    Friend WithEvents ctmProductFormSelect As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuNewProductItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewProductItemCategory As System.Windows.Forms.MenuItem
    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Friend WithEvents ctmServiceFormSelect As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuNewServiceItem As System.Windows.Forms.MenuItem
    Friend WithEvents mnuNewServiceItemCategory As System.Windows.Forms.MenuItem

End Class
