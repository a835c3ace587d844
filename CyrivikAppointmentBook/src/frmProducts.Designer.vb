Partial Class frmProducts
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents lblProductID As System.Windows.Forms.Label
    Friend WithEvents editProductName As System.Windows.Forms.TextBox
    Friend WithEvents lblCategoryID As System.Windows.Forms.Label
    Friend WithEvents lblQuantityPerUnit As System.Windows.Forms.Label
    Friend WithEvents editDiscontinued As System.Windows.Forms.CheckBox
    Friend WithEvents editOnSale As System.Windows.Forms.CheckBox
    Friend WithEvents editQuantityPerUnit As System.Windows.Forms.TextBox
    Friend WithEvents lblReorderLevel As System.Windows.Forms.Label
    Friend WithEvents lblSupplierID As System.Windows.Forms.Label
    Friend WithEvents lblUnitPrice As System.Windows.Forms.Label
    Friend WithEvents lblUnitsInStock As System.Windows.Forms.Label
    Friend WithEvents lblUnitsOnOrder As System.Windows.Forms.Label
    Friend WithEvents editReorderLevel As System.Windows.Forms.TextBox
    Friend WithEvents editUnitPrice As System.Windows.Forms.TextBox
    Friend WithEvents editUnitsInStock As System.Windows.Forms.TextBox
    Friend WithEvents editUnitsOnOrder As System.Windows.Forms.TextBox
    Friend WithEvents editSupplierID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents editCategoryID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProducts))
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.editProductName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblProductID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblCategoryID = New System.Windows.Forms.Label
        Me.lblQuantityPerUnit = New System.Windows.Forms.Label
        Me.editDiscontinued = New System.Windows.Forms.CheckBox
        Me.editOnSale = New System.Windows.Forms.CheckBox
        Me.editQuantityPerUnit = New System.Windows.Forms.TextBox
        Me.lblReorderLevel = New System.Windows.Forms.Label
        Me.lblSupplierID = New System.Windows.Forms.Label
        Me.lblUnitPrice = New System.Windows.Forms.Label
        Me.lblUnitsInStock = New System.Windows.Forms.Label
        Me.lblUnitsOnOrder = New System.Windows.Forms.Label
        Me.editReorderLevel = New System.Windows.Forms.TextBox
        Me.editUnitPrice = New System.Windows.Forms.TextBox
        Me.editUnitsInStock = New System.Windows.Forms.TextBox
        Me.editUnitsOnOrder = New System.Windows.Forms.TextBox
        Me.editSupplierID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.editCategoryID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'imlIcons
        '
        Me.imlIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Empty
        '
        'editProductName
        '
        Me.editProductName.Location = New System.Drawing.Point(146, 70)
        Me.editProductName.Name = "editProductName"
        Me.editProductName.Size = New System.Drawing.Size(477, 24)
        Me.editProductName.TabIndex = 3
        Me.editProductName.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Product Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductID
        '
        Me.lblProductID.Location = New System.Drawing.Point(146, 35)
        Me.lblProductID.Name = "lblProductID"
        Me.lblProductID.Size = New System.Drawing.Size(147, 26)
        Me.lblProductID.TabIndex = 1
        Me.lblProductID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Product ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(515, 358)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(111, 30)
        Me.btnUpdate.TabIndex = 23
        Me.btnUpdate.Text = "OK"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(212, 358)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(180, 30)
        Me.btnDelete.TabIndex = 21
        Me.btnDelete.Text = "&Delete Product"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(398, 358)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(111, 30)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "&Cancel"
        '
        'lblCategoryID
        '
        Me.lblCategoryID.AutoSize = True
        Me.lblCategoryID.Location = New System.Drawing.Point(18, 153)
        Me.lblCategoryID.Name = "lblCategoryID"
        Me.lblCategoryID.Size = New System.Drawing.Size(85, 20)
        Me.lblCategoryID.TabIndex = 6
        Me.lblCategoryID.Text = "Category ID:"
        '
        'lblQuantityPerUnit
        '
        Me.lblQuantityPerUnit.AutoSize = True
        Me.lblQuantityPerUnit.Location = New System.Drawing.Point(18, 192)
        Me.lblQuantityPerUnit.Name = "lblQuantityPerUnit"
        Me.lblQuantityPerUnit.Size = New System.Drawing.Size(117, 20)
        Me.lblQuantityPerUnit.TabIndex = 9
        Me.lblQuantityPerUnit.Text = "Quantity Per Unit:"
        '
        'editDiscontinued
        '
        Me.editDiscontinued.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.editDiscontinued.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.editDiscontinued.Location = New System.Drawing.Point(18, 313)
        Me.editDiscontinued.Name = "editDiscontinued"
        Me.editDiscontinued.Size = New System.Drawing.Size(145, 31)
        Me.editDiscontinued.TabIndex = 19
        Me.editDiscontinued.Text = "Discontinued"
        '
        'editOnSale
        '
        Me.editOnSale.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.editOnSale.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.editOnSale.Location = New System.Drawing.Point(349, 313)
        Me.editOnSale.Name = "editOnSale"
        Me.editOnSale.Size = New System.Drawing.Size(148, 31)
        Me.editOnSale.TabIndex = 20
        Me.editOnSale.Text = "On Sale"
        '
        'editQuantityPerUnit
        '
        Me.editQuantityPerUnit.Location = New System.Drawing.Point(146, 190)
        Me.editQuantityPerUnit.Name = "editQuantityPerUnit"
        Me.editQuantityPerUnit.Size = New System.Drawing.Size(477, 24)
        Me.editQuantityPerUnit.TabIndex = 10
        Me.editQuantityPerUnit.Text = ""
        '
        'lblReorderLevel
        '
        Me.lblReorderLevel.AutoSize = True
        Me.lblReorderLevel.Location = New System.Drawing.Point(353, 272)
        Me.lblReorderLevel.Name = "lblReorderLevel"
        Me.lblReorderLevel.Size = New System.Drawing.Size(96, 20)
        Me.lblReorderLevel.TabIndex = 17
        Me.lblReorderLevel.Text = "Reorder Level:"
        '
        'lblSupplierID
        '
        Me.lblSupplierID.AutoSize = True
        Me.lblSupplierID.Location = New System.Drawing.Point(18, 111)
        Me.lblSupplierID.Name = "lblSupplierID"
        Me.lblSupplierID.Size = New System.Drawing.Size(61, 20)
        Me.lblSupplierID.TabIndex = 4
        Me.lblSupplierID.Text = "Supplier:"
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.AutoSize = True
        Me.lblUnitPrice.Location = New System.Drawing.Point(18, 234)
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Size = New System.Drawing.Size(70, 20)
        Me.lblUnitPrice.TabIndex = 11
        Me.lblUnitPrice.Text = "Unit Price:"
        '
        'lblUnitsInStock
        '
        Me.lblUnitsInStock.AutoSize = True
        Me.lblUnitsInStock.Location = New System.Drawing.Point(353, 234)
        Me.lblUnitsInStock.Name = "lblUnitsInStock"
        Me.lblUnitsInStock.Size = New System.Drawing.Size(97, 20)
        Me.lblUnitsInStock.TabIndex = 13
        Me.lblUnitsInStock.Text = "Units In Stock:"
        '
        'lblUnitsOnOrder
        '
        Me.lblUnitsOnOrder.AutoSize = True
        Me.lblUnitsOnOrder.Location = New System.Drawing.Point(18, 272)
        Me.lblUnitsOnOrder.Name = "lblUnitsOnOrder"
        Me.lblUnitsOnOrder.Size = New System.Drawing.Size(104, 20)
        Me.lblUnitsOnOrder.TabIndex = 15
        Me.lblUnitsOnOrder.Text = "Units On Order:"
        '
        'editReorderLevel
        '
        Me.editReorderLevel.Location = New System.Drawing.Point(478, 270)
        Me.editReorderLevel.Name = "editReorderLevel"
        Me.editReorderLevel.Size = New System.Drawing.Size(148, 24)
        Me.editReorderLevel.TabIndex = 18
        Me.editReorderLevel.Text = ""
        Me.editReorderLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'editUnitPrice
        '
        Me.editUnitPrice.Location = New System.Drawing.Point(146, 232)
        Me.editUnitPrice.Name = "editUnitPrice"
        Me.editUnitPrice.Size = New System.Drawing.Size(148, 24)
        Me.editUnitPrice.TabIndex = 12
        Me.editUnitPrice.Text = ""
        Me.editUnitPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'editUnitsInStock
        '
        Me.editUnitsInStock.Location = New System.Drawing.Point(478, 232)
        Me.editUnitsInStock.Name = "editUnitsInStock"
        Me.editUnitsInStock.Size = New System.Drawing.Size(148, 24)
        Me.editUnitsInStock.TabIndex = 14
        Me.editUnitsInStock.Text = ""
        Me.editUnitsInStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'editUnitsOnOrder
        '
        Me.editUnitsOnOrder.Location = New System.Drawing.Point(146, 270)
        Me.editUnitsOnOrder.Name = "editUnitsOnOrder"
        Me.editUnitsOnOrder.Size = New System.Drawing.Size(148, 24)
        Me.editUnitsOnOrder.TabIndex = 16
        Me.editUnitsOnOrder.Text = ""
        Me.editUnitsOnOrder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'editSupplierID
        '
        Me.editSupplierID.BackColor = System.Drawing.SystemColors.Window
        Me.editSupplierID.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.editSupplierID.DataMember = "SuppliersList"
        Me.editSupplierID.DataSource = Me.dsAppointmentBook
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Caption>SuppliersList</Caption><Columns Collection" & _
            "=""true""><Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</All" & _
            "owSize><AllowSort>False</AllowSort><Bound>False</Bound><ColumnType>Image</Column" & _
            "Type><EditType>NoEdit</EditType><HeaderImageIndex>1</HeaderImageIndex><ImageInde" & _
            "x>0</ImageIndex><Key>Icon</Key><Position>0</Position><Selectable>False</Selectab" & _
            "le><Width>22</Width></Column0><Column1 ID=""SupplierID""><Caption>Supplier ID</Ca" & _
            "ption><DataMember>SupplierID</DataMember><Key>SupplierID</Key><Position>1</Positi" & _
            "on><TextAlignment>Center</TextAlignment><Width>91</Width></Column1><Column2 ID=""" & _
            "CompanyName""><Caption>Company Name</Caption><DataMember>CompanyName</DataMember>" & _
            "<Key>CompanyName</Key><Position>2</Position><Width>200</Width></Column2><Column3" & _
            " ID=""Country""><Caption>Country</Caption><DataMember>Country</DataMember><Key>Co" & _
            "untry</Key><Position>3</Position><Visible>False</Visible></Column3></Columns><Gr" & _
            "oupCondition ID="""" /><Groups Collection=""true""><Group0 ID=""Group0""><ColIndex" & _
            ">3</ColIndex></Group0></Groups><Key>SuppliersList</Key></RootTable><GroupRowForm" & _
            "atStyle><BackColor>Window</BackColor><FontBold>True</FontBold><ForeColor>WindowT" & _
            "ext</ForeColor><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupRowF" & _
            "ormatStyle><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyl" & _
            "e>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><W" & _
            "atermarkImage /><BorderStyle>Flat</BorderStyle><ThemedAreas>ScrollBars, EditCont" & _
            "rols, Headers, GroupByBox, TreeGliphs, ControlBorder</ThemedAreas><Font>Tahoma, " & _
            "8.25pt</Font><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGrou" & _
            "ps><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSe" & _
            "lection>Highlight</HideSelection><DisplayMember>CompanyName</DisplayMember><Value" & _
            "Member>SupplierID</ValueMember><ImageColumnIndex>0</ImageColumnIndex></GridEXLayo" & _
            "utData>"
        Me.editSupplierID.DesignTimeLayout = GridEXLayout2
        Me.editSupplierID.DisplayMember = "CompanyName"
        Me.editSupplierID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editSupplierID.HasImage = True
        Me.editSupplierID.ImageList = Me.imlIcons
        Me.editSupplierID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Center
        Me.editSupplierID.Location = New System.Drawing.Point(146, 109)
        Me.editSupplierID.Name = "editSupplierID"
        Me.editSupplierID.Size = New System.Drawing.Size(477, 24)
        Me.editSupplierID.TabIndex = 5
        Me.editSupplierID.ValueMember = "SupplierID"
        '
        'editCategoryID
        '
        Me.editCategoryID.BackColor = System.Drawing.SystemColors.Window
        Me.editCategoryID.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.editCategoryID.DataMember = "ProductCategories"
        Me.editCategoryID.DataSource = Me.dsAppointmentBook
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>ProductCategories</Caption><CellLayoutMode>" & _
            "UseColumnSets</CellLayoutMode><ColumnSets Collection=""true""><ColumnSet0 ID=""Co" & _
            "lumnSet1""><Key>ColumnSet1</Key><ColumnCount>3</ColumnCount><Position>0</Positio" & _
            "n><ColumnWidth0>53</ColumnWidth0><ColumnWidth1>77</ColumnWidth1><ColumnWidth2>23" & _
            "0</ColumnWidth2><EntriesCount>4</EntriesCount><ColIndex0>0</ColIndex0><Row0>0</R" & _
            "ow0><Col0>1</Col0><RowSpan0>1</RowSpan0><ColSpan0>1</ColSpan0><ColIndex1>1</ColI" & _
            "ndex1><Row1>0</Row1><Col1>2</Col1><RowSpan1>1</RowSpan1><ColSpan1>1</ColSpan1><C" & _
            "olIndex2>2</ColIndex2><Row2>1</Row2><Col2>1</Col2><RowSpan2>1</RowSpan2><ColSpan" & _
            "2>2</ColSpan2><ColIndex3>3</ColIndex3><Row3>0</Row3><Col3>0</Col3><RowSpan3>2</R" & _
            "owSpan3><ColSpan3>1</ColSpan3></ColumnSet0></ColumnSets><Columns Collection=""tru" & _
            "e""><Column0 ID=""ProductCategoryID""><Caption>ProductCategoryID</Caption><TypeNa" & _
            "meEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMember" & _
            ">ProductCategoryID</DataMember><Key>ProductCategoryID</Key><Position>0</Position" & _
            "><Width>77</Width><HeaderStyle><Font>Tahoma, 7.8pt</Font></HeaderStyle></Column0" & _
            "><Column1 ID=""CategoryName""><Caption>CategoryName</Caption><DataMember>ProductC" & _
            "ategoryName</DataMember><Key>CategoryName</Key><Position>1</Position><Width>230<" & _
            "/Width><HeaderStyle><Font>Tahoma, 7.8pt</Font></HeaderStyle></Column1><Column2 ID" & _
            "=""Description""><Caption>Description</Caption><DataMember>Description</DataMember" & _
            "><Key>Description</Key><MaxLines>2</MaxLines><MinLines>2</MinLines><Position>2</" & _
            "Position><Width>307</Width><WordWrap>True</WordWrap><CellStyle><FontItalic>True<" & _
            "/FontItalic><ForeColor>Blue</ForeColor></CellStyle><HeaderStyle><Font>Tahoma, 7.8" & _
            "pt</Font><FontItalic>True</FontItalic></HeaderStyle></Column2><Column3 ID=""Small" & _
            "Icon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><BoundImageMask" & _
            "Color>Magenta</BoundImageMaskColor><Caption>SmallIcon</Caption><ColumnType>Bound" & _
            "Image</ColumnType><DataMember>SmallIcon</DataMember><EditType>NoEdit</EditType><I" & _
            "mageSize>16, 16</ImageSize><Key>SmallIcon</Key><Position>3</Position><Width>53</W" & _
            "idth></Column3><Column4 ID=""LargeIcon""><AllowGroup>False</AllowGroup><AllowSort" & _
            ">False</AllowSort><BoundImageMaskColor>Magenta</BoundImageMaskColor><Caption>Larg" & _
            "eIcon</Caption><ColumnType>BoundImage</ColumnType><DataMember>LargeIcon</DataMemb" & _
            "er><EditType>NoEdit</EditType><ImageSize>32, 32</ImageSize><Key>LargeIcon</Key><" & _
            "Position>4</Position><Width>68</Width></Column4></Columns><GroupCondition ID="""" " & _
            "/><Key>ProductCategories</Key></RootTable><PreviewRowFormatStyle><FontItalic>True" & _
            "</FontItalic><PredefinedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRo" & _
            "wFormatStyle><SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedSt" & _
            "yle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle" & _
            "><WatermarkImage /><BorderStyle>Flat</BorderStyle><Font>Tahoma, 8.25pt</Font><Al" & _
            "lowEdit>False</AllowEdit><ColumnHeaders>False</ColumnHeaders><ColumnSetHeaders>F" & _
            "alse</ColumnSetHeaders><ExpandableGroups>False</ExpandableGroups><GridLines>Hori" & _
            "zontal</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>High" & _
            "light</HideSelection><DisplayMember>ProductCategoryName</DisplayMember><ValueMemb" & _
            "er>ProductCategoryID</ValueMember><VisibleRows>4</VisibleRows><ImageColumnIndex>3" & _
            "</ImageColumnIndex></GridEXLayoutData>"
        Me.editCategoryID.DesignTimeLayout = GridEXLayout1
        Me.editCategoryID.DisplayMember = "ProductCategoryName"
        Me.editCategoryID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editCategoryID.HasImage = True
        Me.editCategoryID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Center
        Me.editCategoryID.Location = New System.Drawing.Point(146, 151)
        Me.editCategoryID.Name = "editCategoryID"
        Me.editCategoryID.Size = New System.Drawing.Size(478, 24)
        Me.editCategoryID.TabIndex = 7
        Me.editCategoryID.ValueMember = "ProductCategoryID"
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        '
        'frmProducts
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(657, 409)
        Me.Controls.Add(Me.editCategoryID)
        Me.Controls.Add(Me.editSupplierID)
        Me.Controls.Add(Me.lblCategoryID)
        Me.Controls.Add(Me.lblQuantityPerUnit)
        Me.Controls.Add(Me.lblReorderLevel)
        Me.Controls.Add(Me.lblSupplierID)
        Me.Controls.Add(Me.lblUnitPrice)
        Me.Controls.Add(Me.lblUnitsInStock)
        Me.Controls.Add(Me.lblUnitsOnOrder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.editQuantityPerUnit)
        Me.Controls.Add(Me.editReorderLevel)
        Me.Controls.Add(Me.editUnitPrice)
        Me.Controls.Add(Me.editUnitsInStock)
        Me.Controls.Add(Me.editUnitsOnOrder)
        Me.Controls.Add(Me.editProductName)
        Me.Controls.Add(Me.editDiscontinued)
        Me.Controls.Add(Me.editOnSale)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblProductID)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmProducts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Products"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
