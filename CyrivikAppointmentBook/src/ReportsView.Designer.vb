Partial Class ReportsView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents tbtnNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents Toolbar1 As System.Windows.Forms.ToolBar
    Friend WithEvents tbtnPrev As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents tbtnZoom As System.Windows.Forms.ToolBarButton
    Friend WithEvents imlToolbarIcons As System.Windows.Forms.ImageList
    Friend WithEvents tbtnPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbutton3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents cmbReport As System.Windows.Forms.ComboBox
    Friend WithEvents C1Report1 As C1.Win.C1Report.C1Report
    Friend WithEvents tbbuttonPageSetup As System.Windows.Forms.ToolBarButton
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents lblReportSelect As System.Windows.Forms.Label
    Friend WithEvents tbtnPageSetup As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbuttonSep2 As System.Windows.Forms.ToolBarButton
    Friend WithEvents mnuZoom As System.Windows.Forms.ContextMenu
    Friend WithEvents mz100 As System.Windows.Forms.MenuItem
    Friend WithEvents mzPage As System.Windows.Forms.MenuItem
    Friend WithEvents mzTwoPages As System.Windows.Forms.MenuItem
    Friend WithEvents mzThumbnails As System.Windows.Forms.MenuItem
    Friend WithEvents tbbuttonPrint As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbuttonSep1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents status As System.Windows.Forms.StatusBar
    Friend WithEvents tbbuttonFirst As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbuttonPrev As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbuttonZoom As System.Windows.Forms.ToolBarButton
    Friend WithEvents ToolBarButton1 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbuttonLast As System.Windows.Forms.ToolBarButton
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents tbtnSep3 As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbbuttonNext As System.Windows.Forms.ToolBarButton
    Friend WithEvents tbtnSep2 As System.Windows.Forms.ToolBarButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ReportsView))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.Toolbar1 = New System.Windows.Forms.ToolBar()
        Me.tbtnFirst = New System.Windows.Forms.ToolBarButton()
        Me.tbtnPrev = New System.Windows.Forms.ToolBarButton()
        Me.tbtnNext = New System.Windows.Forms.ToolBarButton()
        Me.tbtnLast = New System.Windows.Forms.ToolBarButton()
        Me.tbtnSep1 = New System.Windows.Forms.ToolBarButton()
        Me.tbtnZoom = New System.Windows.Forms.ToolBarButton()
        Me.mnuZoom = New System.Windows.Forms.ContextMenu()
        Me.mz100 = New System.Windows.Forms.MenuItem()
        Me.mzPage = New System.Windows.Forms.MenuItem()
        Me.mzTwoPages = New System.Windows.Forms.MenuItem()
        Me.mzThumbnails = New System.Windows.Forms.MenuItem()
        Me.tbtnSep2 = New System.Windows.Forms.ToolBarButton()
        Me.tbtnPageSetup = New System.Windows.Forms.ToolBarButton()
        Me.tbtnSep3 = New System.Windows.Forms.ToolBarButton()
        Me.tbtnPrint = New System.Windows.Forms.ToolBarButton()
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton()
        Me.imlToolbarIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.status = New System.Windows.Forms.StatusBar()
        Me.tbbuttonFirst = New System.Windows.Forms.ToolBarButton()
        Me.tbbuttonPrev = New System.Windows.Forms.ToolBarButton()
        Me.tbbuttonNext = New System.Windows.Forms.ToolBarButton()
        Me.tbbuttonLast = New System.Windows.Forms.ToolBarButton()
        Me.tbbuttonSep1 = New System.Windows.Forms.ToolBarButton()
        Me.tbbuttonZoom = New System.Windows.Forms.ToolBarButton()
        Me.cmbReport = New System.Windows.Forms.ComboBox()
        Me.C1Report1 = New C1.Win.C1Report.C1Report()
        Me.tbbuttonPrint = New System.Windows.Forms.ToolBarButton()
        Me.tbbuttonSep2 = New System.Windows.Forms.ToolBarButton()
        Me.lblReportSelect = New System.Windows.Forms.Label()
        Me.tbbuttonPageSetup = New System.Windows.Forms.ToolBarButton()
        Me.tbbutton3 = New System.Windows.Forms.ToolBarButton()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.Panel1.SuspendLayout()
        CType(Me.C1Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel1.Controls.Add(Me.Toolbar1)
        Me.Panel1.Controls.Add(Me.status)
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 440)
        Me.Panel1.TabIndex = 1
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.AutoZoom = False
        Me.PrintPreviewControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(0, 28)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(848, 388)
        Me.PrintPreviewControl1.TabIndex = 12
        Me.PrintPreviewControl1.Zoom = 0.3
        '
        'Toolbar1
        '
        Me.Toolbar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.Toolbar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnFirst, Me.tbtnPrev, Me.tbtnNext, Me.tbtnLast, Me.tbtnSep1, Me.tbtnZoom, Me.tbtnSep2, Me.tbtnPageSetup, Me.tbtnSep3, Me.tbtnPrint, Me.ToolBarButton1})
        Me.Toolbar1.DropDownArrows = True
        Me.Toolbar1.ImageList = Me.imlToolbarIcons
        Me.Toolbar1.Location = New System.Drawing.Point(0, 0)
        Me.Toolbar1.Name = "Toolbar1"
        Me.Toolbar1.ShowToolTips = True
        Me.Toolbar1.Size = New System.Drawing.Size(848, 28)
        Me.Toolbar1.TabIndex = 11
        Me.Toolbar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbtnFirst
        '
        Me.tbtnFirst.ImageIndex = 7
        Me.tbtnFirst.Tag = "First"
        Me.tbtnFirst.ToolTipText = "First Page"
        '
        'tbtnPrev
        '
        Me.tbtnPrev.ImageIndex = 8
        Me.tbtnPrev.Tag = "Prev"
        Me.tbtnPrev.ToolTipText = "Previous Page"
        '
        'tbtnNext
        '
        Me.tbtnNext.ImageIndex = 9
        Me.tbtnNext.Tag = "Next"
        Me.tbtnNext.ToolTipText = "Next Page"
        '
        'tbtnLast
        '
        Me.tbtnLast.ImageIndex = 10
        Me.tbtnLast.Tag = "Last"
        Me.tbtnLast.ToolTipText = "Last Page"
        '
        'tbtnSep1
        '
        Me.tbtnSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnZoom
        '
        Me.tbtnZoom.DropDownMenu = Me.mnuZoom
        Me.tbtnZoom.ImageIndex = 2
        Me.tbtnZoom.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbtnZoom.Tag = "Zoom"
        Me.tbtnZoom.Text = "Zoom"
        Me.tbtnZoom.ToolTipText = "Zoom"
        '
        'mnuZoom
        '
        Me.mnuZoom.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mz100, Me.mzPage, Me.mzTwoPages, Me.mzThumbnails})
        '
        'mz100
        '
        Me.mz100.Index = 0
        Me.mz100.Text = "100%"
        '
        'mzPage
        '
        Me.mzPage.Index = 1
        Me.mzPage.Text = "Full Page"
        '
        'mzTwoPages
        '
        Me.mzTwoPages.Index = 2
        Me.mzTwoPages.Text = "Two Pages"
        '
        'mzThumbnails
        '
        Me.mzThumbnails.Index = 3
        Me.mzThumbnails.Text = "Thumbnails"
        '
        'tbtnSep2
        '
        Me.tbtnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnPageSetup
        '
        Me.tbtnPageSetup.ImageIndex = 6
        Me.tbtnPageSetup.Tag = "PageSetup"
        Me.tbtnPageSetup.Text = "Page Setup..."
        Me.tbtnPageSetup.ToolTipText = "Page Setup..."
        '
        'tbtnSep3
        '
        Me.tbtnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbtnPrint
        '
        Me.tbtnPrint.ImageIndex = 5
        Me.tbtnPrint.Tag = "Print"
        Me.tbtnPrint.Text = "Print"
        Me.tbtnPrint.ToolTipText = "Print"
        '
        'imlToolbarIcons
        '
        Me.imlToolbarIcons.ColorDepth = System.Windows.Forms.ColorDepth.Depth16Bit
        Me.imlToolbarIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlToolbarIcons.ImageStream = CType(resources.GetObject("imlToolbarIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlToolbarIcons.TransparentColor = System.Drawing.Color.Transparent
        '
        'status
        '
        Me.status.Location = New System.Drawing.Point(0, 416)
        Me.status.Name = "status"
        Me.status.Size = New System.Drawing.Size(848, 24)
        Me.status.TabIndex = 10
        Me.status.Text = "Ready"
        '
        'tbbuttonFirst
        '
        Me.tbbuttonFirst.ImageIndex = 0
        Me.tbbuttonFirst.Tag = "First"
        '
        'tbbuttonPrev
        '
        Me.tbbuttonPrev.ImageIndex = 0
        Me.tbbuttonPrev.Tag = "Prev"
        '
        'tbbuttonNext
        '
        Me.tbbuttonNext.ImageIndex = 1
        Me.tbbuttonNext.Tag = "Next"
        '
        'tbbuttonLast
        '
        Me.tbbuttonLast.ImageIndex = 1
        Me.tbbuttonLast.Tag = "Last"
        '
        'tbbuttonSep1
        '
        Me.tbbuttonSep1.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'tbbuttonZoom
        '
        Me.tbbuttonZoom.DropDownMenu = Me.mnuZoom
        Me.tbbuttonZoom.ImageIndex = 2
        Me.tbbuttonZoom.Style = System.Windows.Forms.ToolBarButtonStyle.DropDownButton
        Me.tbbuttonZoom.Tag = "Zoom"
        Me.tbbuttonZoom.Text = " Zoom"
        '
        'cmbReport
        '
        Me.cmbReport.Location = New System.Drawing.Point(192, 8)
        Me.cmbReport.Name = "cmbReport"
        Me.cmbReport.Size = New System.Drawing.Size(368, 21)
        Me.cmbReport.TabIndex = 2
        '
        'C1Report1
        '
        Me.C1Report1.ReportDefinition = "<!--Report *** Employees ***--><Report><Name>Employees</Name><DataSource><Conne" & _
            "ctionString>PROVIDER=Microsoft.Jet.OLEDB.4.0;DATA SOURCE=F:\MyDocuments\Visual St" & _
            "udio Projects\AppointmentBook (Project Files)\bin\Data\AppointmentBook.mdb;PERSIS" & _
            "T SECURITY INFO=FALSE;Jet OLEDB:System database=C:\Documents and Settings\Adminis" & _
            "trator\Application Data\Microsoft\Access\System.mdw</ConnectionString><RecordSou" & _
            "rce>Employees</RecordSource></DataSource><Layout><Width>6029</Width><MarginLeft>" & _
            "1444</MarginLeft><MarginTop>1442</MarginTop><MarginRight>1442</MarginRight><Margi" & _
            "nBottom>1442</MarginBottom></Layout><Font><Name>Microsoft Sans Serif</Name><Size" & _
            ">9</Size></Font><Groups /><Sections><Section><Name>Detail</Name><Type>0</Type><H" & _
            "eight>1701</Height><CanGrow>0</CanGrow></Section><Section><Name>Header</Name><Ty" & _
            "pe>1</Type><Visible>0</Visible></Section><Section><Name>Footer</Name><Type>2</Ty" & _
            "pe><Visible>0</Visible></Section><Section><Name>PageHeaderSection</Name><Type>3<" & _
            "/Type><Height>1134</Height></Section><Section><Name>PageFooterSection</Name><Type" & _
            ">4</Type><Height>1134</Height></Section></Sections><Fields><Field><Name>LastName" & _
            "</Name><Section>0</Section><Text>LastName</Text><Calculated>-1</Calculated><Left" & _
            ">936</Left><Top>156</Top><Width>1704</Width><Height>240</Height><BackStyle>1</Ba" & _
            "ckStyle><Font><Name>Arial</Name><Size>8</Size></Font></Field><Field><Name>Label0" & _
            "</Name><Section>0</Section><Text>Last Name:</Text><Top>170</Top><Width>876</Widt" & _
            "h><Height>216</Height><Font><Name>Arial</Name><Size>8</Size></Font></Field><Field" & _
            "><Name>FirstName</Name><Section>0</Section><Text>FirstName</Text><Calculated>-1<" & _
            "/Calculated><Left>936</Left><Top>672</Top><Width>1704</Width><Height>240</Height" & _
            "><BackStyle>1</BackStyle><Font><Name>Arial</Name><Size>8</Size></Font></Field><F" & _
            "ield><Name>Label1</Name><Section>0</Section><Text>First Name:</Text><Left>12</Le" & _
            "ft><Top>660</Top><Width>888</Width><Height>216</Height><Font><Name>Arial</Name><" & _
            "Size>8</Size></Font></Field></Fields></Report>"
        Me.C1Report1.ReportName = "Employees"
        '
        'tbbuttonPrint
        '
        Me.tbbuttonPrint.ImageIndex = 5
        Me.tbbuttonPrint.Tag = "Print"
        Me.tbbuttonPrint.Text = "Print"
        '
        'tbbuttonSep2
        '
        Me.tbbuttonSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'lblReportSelect
        '
        Me.lblReportSelect.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblReportSelect.Location = New System.Drawing.Point(8, 8)
        Me.lblReportSelect.Name = "lblReportSelect"
        Me.lblReportSelect.Size = New System.Drawing.Size(176, 24)
        Me.lblReportSelect.TabIndex = 3
        Me.lblReportSelect.Text = "Select a Report to View:"
        Me.lblReportSelect.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbbuttonPageSetup
        '
        Me.tbbuttonPageSetup.ImageIndex = 6
        Me.tbbuttonPageSetup.Tag = "PageSetup"
        Me.tbbuttonPageSetup.Text = "Page Setup"
        '
        'tbbutton3
        '
        Me.tbbutton3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ReportsView
        '
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.lblReportSelect)
        Me.Controls.Add(Me.cmbReport)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ReportsView"
        Me.Size = New System.Drawing.Size(856, 496)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
