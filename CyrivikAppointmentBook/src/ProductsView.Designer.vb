Imports System.ComponentModel

Partial Class ProductsView
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents gxHandler As GridEXHandler
    Friend WithEvents jsgxProducts As Janus.Windows.GridEX.GridEX
    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Friend WithEvents jspdProducts As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
            SaveLayout()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New Container
        Dim Products_Layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Product_List__Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim By_Category_Layout_0 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ProductsView))
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.jsgxProducts = New Janus.Windows.GridEX.GridEX
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        Me.jspdProducts = New Janus.Windows.GridEX.GridEXPrintDocument
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgxProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'jsgxProducts
        '
        Me.jsgxProducts.CenterSingleCard = False
        Me.jsgxProducts.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxProducts.DelayEditionOnClick = True
        Me.jsgxProducts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxProducts.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxProducts.ExternalImageList = Me.imlGridImages
        Me.jsgxProducts.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Product_List__Layout_0.Key = "Product List"
        Product_List__Layout_0.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Column0 ID=""Icon"" /><Column1 ID=""ProductID""><Selectable>False</Selectable></Column1><Column2 ID=""ProductName""><Selectable>False</Selectable></Column2><Column3 ID=""ProductCategoryID"" /><Column4 ID=""SupplierID""><Selectable>False</Selectable></Column4><Column5 ID=""QuantityPerUnit""><NullText>-</NullText><Selectable>False</Selectable></Column5><Column6 ID=""UnitPrice""><Selectable>False</Selectable></Column6><Column7 ID=""UnitsInStock""><Selectable>False</Selectable></Column7><Column8 ID=""ReorderLevel""><Selectable>False</Selectable></Column8><Column9 ID=""UnitsOnOrder""><Selectable>False</Selectable></Column9><Column10 ID=""OnSale""><Selectable>False</Selectable></Column10><Column11 ID=""Discontinued""><Selectable>False</Selectable></Column11></Columns></RootTable><SelectedFormatStyle><Alpha>120</Alpha><BackColorAlphaMode>UseAlpha</BackColorAlphaMode></SelectedFormatStyle><HeaderFormatStyle><Font>Tahoma, 8.25pt</Font><PredefinedStyle>HeaderFormatStyle</PredefinedStyle></HeaderFormatStyle><DefaultBackColorAlphaMode>Transparent</DefaultBackColorAlphaMode><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible></GridEXLayoutData>"
        By_Category_Layout_0.IsCurrentLayout = True
        By_Category_Layout_0.Key = "By Category"
        By_Category_Layout_0.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Column0 ID=""Icon"" /><Column1 ID=""ProductID""><Width>83</Width></Column1><Column2 ID=""ProductName""><Width>173</Width></Column2><Column3 ID=""ProductCategoryID""><Width>141</Width></Column3><Column4 ID=""SupplierID""><Width>128</Width></Column4><Column5 ID=""QuantityPerUnit""><NullText>-</NullText><Width>125</Width></Column5><Column6 ID=""UnitPrice"" /><Column7 ID=""UnitsInStock"" /><Column8 ID=""ReorderLevel"" /><Column9 ID=""UnitsOnOrder""><Width>104</Width></Column9><Column10 ID=""OnSale"" /><Column11 ID=""Discontinued"" /></Columns><Groups Collection=""true""><Group0 ID=""Group0""><ColIndex>3</ColIndex><GroupInterval>Value</GroupInterval></Group0></Groups></RootTable></GridEXLayoutData>"
        Products_Layout.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {Product_List__Layout_0, By_Category_Layout_0})
        Products_Layout.Key = "Products"
        Products_Layout.LayoutString = "<GridEXLayoutData><RootTable><Caption>Products</Caption><Columns Collection=""true""><Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort><Bound>False</Bound><CardIcon>True</CardIcon><ColumnType>Image</ColumnType><EditType>NoEdit</EditType><HeaderImageIndex>1</HeaderImageIndex><ImageIndex>0</ImageIndex><Key>Icon</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0><Column1 ID=""ProductID""><Caption>Product ID</Caption><DataMember>ProductID</DataMember><Key>ProductID</Key><Position>1</Position><Width>80</Width></Column1><Column2 ID=""ProductName""><Caption>Name</Caption><DataMember>ProductName</DataMember><Key>ProductName</Key><Position>2</Position><Width>120</Width></Column2><Column3 ID=""ProductCategoryID""><Caption>Product Category</Caption><ColumnType>ImageAndText</ColumnType><DataMember>ProductCategoryID</DataMember><EditType>MultiColumnDropDown</EditType><Key>ProductCategoryID</Key><Position>3</Position><Width>145</Width><DropDownIndex>1</DropDownIndex></Column3><Column4 ID=""SupplierID""><Caption>Supplier</Caption><ColumnType>ImageAndText</ColumnType><DataMember>SupplierID</DataMember><EditType>MultiColumnCombo</EditType><Key>SupplierID</Key><Position>4</Position><Width>120</Width><DropDownIndex>0</DropDownIndex></Column4><Column5 ID=""QuantityPerUnit""><Caption>Quantity Per Unit</Caption><DataMember>QuantityPerUnit</DataMember><Key>QuantityPerUnit</Key><Position>5</Position></Column5><Column6 ID=""UnitPrice""><Caption>Unit Price</Caption><DataMember>UnitPrice</DataMember><EditTarget>Text</EditTarget><FormatString>c</FormatString><Key>UnitPrice</Key><Position>6</Position><TextAlignment>Far</TextAlignment></Column6><Column7 ID=""UnitsInStock""><Caption>Units In Stock</Caption><DataMember>UnitsInStock</DataMember><Key>UnitsInStock</Key><Position>7</Position><TextAlignment>Far</TextAlignment></Column7><Column8 ID=""ReorderLevel""><Caption>Reorder Level</Caption><DataMember>ReorderLevel</DataMember><Key>ReorderLevel</Key><Position>8</Position><TextAlignment>Far</TextAlignment></Column8><Column9 ID=""UnitsOnOrder""><Caption>Units On Order</Caption><DataMember>UnitsOnOrder</DataMember><Key>UnitsOnOrder</Key><Position>9</Position><TextAlignment>Far</TextAlignment></Column9><Column10 ID=""OnSale""><Caption>On Sale</Caption><ColumnType>CheckBox</ColumnType><DataMember>OnSale</DataMember><EditType>CheckBox</EditType><Key>OnSale</Key><Position>10</Position><Width>80</Width></Column10><Column11 ID=""Discontinued""><Caption>Discontinued</Caption><ColumnType>CheckBox</ColumnType><DataMember>Discontinued</DataMember><EditType>CheckBox</EditType><Key>Discontinued</Key><Position>11</Position><Width>80</Width></Column11></Columns><FormatConditions Collection=""true""><Condition0 ID=""Discontinued""><ColIndex>11</ColIndex><FormatStyle><FontStrikeout>True</FontStrikeout><ForeColor>GrayText</ForeColor></FormatStyle><Value1>True</Value1><Key>Discontinued</Key></Condition0><Condition1 ID=""Products On Sale""><ColIndex>10</ColIndex><FormatStyle><FontBold>True</FontBold><ForeColor>Red</ForeColor></FormatStyle><Value1>True</Value1><Key>Products On Sale</Key></Condition1></FormatConditions><GroupCondition ID="""" /><Key>Products</Key></RootTable><DropDowns Collection=""true""><DropDown0><RootTable><Caption>SuppliersList</Caption><Columns Collection=""true""><Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort><Bound>False</Bound><ColumnType>Image</ColumnType><EditType>NoEdit</EditType><HeaderImageIndex>1</HeaderImageIndex><ImageIndex>2</ImageIndex><Key>Icon</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0><Column1 ID=""SupplierID""><Caption>Supplier ID</Caption><DataMember>SupplierID</DataMember><Key>SupplierID</Key><Position>1</Position><TextAlignment>Center</TextAlignment><Width>70</Width></Column1><Column2 ID=""CompanyName""><Caption>Company Name</Caption><DataMember>CompanyName</DataMember><Key>CompanyName</Key><Position>2</Position><Width>150</Width></Column2><Column3 ID=""Country""><Caption>Country</Caption><DataMember>Country</DataMember><Key>Country</Key><Position>3</Position><Visible>False</Visible></Column3></Columns><GroupCondition ID="""" /><Groups Collection=""true""><Group0 ID=""Group0""><ColIndex>3</ColIndex></Group0></Groups><Key>SuppliersList</Key></RootTable><GroupRowFormatStyle><BackColor>Window</BackColor><FontBold>True</FontBold><ForeColor>WindowText</ForeColor><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><ThemedAreas>ScrollBars, EditControls, Headers, GroupByBox, TreeGliphs, ControlBorder</ThemedAreas><Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>Suppliers</Key><DisplayMember>CompanyName</DisplayMember><ValueMember>SupplierID</ValueMember><ImageColumnIndex>0</ImageColumnIndex></DropDown0><DropDown1><RootTable><Caption>ProductCategories</Caption><CellLayoutMode>UseColumnSets</CellLayoutMode><ColumnSets Collection=""true""><ColumnSet0 ID=""""><ColumnCount>3</ColumnCount><Position>0</Position><ColumnWidth0>66</ColumnWidth0><ColumnWidth1>47</ColumnWidth1><ColumnWidth2>107</ColumnWidth2><EntriesCount>4</EntriesCount><ColIndex0>0</ColIndex0><Row0>0</Row0><Col0>1</Col0><RowSpan0>1</RowSpan0><ColSpan0>1</ColSpan0><ColIndex1>1</ColIndex1><Row1>1</Row1><Col1>1</Col1><RowSpan1>1</RowSpan1><ColSpan1>2</ColSpan1><ColIndex2>4</ColIndex2><Row2>0</Row2><Col2>0</Col2><RowSpan2>2</RowSpan2><ColSpan2>1</ColSpan2><ColIndex3>5</ColIndex3><Row3>0</Row3><Col3>2</Col3><RowSpan3>1</RowSpan3><ColSpan3>1</ColSpan3></ColumnSet0></ColumnSets><Columns Collection=""true""><Column0 ID=""ProductCategoryID""><Caption>ProductCategoryID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>ProductCategoryID</DataMember><Key>ProductCategoryID</Key><Position>0</Position><Width>47</Width></Column0><Column1 ID=""Description""><Caption>Description</Caption><DataMember>Description</DataMember><Key>Description</Key><Position>1</Position><Width>154</Width><WordWrap>True</WordWrap><CellStyle><FontItalic>True</FontItalic><ForeColor>Blue</ForeColor></CellStyle><HeaderStyle><FontItalic>True</FontItalic><ForeColor>White</ForeColor></HeaderStyle></Column1><Column2 ID=""Picture""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><Caption>Picture</Caption><ColumnType>BoundImage</ColumnType><DataMember>Picture</DataMember><EditType>NoEdit</EditType><Key>Picture</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""SmallIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><BoundImageMaskColor>Magenta</BoundImageMaskColor><Caption>SmallIcon</Caption><ColumnType>BoundImage</ColumnType><DataMember>SmallIcon</DataMember><EditType>NoEdit</EditType><ImageSize>16, 16</ImageSize><Key>SmallIcon</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""LargeIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><BoundImageMaskColor>Magenta</BoundImageMaskColor><Caption>LargeIcon</Caption><ColumnType>BoundImage</ColumnType><DataMember>LargeIcon</DataMember><EditType>NoEdit</EditType><ImageSize>32, 32</ImageSize><Key>LargeIcon</Key><Position>4</Position><Width>66</Width></Column4><Column5 ID=""ProductCategoryName""><Caption>ProductCategoryName</Caption><DataMember>ProductCategoryName</DataMember><Key>ProductCategoryName</Key><Position>5</Position><Width>107</Width></Column5></Columns><GroupCondition ID="""" /><Key>ProductCategories</Key></RootTable><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ColumnHeaders>False</ColumnHeaders><ColumnSetHeaders>False</ColumnSetHeaders><ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>ProductCategories</Key><DisplayMember>ProductCategoryName</DisplayMember><ValueMember>ProductCategoryID</ValueMember><VisibleRows>4</VisibleRows><ImageColumnIndex>3</ImageColumnIndex></DropDown1></DropDowns><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage><Size>160, 160</Size><WashMode>UseWashColor</WashMode></WatermarkImage><Font>Tahoma, 8.25pt</Font><DelayEditionOnClick>True</DelayEditionOnClick></GridEXLayoutData>"
        Products_Layout.Tag = "NOSHOW"
        Me.jsgxProducts.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {Products_Layout})
        Me.jsgxProducts.Location = New System.Drawing.Point(0, 0)
        Me.jsgxProducts.Name = "jsgxProducts"
        Me.jsgxProducts.SelectedFormatStyle.Blend = 0.5!
        Me.jsgxProducts.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgxProducts.Size = New System.Drawing.Size(816, 344)
        Me.jsgxProducts.TabIndex = 0
        Me.jsgxProducts.WatermarkImage.Size = New System.Drawing.Size(160, 160)
        Me.jsgxProducts.WatermarkImage.WashMode = Janus.Windows.GridEX.WashMode.UseWashColor
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgxProducts
        Me.gxHandler.RecordCount = 3
        '
        'jspdProducts
        '
        Me.jspdProducts.CardColumnsPerPage = 2
        Me.jspdProducts.DocumentName = "Products"
        Me.jspdProducts.ExpandFarColumn = False
        Me.jspdProducts.FitColumns = Janus.Windows.GridEX.FitColumnsMode.NoFit
        Me.jspdProducts.GridEX = Me.jsgxProducts
        Me.jspdProducts.PageFooterCenter = ""
        Me.jspdProducts.PageFooterLeft = ""
        Me.jspdProducts.PageFooterRight = ""
        Me.jspdProducts.PageHeaderCenter = "Products"
        Me.jspdProducts.PageHeaderLeft = ""
        Me.jspdProducts.PageHeaderRight = ""
        Me.jspdProducts.PrintBackgroundImage = False
        Me.jspdProducts.PrintCollapsedRows = True
        Me.jspdProducts.PrintHierarchical = False
        '
        'ProductsView
        '
        Me.Controls.Add(Me.jsgxProducts)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ProductsView"
        Me.Size = New System.Drawing.Size(816, 344)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgxProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
