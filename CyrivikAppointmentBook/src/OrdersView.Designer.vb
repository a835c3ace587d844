Partial Class OrdersView
    Inherits System.Windows.Forms.UserControl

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
    Friend WithEvents jspdOrders As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents gxHandler As GridEXHandler
    Friend WithEvents jsgxOrders As Janus.Windows.GridEX.GridEX
    Friend WithEvents dsAppointmentBook As AppointmentBook

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(OrdersView))
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook()
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        Me.jsgxOrders = New Janus.Windows.GridEX.GridEX()
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.jspdOrders = New Janus.Windows.GridEX.GridEXPrintDocument()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgxOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgxOrders
        Me.gxHandler.RecordCount = 3
        '
        'jsgxOrders
        '
        Me.jsgxOrders.AlternatingColors = True
        Me.jsgxOrders.AlternatingRowFormatStyle.Blend = 0.8!
        Me.jsgxOrders.DelayEditionOnClick = True
        Me.jsgxOrders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxOrders.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxOrders.ExternalImageList = Me.imlGridImages
        Me.jsgxOrders.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridEXLayout1.IsCurrentLayout = True
        GridEXLayout1.Key = "Order List"
        GridEXLayout1.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><" & _
        "Column0 ID=""Icon"" /><Column1 ID=""OrderID""><Width>71</Width></Column1><Column2 ID=" & _
        """EmployeeID"" /><Column3 ID=""OrderDate""><Position>3</Position></Column3><Column" & _
        "4 ID=""ShipVia""><Position>4</Position><ValueList Collection=""true""><Item0 ID=""" & _
        "1""><Text>CTI Courier</Text><ValueType>System.Int32</ValueType><Value>1</Value><" & _
        "/Item0></ValueList></Column4><Column5 ID=""RequiredDate"" /><Column6 ID=""ShippedD" & _
        "ate"" /><Column7 ID=""Freight"" /><Column8 ID=""ShipName"" /><Column9 ID=""ShipAddre" & _
        "ss"" /><Column10 ID=""ShipState"" /><Column11 ID=""ShipCity"" /><Column12 ID=""ShipPo" & _
        "stCode"" /><Column13 ID=""ShipCountry"" /><Column14 ID=""Paid"" /></Columns><SortKeys" & _
        " Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>2</ColIndex></SortKey0></S" & _
        "ortKeys></RootTable><Font>Tahoma, 8.25pt</Font></GridEXLayoutData>"
        GridEXLayout2.Key = "Orders By Employee"
        GridEXLayout2.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
        "lumn0 ID=""Icon"" /><Column1 ID=""OrderID"" /><Column2 ID=""EmployeeID""><Width>160</" & _
        "Width></Column2><Column3 ID=""ShipVia""><ValueList Collection=""true""><Item0 ID=""" & _
        "1""><Text>CTI Courier</Text><ValueType>System.Int32</ValueType><Value>1</Value><" & _
        "/Item0></ValueList></Column3><Column4 ID=""OrderDate"" /><Column5 ID=""RequiredDat" & _
        "e"" /><Column6 ID=""ShipCity""><Position>6</Position></Column6><Column7 ID=""ShipSt" & _
        "ate""><Position>7</Position></Column7><Column8 ID=""ShipName"" /><Column9 ID=""ShipA" & _
        "ddress"" /><Column10 ID=""ShipState"" /><Column11 ID=""ShippedDate""><Position>11</" & _
        "Position></Column11><Column12 ID=""ShipPostCode"" /><Column13 ID=""ShipCountry"" /><" & _
        "Column14 ID=""Paid"" /></Columns><Groups Collection=""true""><Group0 ID=""Group0""><" & _
        "ColIndex>2</ColIndex><GroupInterval>Value</GroupInterval></Group0></Groups></Root" & _
        "Table><Font>Tahoma, 8.25pt</Font><GroupMode>Collapsed</GroupMode></GridEXLayoutD" & _
        "ata>"
        GridEXLayout3.Key = "Orders By Month"
        GridEXLayout3.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Col" & _
        "umn0 ID=""Icon"" /><Column1 ID=""OrderID"" /><Column2 ID=""EmployeeID"" /><Column3 ID=" & _
        """ShipVia""><Position>13</Position><ValueList Collection=""true""><Item0 ID=""1""><T" & _
        "ext>CTI Courier</Text><ValueType>System.Int32</ValueType><Value>1</Value></Item0" & _
        "></ValueList></Column3><Column4 ID=""OrderDate""><Position>3</Position></Column4>" & _
        "<Column5 ID=""RequiredDate""><Position>4</Position></Column5><Column6 ID=""ShipCit" & _
        "y""><Position>5</Position><Width UseDefault=""true"" /></Column6><Column7 ID=""Freig" & _
        "ht""><Position>6</Position></Column7><Column8 ID=""ShipName""><Position>7</Positio" & _
        "n></Column8><Column9 ID=""ShipAddress""><Position>8</Position></Column9><Column10" & _
        " ID=""ShipState""><Position>9</Position></Column10><Column11 ID=""ShippedDate""><P" & _
        "osition>12</Position></Column11><Column12 ID=""ShipPostCode""><Position>10</Posit" & _
        "ion></Column12><Column13 ID=""ShipCountry""><Position>11</Position></Column13><Co" & _
        "lumn14 ID=""Paid"" /></Columns><Groups Collection=""true""><Group0 ID=""Group0""><Co" & _
        "lIndex>4</ColIndex><GroupFormatString>MMMM yyyy</GroupFormatString><GroupInterval" & _
        ">Month</GroupInterval></Group0></Groups></RootTable><Font>Tahoma, 8.25pt</Font><" & _
        "/GridEXLayoutData>"
        GridEXLayout4.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout1, GridEXLayout2, GridEXLayout3})
        GridEXLayout4.Key = "Orders"
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Caption>Orders</Caption><Columns Collection=""true"">" & _
        "<Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort><HeaderImageIndex>1</HeaderImageIndex><ImageIndex>0</ImageIndex><Key>Icon</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0>" & _
        "<Column1 ID=""OrderID""><Caption>Order ID</Caption><DataMember>OrderID</DataMember><Key>OrderID</Key><Position>1</Position><TextAlignment>Far</TextAlignment><Width>60</Width></Column1>" & _
        "<Column2 ID=""EmployeeID""><Caption>Employee</Caption><ColumnType>ImageAndText</ColumnType><DataMember>EmployeeID</DataMember><DefaultGroupInterval>Text</DefaultGroupInterval><EditType>MultiColumnCombo</EditType><Key>EmployeeID</Key><Position>2</Position><CompareTarget>Text</CompareTarget><Width>125</Width><DropDownIndex>0</DropDownIndex></Column2>" & _
        "<Column3 ID=""ShipVia""><Caption>Ship Via</Caption><ColumnType>ImageAndText</ColumnType><DataMember>ShipVia</DataMember><DefaultGroupInterval>Text</DefaultGroupInterval><EditType>DropDownList</EditType><Key>ShipVia</Key><Position>3</Position><CompareTarget>Text</CompareTarget><Width>144</Width><HasValueList>True</HasValueList></Column3>" & _
        "<Column4 ID=""OrderDate""><Caption>Order Date</Caption><DataMember>OrderDate</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><DefaultGroupInterval>Date</DefaultGroupInterval><EditTarget>Text</EditTarget><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>OrderDate</Key><Position>4</Position><Width>84</Width></Column4>" & _
        "<Column5 ID=""RequiredDate""><Caption>Required Date</Caption><DataMember>RequiredDate</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>RequiredDate</Key><Position>5</Position><Width>83</Width></Column5>" & _
        "<Column6 ID=""ShippedDate""><Caption>Shipped Date</Caption><DataMember>ShippedDate</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>ShippedDate</Key><Position>6</Position><Width>77</Width></Column6>" & _
        "<Column7 ID=""Freight""><Caption>Freight</Caption><DataMember>Freight</DataMember><FormatString>c</FormatString><Key>Freight</Key><Position>7</Position><TextAlignment>Far</TextAlignment><Width>69</Width></Column7>" & _
        "<Column8 ID=""ShipName""><Caption>Ship Name</Caption><DataMember>ShipName</DataMember><Key>ShipName</Key><Position>8</Position><Width>170</Width></Column8>" & _
        "<Column9 ID=""ShipAddress""><Caption>Ship Address</Caption><DataMember>ShipAddress</DataMember><Key>ShipAddress</Key><Position>9</Position><Width>154</Width></Column9>" & _
        "<Column10 ID=""ShipState""><Caption>Ship State</Caption><DataMember>ShipState</DataMember><Key>ShipState</Key><Position>10</Position><Width>71</Width></Column10>" & _
        "<Column11 ID=""ShipCity""><Caption>Ship City</Caption><DataMember>ShipCity</DataMember><Key>ShipCity</Key><Position>11</Position><Width>94</Width></Column11>" & _
        "<Column12 ID=""ShipPostCode""><Caption>Ship Post Code</Caption><DataMember>ShipPostCode</DataMember><Key>ShipPostCode</Key><Position>12</Position></Column12>" & _
        "<Column13 ID=""ShipCountry""><Caption>Ship Country</Caption><DataMember>ShipCountry</DataMember><Key>ShipCountry</Key><Position>13</Position></Column13>" & _
        "<Column14 ID=""Paid""><Caption>Paid</Caption><ColumnType>CheckBox</ColumnType><DataMember>Paid</DataMember><EditType>CheckBox</EditType><Key>Paid</Key><Position>14</Position><Width>51</Width></Column14></Columns>" & _
        "<GroupCondition ID="""" /><GroupHeaderTotals Collection=""true""><GroupHeaderTotal0 ID=""GroupHeaderTotal1""><AggregateFunction>Count</AggregateFunction><TotalSuffix> Orders)</TotalSuffix><Key>GroupHeaderTotal1</Key></GroupHeaderTotal0></GroupHeaderTotals><Key>Orders</Key></RootTable>" & _
        "<DropDowns Collection=""true""><DropDown0><RootTable><Caption>EmployeeList</Caption><Columns Collection=""true"">" & _
        "<Column0 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort><ColumnType>BoundImage</ColumnType><DataMember>Photo</DataMember><EditType>NoEdit</EditType><ImageSize>16, 16</ImageSize><Key>Photo</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0>" & _
        "<Column1 ID=""EmployeeID""><Caption>ID</Caption><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key><Position>1</Position><Width>50</Width></Column1>" & _
        "<Column2 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><Key>Name</Key><Position>2</Position><Width>150</Width></Column2></Columns>" & _
        "<GroupCondition ID="""" /><Key>EmployeeList</Key></RootTable><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><Font>Microsoft Sans Serif, 8.25pt</Font><ControlStyle />" & _
        "<AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>Employees</Key><DisplayMember>Name</DisplayMember><ValueMember>EmployeeID</ValueMember><ImageColumnIndex>0</ImageColumnIndex></DropDown0></DropDowns>" & _
        "<AlternatingRowFormatStyle><PredefinedStyle>AlternatingRowFormatStyle</PredefinedStyle><Blend>0.8</Blend></AlternatingRowFormatStyle><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle>" & _
        "<WatermarkImage /><AlternatingColors>True</AlternatingColors><Font>Microsoft Sans Serif, 8.25pt</Font><ControlStyle /><DelayEditionOnClick>True</DelayEditionOnClick></GridEXLayoutData>"
        GridEXLayout4.Tag = "NOSHOW"
        Me.jsgxOrders.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout4})
        Me.jsgxOrders.Location = New System.Drawing.Point(0, 0)
        Me.jsgxOrders.Name = "jsgxOrders"
        Me.jsgxOrders.SelectedFormatStyle.Blend = 0.5!
        Me.jsgxOrders.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgxOrders.Size = New System.Drawing.Size(840, 349)
        Me.jsgxOrders.TabIndex = 0
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'jspdOrders
        '
        Me.jspdOrders.CardColumnsPerPage = 2
        Me.jspdOrders.DocumentName = "Orders"
        Me.jspdOrders.ExpandFarColumn = False
        Me.jspdOrders.FitColumns = Janus.Windows.GridEX.FitColumnsMode.NoFit
        Me.jspdOrders.GridEX = Me.jsgxOrders
        Me.jspdOrders.PageFooterCenter = ""
        Me.jspdOrders.PageFooterLeft = ""
        Me.jspdOrders.PageFooterRight = ""
        Me.jspdOrders.PageHeaderCenter = "Orders"
        Me.jspdOrders.PageHeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jspdOrders.PageHeaderLeft = ""
        Me.jspdOrders.PageHeaderRight = ""
        Me.jspdOrders.PrintBackgroundImage = False
        Me.jspdOrders.PrintCellBackground = False
        Me.jspdOrders.PrintCollapsedRows = True
        Me.jspdOrders.PrintHierarchical = False
        '
        'OrdersView
        '
        Me.Controls.Add(Me.jsgxOrders)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "OrdersView"
        Me.Size = New System.Drawing.Size(840, 349)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgxOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
