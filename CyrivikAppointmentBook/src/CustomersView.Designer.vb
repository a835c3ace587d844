Partial Class CustomersView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents jsgCustomers As Janus.Windows.GridEX.GridEX
    Friend WithEvents jspdCustomers As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents GridEXHandler1 As Cyrivik.AppointmentBook.GridEXHandler
    Friend WithEvents gxHandler As Cyrivik.AppointmentBook.GridEXHandler
    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            Me.SaveLayout()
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
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(CustomersView))
        Me.jsgCustomers = New Janus.Windows.GridEX.GridEX
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.jspdCustomers = New Janus.Windows.GridEX.GridEXPrintDocument
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        CType(Me.jsgCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jsgCustomers
        '
        Me.jsgCustomers.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.jsgCustomers.AllowRemoveColumns = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.jsgCustomers.CardCaptionPrefix = "Customer:"
        Me.jsgCustomers.DelayEditionOnClick = True
        Me.jsgCustomers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgCustomers.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgCustomers.ExpandableGroups = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.jsgCustomers.ExternalImageList = Me.imlGridImages
        Me.jsgCustomers.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.jsgCustomers.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgCustomers.GroupByBoxVisible = False
        Me.jsgCustomers.GroupRowFormatStyle.BackColor = System.Drawing.SystemColors.Window
        Me.jsgCustomers.GroupRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.jsgCustomers.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.jsgCustomers.IncrementalSearchMode = Janus.Windows.GridEX.IncrementalSearchMode.FirstCharacter
        GridEXLayout1.Key = "By City"
        GridEXLayout1.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
        "lumn0 ID=""Icon"" /><Column1 ID=""CustomerID"" /><Column2 ID=""LastName"" /><Column3 I" & _
        "D=""FirstName"" /><Column4 ID=""Title"" /><Column5 ID=""Address"" /><Column6 ID=""City""" & _
        " /><Column7 ID=""State""><DataMember>State</DataMember><DefaultGroupPrefix>State:<" & _
        "/DefaultGroupPrefix></Column7><Column8 ID=""PostCode"" /><Column9 ID=""Country"" /><C" & _
        "olumn10 ID=""Phone"" /><Column11 ID=""Fax"" /><Column12 ID=""Mobile""><Caption>Mobile<" & _
        "/Caption><DataMember>Mobile</DataMember><DefaultGroupPrefix>Mobile:</DefaultGroup" & _
        "Prefix><Key>Mobile</Key><Position>12</Position></Column12></Columns><Groups Coll" & _
        "ection=""true""><Group0 ID=""Group0""><ColIndex>6</ColIndex></Group0></Groups><GroupH" & _
        "eaderTotals Collection=""true""><GroupHeaderTotal0 ID=""Count""><AggregateFunction>" & _
        "Count</AggregateFunction><TotalSuffix> Customers)</TotalSuffix><Key>Count</Key><" & _
        "/GroupHeaderTotal0></GroupHeaderTotals></RootTable></GridEXLayoutData>"
        GridEXLayout2.Key = "Address Cards"
        GridEXLayout2.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
        "lumn0 ID=""Icon""><Visible>False</Visible></Column0><Column1 ID=""CustomerID""><Cap" & _
        "tion>Customer ID:</Caption></Column1><Column2 ID=""LastName""><Caption>Last Name:<" & _
        "/Caption></Column2><Column3 ID=""FirstName""><Caption>First Name:</Caption></Colu" & _
        "mn3><Column4 ID=""Title""><Caption>Title:</Caption></Column4><Column5 ID=""Address" & _
        """><Caption>Address:</Caption><MaxLines>2</MaxLines><MinLines>2</MinLines><TextAl" & _
        "ignment>Near</TextAlignment><WordWrap>True</WordWrap></Column5><Column6 ID=""City" & _
        """><Caption>City:</Caption></Column6><Column7 ID=""State""><Caption>State:</Captio" & _
        "n><DataMember>State</DataMember><DefaultGroupPrefix>State:</DefaultGroupPrefix></" & _
        "Column7><Column8 ID=""PostCode""><Caption>Post Code:</Caption></Column8><Column9 I" & _
        "D=""Country""><Caption>Country:</Caption></Column9><Column10 ID=""Phone""><Caption>" & _
        "Phone:</Caption></Column10><Column11 ID=""Fax""><Caption>Fax:</Caption></Column11>" & _
        "<Column12 ID=""Mobile""><Caption>Mobile</Caption><DataMember>Mobile</DataMember><K" & _
        "ey>Mobile</Key><Position>12</Position></Column12></Columns></RootTable><View>Card" & _
        "View</View></GridEXLayoutData>"
        GridEXLayout3.Key = "Directory"
        GridEXLayout3.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
        "lumn0 ID=""Icon"" /><Column1 ID=""CustomerID""><Width>71</Width></Column1><Column2 I" & _
        "D=""LastName"" /><Column3 ID=""FirstName""><Width>124</Width></Column3><Column4 ID=" & _
        """Title"" /><Column5 ID=""Address""><Width>165</Width></Column5><Column6 ID=""City"" />" & _
        "<Column7 ID=""State""><DataMember>State</DataMember><DefaultGroupPrefix>State:</De" & _
        "faultGroupPrefix></Column7><Column8 ID=""PostCode"" /><Column9 ID=""Country"" /><Colu" & _
        "mn10 ID=""Phone"" /><Column11 ID=""Fax"" /><Column12 ID=""Mobile""><Caption>Mobile</Ca" & _
        "ption><DataMember>Mobile</DataMember><Key>Mobile</Key><Position>12</Position></C" & _
        "olumn12></Columns><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex" & _
        ">6</ColIndex></SortKey0></SortKeys></RootTable><SelectedFormatStyle><Alpha>120</A" & _
        "lpha><BackColorAlphaMode>UseAlpha</BackColorAlphaMode></SelectedFormatStyle><Wat" & _
        "ermarkImage><Size>160, 160</Size><WashMode>UseWashColor</WashMode></WatermarkIma" & _
        "ge><DefaultBackColorAlphaMode>Transparent</DefaultBackColorAlphaMode><ThemedAreas" & _
        ">ScrollBars, EditControls, Headers, GroupByBox, TreeGliphs, ControlBorder</Themed" & _
        "Areas><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible></Gr" & _
        "idEXLayoutData>"
        GridEXLayout4.IsCurrentLayout = True
        GridEXLayout4.Key = "Alphabetical List"
        GridEXLayout4.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
        "lumn0 ID=""Icon"" /><Column1 ID=""CustomerID"" /><Column2 ID=""LastName""><DefaultGrou" & _
        "pInterval>Alphabetical</DefaultGroupInterval><GroupRowStyle><FontBold>True</FontB" & _
        "old></GroupRowStyle></Column2><Column3 ID=""FirstName"" /><Column4 ID=""Title"" /><Co" & _
        "lumn5 ID=""Address"" /><Column6 ID=""City"" /><Column7 ID=""State"" /><Column8 ID=""PostC" & _
        "ode"" /><Column9 ID=""Country"" /><Column10 ID=""Phone"" /><Column11 ID=""Fax"" /><Colum" & _
        "n12 ID=""Mobile""><Caption>Mobile</Caption><DataMember>Mobile</DataMember><Key>Mo" & _
        "bile</Key><Position>12</Position></Column12></Columns><Groups Collection=""true""" & _
        "><Group0 ID=""Group0""><ColIndex>2</ColIndex><GroupPrefix /><GroupInterval>Alphabet" & _
        "ical</GroupInterval></Group0></Groups></RootTable><GridLineStyle UseDefault=""tru" & _
        "e"" /><GroupRowFormatStyle><BackColor>Window</BackColor><FontBold>True</FontBold><P" & _
        "redefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><Increm" & _
        "entalSearchMode>FirstCharacter</IncrementalSearchMode><ExpandableGroups>False</Ex" & _
        "pandableGroups><GroupByBoxVisible>False</GroupByBoxVisible></GridEXLayoutData>"
        GridEXLayout5.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout1, GridEXLayout2, GridEXLayout3, GridEXLayout4})
        GridEXLayout5.Key = "Customers"
        GridEXLayout5.LayoutString = "<GridEXLayoutData><RootTable><Caption>Customers</Caption><Columns Collection=""tr" & _
        "ue""><Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSiz" & _
        "e><AllowSort>False</AllowSort><Bound>False</Bound><CardIcon>True</CardIcon><Colum" & _
        "nType>Image</ColumnType><EditType>NoEdit</EditType><HeaderImageIndex>1</HeaderIma" & _
        "geIndex><ImageIndex>0</ImageIndex><Key>Icon</Key><Position>0</Position><Selectabl" & _
        "e>False</Selectable><Width>24</Width><Tag>Icon</Tag></Column0><Column1 ID=""Custo" & _
        "merID""><Caption>Customer ID</Caption><DataMember>CustomerID</DataMember><DefaultG" & _
        "roupPrefix>Customer ID:</DefaultGroupPrefix><Key>CustomerID</Key><Position>1</Pos" & _
        "ition><Width>70</Width></Column1><Column2 ID=""LastName""><Caption>Last Name</Cap" & _
        "tion><CardCaption>True</CardCaption><DataMember>LastName</DataMember><DefaultGrou" & _
        "pPrefix>Last Name:</DefaultGroupPrefix><Key>LastName</Key><Position>2</Position><" & _
        "Width>150</Width></Column2><Column3 ID=""FirstName""><Caption>First Name</Caption" & _
        "><DataMember>FirstName</DataMember><DefaultGroupPrefix>First Name:</DefaultGroupP" & _
        "refix><Key>FirstName</Key><Position>3</Position><Width>120</Width></Column3><Colu" & _
        "mn4 ID=""Title""><Caption>Title</Caption><DataMember>Title</DataMember><DefaultGro" & _
        "upPrefix>Title:</DefaultGroupPrefix><Key>Title</Key><Position>4</Position></Colum" & _
        "n4><Column5 ID=""Address""><Caption>Address</Caption><DataMember>Address</DataMemb" & _
        "er><DefaultGroupPrefix>Address:</DefaultGroupPrefix><Key>Address</Key><Position>5" & _
        "</Position></Column5><Column6 ID=""City""><Caption>City</Caption><DataMember>City<" & _
        "/DataMember><DefaultGroupPrefix>City:</DefaultGroupPrefix><Key>City</Key><Position" & _
        ">6</Position></Column6><Column7 ID=""State""><Caption>State</Caption><DataMember>R" & _
        "egion</DataMember><DefaultGroupPrefix>Region:</DefaultGroupPrefix><Key>State</Key" & _
        "><Position>7</Position></Column7><Column8 ID=""PostCode""><Caption>Post Code</Capt" & _
        "ion><DataMember>PostCode</DataMember><DefaultGroupPrefix>Post Code:</DefaultGroup" & _
        "Prefix><Key>PostCode</Key><Position>8</Position></Column8><Column9 ID=""Country""" & _
        "><Caption>Country</Caption><DataMember>Country</DataMember><DefaultGroupPrefix>Co" & _
        "untry:</DefaultGroupPrefix><Key>Country</Key><Position>9</Position></Column9><Col" & _
        "umn10 ID=""Phone""><Caption>Phone</Caption><DataMember>Phone</DataMember><DefaultG" & _
        "roupPrefix>Phone:</DefaultGroupPrefix><Key>Phone</Key><Position>10</Position></Co" & _
        "lumn10><Column11 ID=""Fax""><Caption>Fax</Caption><DataMember>Fax</DataMember><Def" & _
        "aultGroupPrefix>Fax:</DefaultGroupPrefix><Key>Fax</Key><Position>11</Position></C" & _
        "olumn11></Columns><GroupCondition ID="""" /><Key>Customers</Key></RootTable><Sear" & _
        "chColumnIndex>2</SearchColumnIndex><SelectedFormatStyle><ForeColor>WindowText</Fo" & _
        "reColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend><" & _
        "/SelectedFormatStyle><WatermarkImage /><GridLineStyle>Solid</GridLineStyle><Font>" & _
        "Tahoma, 8.25pt</Font><ControlStyle /><AllowDelete>True</AllowDelete><AllowRemoveC" & _
        "olumns>True</AllowRemoveColumns><CardCaptionPrefix>Customer:</CardCaptionPrefix><" & _
        "FocusStyle>Solid</FocusStyle><HideSelection>HighlightInactive</HideSelection><Sel" & _
        "ectionMode>MultipleSelection</SelectionMode><DelayEditionOnClick>True</DelayEditi" & _
        "onClick></GridEXLayoutData>"
        GridEXLayout5.Tag = "NOSHOW"
        Me.jsgCustomers.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout5})
        Me.jsgCustomers.Location = New System.Drawing.Point(0, 0)
        Me.jsgCustomers.Name = "jsgCustomers"
        Me.jsgCustomers.OwnerDrawnAreas = Janus.Windows.GridEX.GridEXOwnerDrawnArea.HeaderArea
        Me.jsgCustomers.SelectedFormatStyle.Blend = 0.5!
        Me.jsgCustomers.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgCustomers.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.jsgCustomers.Size = New System.Drawing.Size(720, 404)
        Me.jsgCustomers.TabIndex = 0
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'jspdCustomers
        '
        Me.jspdCustomers.CardColumnsPerPage = 2
        Me.jspdCustomers.DocumentName = "Customers"
        Me.jspdCustomers.ExpandFarColumn = False
        Me.jspdCustomers.FitColumns = Janus.Windows.GridEX.FitColumnsMode.NoFit
        Me.jspdCustomers.GridEX = Me.jsgCustomers
        Me.jspdCustomers.PageFooterCenter = ""
        Me.jspdCustomers.PageFooterLeft = ""
        Me.jspdCustomers.PageFooterRight = ""
        Me.jspdCustomers.PageHeaderCenter = "Customers"
        Me.jspdCustomers.PageHeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jspdCustomers.PageHeaderLeft = ""
        Me.jspdCustomers.PageHeaderRight = ""
        Me.jspdCustomers.PrintBackgroundImage = False
        Me.jspdCustomers.PrintCellBackground = False
        Me.jspdCustomers.PrintCollapsedRows = True
        Me.jspdCustomers.PrintHierarchical = False
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgCustomers
        Me.gxHandler.RecordCount = 3
        '
        'CustomersView
        '
        Me.Controls.Add(Me.jsgCustomers)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "CustomersView"
        Me.Size = New System.Drawing.Size(720, 404)
        CType(Me.jsgCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
