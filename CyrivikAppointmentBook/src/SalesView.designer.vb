<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SalesView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            SaveLayout()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents jspdSales As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents gxHandler As GridEXHandler
    Friend WithEvents dsAppointmentBook As AppointmentBook

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SalesLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Sale_ListLayout_Group As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Sales_By_EmployeeLayout_Group As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Sales_By_MonthLayout_Group As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SalesView))
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook()
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        Me.jsgxSales = New Janus.Windows.GridEX.GridEX()
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.jspdSales = New Janus.Windows.GridEX.GridEXPrintDocument()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgxSales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.dsAppointmentBook.Namespace = "http://www.tempuri.org/dsAppointmentBook.xsd"
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgxSales
        '
        'jsgxSales
        '
        Me.jsgxSales.AlternatingColors = True
        Me.jsgxSales.AlternatingRowFormatStyle.Blend = 0.8!
        Me.jsgxSales.DelayEditionOnClick = True
        Me.jsgxSales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxSales.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxSales.ExternalImageList = Me.imlGridImages
        Me.jsgxSales.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxSales.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Sale_ListLayout_Group.Key = "Sale List"
        Sale_ListLayout_Group.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Column0 ID=""PurchaseID"" /><Column1 ID=""CustomerID""><EditType>MultiColumnCombo</EditType><Width>150</Width><DropDownIndex>1</DropDownIndex></Column1><Column2 ID=""EmployeeID""><Caption>Employee</Caption><Width>180</Width></Column2><Column3 ID=""PaymentMethod""><Width>114</Width><EditType>MultiColumnCombo</EditType><DropDownIndex>2</DropDownIndex></Column3><Column4 ID=""PurchaseDate"" /><Column5 ID=""TotalCost""><Position>5</Position></Column5><Column6 ID=""Freight""><Position>6</Position></Column6><Column7 ID=""Paid"" /></Columns><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Sales_By_EmployeeLayout_Group.IsCurrentLayout = True
        Sales_By_EmployeeLayout_Group.Key = "Sales By Employee"
        Sales_By_EmployeeLayout_Group.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Column0 ID=""PurchaseID""><Width>50</Width></Column0><Column1 ID=""CustomerID""><EditType>MultiColumnCombo</EditType><Width>150</Width><DropDownIndex>1</DropDownIndex></Column1><Column2 ID=""EmployeeID""><Caption>Employee</Caption><Width>180</Width></Column2><Column3 ID=""PaymentMethod""><EditType>MultiColumnDropDown</EditType><DropDownIndex>2</DropDownIndex></Column3><Column4 ID=""PurchaseDate"" /><Column5 ID=""TotalCost""><Position>5</Position></Column5><Column6 ID=""Freight""><Position>6</Position></Column6><Column7 ID=""Paid"" /></Columns><Groups Collection=""true""><Group0 ID=""Group0""><ColIndex>2</ColIndex><GroupInterval>Value</GroupInterval></Group0></Groups><GroupTotals>ExpandedGroup</GroupTotals></RootTable><GroupMode>Collapsed</GroupMode></GridEXLayoutData>"
        Sales_By_MonthLayout_Group.Key = "Sales By Month"
        Sales_By_MonthLayout_Group.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Column0 ID=""PurchaseID"" /><Column1 ID=""CustomerID""><EditType>MultiColumnCombo</EditType><Width>150</Width><DropDownIndex>1</DropDownIndex></Column1><Column2 ID=""EmployeeID""><Caption>Employee</Caption><Width>180</Width></Column2><Column3 ID=""PaymentMethod""><EditType>MultiColumnDropDown</EditType><DropDownIndex>2</DropDownIndex></Column3><Column4 ID=""PurchaseDate"" /><Column5 ID=""Freight"" /><Column6 ID=""TotalCost"" /><Column7 ID=""Paid"" /></Columns><Groups Collection=""true""><Group0 ID=""Group0""><ColIndex>4</ColIndex><GroupFormatString>MMMM yyyy</GroupFormatString><GroupPrefix>Sale Date:</GroupPrefix><HeaderCaption>Sale Date</HeaderCaption><GroupInterval>Month</GroupInterval></Group0></Groups><TotalRow>True</TotalRow></RootTable><GroupMode>Collapsed</GroupMode></GridEXLayoutData>"
        SalesLayout.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {Sale_ListLayout_Group, Sales_By_EmployeeLayout_Group, Sales_By_MonthLayout_Group})
        SalesLayout.Key = "Sales"
        SalesLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>Sales</Caption><Columns Collection=""true""><Column0 ID=""PurchaseID""><Caption>PurchaseID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>PurchaseID</DataMember><Key>PurchaseID</Key><Position>0</Position></Column0><Column1 ID=""CustomerID""><Caption>Customer</Caption><DataMember>CustomerID</DataMember><Key>CustomerID</Key><Position>1</Position></Column1><Column2 ID=""EmployeeID""><Caption>EmployeeID</Caption><DataMember>EmployeeID</DataMember><EditType>MultiColumnCombo</EditType><Key>EmployeeID</Key><Position>2</Position><DropDownIndex>0</DropDownIndex></Column2><Column3 ID=""PaymentMethod""><Caption>Payment Method</Caption><DataMember>PaymentMethod</DataMember><Key>PaymentMethod</Key><Position>3</Position><Width>120</Width></Column3><Column4 ID=""PurchaseDate""><Caption>Date</Caption><DataMember>PurchaseDate</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><DefaultGroupPrefix>Date:</DefaultGroupPrefix><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>PurchaseDate</Key><Position>4</Position></Column4><Column5 ID=""Freight""><Caption>Freight</Caption><DataMember>Freight</DataMember><FormatString>c</FormatString><Key>Freight</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column5><Column6 ID=""TotalCost""><AggregateFunction>Sum</AggregateFunction><Caption>Total Cost</Caption><DataMember>TotalCost</DataMember><FormatString>c</FormatString><Key>TotalCost</Key><Position>6</Position><TextAlignment>Far</TextAlignment><TotalFormatString>c</TotalFormatString></Column6><Column7 ID=""Paid""><Caption>Paid</Caption><ColumnType>CheckBox</ColumnType><DataMember>Paid</DataMember><EditType>CheckBox</EditType><Key>Paid</Key><Position>7</Position></Column7></Columns><GroupCondition ID="""" /><GroupHeaderTotals Collection=""true""><GroupHeaderTotal0 ID=""GroupHeaderTotal1""><AggregateFunction>Count</AggregateFunction><TotalSuffix> Sales)</TotalSuffix><Key>GroupHeaderTotal1</Key></GroupHeaderTotal0></GroupHeaderTotals><Key>Sales</Key></RootTable><DropDowns Collection=""true""><DropDown0><RootTable><Caption>EmployeeList</Caption><Columns Collection=""true""><Column0 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort><ColumnType>BoundImage</ColumnType><DataMember>Photo</DataMember><EditType>NoEdit</EditType><ImageSize>16, 16</ImageSize><Key>Photo</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0><Column1 ID=""EmployeeID""><Caption>ID</Caption><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key><Position>1</Position><Width>50</Width></Column1><Column2 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><Key>Name</Key><Position>2</Position><Width>150</Width></Column2></Columns><GroupCondition ID="""" /><Key>EmployeeList</Key></RootTable><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><Font>Tahoma, 7.8pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>Employees</Key><DisplayMember>Name</DisplayMember><ValueMember>EmployeeID</ValueMember><ImageColumnIndex>0</ImageColumnIndex></DropDown0><DropDown1><RootTable><Caption>CustomerList</Caption><Columns Collection=""true""><Column0 ID=""CustomerID""><Caption>CustomerID</Caption><TypeNameEmptyStringValue>System.String</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>CustomerID</DataMember><Key>CustomerID</Key><Position>0</Position><Width>50</Width></Column0><Column1 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><EditType>NoEdit</EditType><Key>Name</Key><Position>1</Position><Width>150</Width></Column1></Columns><GroupCondition ID="""" /><Key>CustomerList</Key></RootTable><WatermarkImage /><Font>Tahoma, 7.8pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>Customers</Key><DisplayMember>Name</DisplayMember><ValueMember>CustomerID</ValueMember></DropDown1><DropDown2><RootTable><Caption>PaymentMethods</Caption><Columns Collection=""true""><Column0 ID=""PaymentMethodID""><Caption>PaymentMethodID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>PaymentMethodID</DataMember><Key>PaymentMethodID</Key><Position>0</Position><Width>50</Width></Column0><Column1 ID=""Description""><Caption>Description</Caption><DataMember>Description</DataMember><Key>Description</Key><Position>1</Position><Width>150</Width></Column1></Columns><GroupCondition ID="""" /><Key>PaymentMethods</Key></RootTable><WatermarkImage /><Font>Tahoma, 7.8pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>PayMethods</Key><DisplayMember>Description</DisplayMember><ValueMember>PaymentMethodID</ValueMember></DropDown2></DropDowns><AlternatingRowFormatStyle><PredefinedStyle>AlternatingRowFormatStyle</PredefinedStyle><Blend>0.8</Blend></AlternatingRowFormatStyle><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><AlternatingColors>True</AlternatingColors><Font>Tahoma, 8.25pt</Font><ControlStyle /><TotalRow>True</TotalRow><DelayEditionOnClick>True</DelayEditionOnClick></GridEXLayoutData>"
        SalesLayout.Tag = "NOSHOW"
        Me.jsgxSales.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {SalesLayout})
        Me.jsgxSales.Name = "jsgxSales"
        Me.jsgxSales.SelectedFormatStyle.Blend = 0.5!
        Me.jsgxSales.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgxSales.Size = New System.Drawing.Size(840, 349)
        Me.jsgxSales.TabIndex = 0
        Me.jsgxSales.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[True]
        '
        'imlGridImages
        '
        Me.imlGridImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'jspdSales
        '
        Me.jspdSales.CardColumnsPerPage = 2
        Me.jspdSales.DocumentName = "Sales"
        Me.jspdSales.ExpandFarColumn = False
        Me.jspdSales.FitColumns = Janus.Windows.GridEX.FitColumnsMode.SizingColumns
        Me.jspdSales.GridEX = Me.jsgxSales
        Me.jspdSales.PageFooterCenter = ""
        Me.jspdSales.PageFooterLeft = ""
        Me.jspdSales.PageFooterRight = ""
        Me.jspdSales.PageHeaderCenter = "Sales"
        Me.jspdSales.PageHeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jspdSales.PageHeaderLeft = ""
        Me.jspdSales.PageHeaderRight = ""
        Me.jspdSales.PrintBackgroundImage = False
        Me.jspdSales.PrintCellBackground = False
        Me.jspdSales.PrintCollapsedRows = True
        Me.jspdSales.PrintHierarchical = False
        '
        'SalesView
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.jsgxSales})
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "SalesView"
        Me.Size = New System.Drawing.Size(840, 349)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgxSales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents jsgxSales As Janus.Windows.GridEX.GridEX

End Class
