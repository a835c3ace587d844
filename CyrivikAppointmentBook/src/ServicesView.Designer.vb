Partial Public Class ServicesView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If

            SaveLayout()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents gxHandler As Cyrivik.AppointmentBook.GridEXHandler
    Friend WithEvents jspdServices As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents jsgxServices As Janus.Windows.GridEX.GridEX

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ServicesView))
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.jspdServices = New Janus.Windows.GridEX.GridEXPrintDocument
        Me.jsgxServices = New Janus.Windows.GridEX.GridEX
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgxServices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'jspdServices
        '
        Me.jspdServices.CardColumnsPerPage = 2
        Me.jspdServices.DocumentName = "Services"
        Me.jspdServices.ExpandFarColumn = False
        Me.jspdServices.FitColumns = Janus.Windows.GridEX.FitColumnsMode.SizingColumns
        Me.jspdServices.GridEX = Me.jsgxServices
        Me.jspdServices.PageFooterCenter = ""
        Me.jspdServices.PageFooterLeft = ""
        Me.jspdServices.PageFooterRight = ""
        Me.jspdServices.PageHeaderCenter = "Services"
        Me.jspdServices.PageHeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jspdServices.PageHeaderLeft = ""
        Me.jspdServices.PageHeaderRight = ""
        Me.jspdServices.PrintBackgroundImage = False
        Me.jspdServices.PrintCollapsedRows = True
        Me.jspdServices.PrintHierarchical = False
        '
        'jsgxServices
        '
        Me.jsgxServices.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxServices.DelayEditionOnClick = True
        Me.jsgxServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxServices.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxServices.ExternalImageList = Me.imlGridImages
        Me.jsgxServices.Font = New System.Drawing.Font("Tahoma", 8.25!)
        GridEXLayout2.Key = "Services List"
        GridEXLayout2.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""Icon""><HeaderImageIndex>1</HeaderImageIndex><Width>22</Width></Column0>" & _
        "<Column1 ID=""ServiceID"" /><Column2 ID=""ServiceCategoryID""><Width>153</Width>" & _
        "<ColumnType>ImageAndText</ColumnType><EditType>MultiColumnCombo</EditType>" & _
        "<DropDownIndex>0</DropDownIndex></Column2><Column3 ID=""ServiceName""><Width>203</Width>" & _
        "</Column3><Column4 ID=""Price"" /><Column5 ID=""Time"" /><Column6 ID=""Break"" /></Columns>" & _
        "<SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>2</ColIndex>" & _
        "</SortKey0></SortKeys></RootTable><DropDowns Collection=""true""><DropDown0 /></DropDowns>" & _
        "</GridEXLayoutData>"
        GridEXLayout3.IsCurrentLayout = True
        GridEXLayout3.Key = "By Category"
        GridEXLayout3.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true"">" & _
        "<Column0 ID=""Icon""><HeaderImageIndex>1</HeaderImageIndex><Width>22</Width></Column0>" & _
        "<Column1 ID=""ServiceID"" /><Column2 ID=""ServiceCategoryID""><Width>152</Width>" & _
        "<ColumnType>ImageAndText</ColumnType><EditType>MultiColumnCombo</EditType>" & _
        "<DropDownIndex>0</DropDownIndex></Column2><Column3 ID=""ServiceName""><Width>188</Width>" & _
        "</Column3><Column4 ID=""Price"" /><Column5 ID=""Time"" /><Column6 ID=""Break"" /></Columns>" & _
        "<Groups Collection=""true""><Group0 ID=""Group0""><ColIndex>2</ColIndex></Group0></Groups>" & _
        "<SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex>" & _
        "<SortOrder>Descending</SortOrder></SortKey0></SortKeys></RootTable>" & _
        "<GroupByBoxVisible UseDefault=""true"" /></GridEXLayoutData>"
        GridEXLayout1.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout2, GridEXLayout3})
        GridEXLayout1.Key = "Services"
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Services</Caption><Columns Collection=""true"">" & _
        "<Column0 ID=""Icon""><ImageIndex>2</ImageIndex><Key>Icon</Key><Position>0</Position></Column0>" & _
        "<Column1 ID=""ServiceID""><Caption>ServiceID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue>" & _
        "<EmptyStringValue /><DataMember>ServiceID</DataMember><Key>ServiceID</Key><Position>1</Position><Width>60</Width></Column1>" & _
        "<Column2 ID=""ServiceCategoryID""><Caption>Service Category</Caption><DataMember>ServiceCategoryID</DataMember>" & _
        "<Key>ServiceCategoryID</Key><Position>2</Position><Width>120</Width></Column2>" & _
        "<Column3 ID=""ServiceName""><Caption>Name</Caption><DataMember>ServiceName</DataMember>" & _
        "<Key>ServiceName</Key><Position>3</Position><Width>140</Width></Column3>" & _
        "<Column4 ID=""Price""><Caption>Price</Caption><DataMember>Price</DataMember><FormatString>c</FormatString>" & _
        "<Key>Price</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>80</Width></Column4>" & _
        "<Column5 ID=""Time""><Caption>Time</Caption><DataMember>Time</DataMember>" & _
        "<DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType>" & _
        "<FormatString>H:mm</FormatString><Key>Time</Key><Position>5</Position><Width>60</Width></Column5>" & _
        "<Column6 ID=""Break""><Caption>Break</Caption><DataMember>Break</DataMember>" & _
        "<DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType>" & _
        "<FormatString>H:mm</FormatString><Key>Break</Key><Position>6</Position><Width>60</Width></Column6>" & _
        "</Columns><GroupCondition ID="""" /><Key>Services</Key></RootTable>" & _
        "<DropDowns Collection=""true""><DropDown0><RootTable><Caption>ServiceCategories</Caption>" & _
        "<CellLayoutMode>UseColumnSets</CellLayoutMode><ColumnSets Collection=""true"">" & _
        "<ColumnSet0 ID=""ColumnSet1""><Key>ColumnSet1</Key><ColumnCount>3</ColumnCount><Position>0</Position>" & _
        "<ColumnWidth0>47</ColumnWidth0><ColumnWidth1>56</ColumnWidth1><ColumnWidth2>148</ColumnWidth2>" & _
        "<EntriesCount>4</EntriesCount>" & _
        "<ColIndex0>0</ColIndex0><Row0>0</Row0><Col0>1</Col0><RowSpan0>1</RowSpan0><ColSpan0>1</ColSpan0>" & _
        "<ColIndex1>1</ColIndex1><Row1>0</Row1><Col1>2</Col1><RowSpan1>1</RowSpan1><ColSpan1>1</ColSpan1>" & _
        "<ColIndex2>2</ColIndex2><Row2>1</Row2><Col2>1</Col2><RowSpan2>1</RowSpan2><ColSpan2>2</ColSpan2>" & _
        "<ColIndex3>3</ColIndex3><Row3>0</Row3><Col3>0</Col3><RowSpan3>2</RowSpan3><ColSpan3>1</ColSpan3>" & _
        "</ColumnSet0></ColumnSets><Columns Collection=""true"">" & _
        "<Column0 ID=""ServiceCategoryID""><Caption>ServiceCategoryID</Caption>" & _
        "<TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue />" & _
        "<DataMember>ServiceCategoryID</DataMember><Key>ServiceCategoryID</Key><Position>0</Position><Width>56</Width></Column0>" & _
        "<Column1 ID=""ServiceCategoryName""><Caption>ServiceCategoryName</Caption><DataMember>ServiceCategoryName</DataMember>" & _
        "<Key>ServiceCategoryName</Key><Position>1</Position><Width>148</Width></Column1>" & _
        "<Column2 ID=""Description""><Caption>Description</Caption><DataMember>Description</DataMember>" & _
        "<Key>Description</Key><Position>2</Position><Width>204</Width></Column2>" & _
        "<Column3 ID=""SmallIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort>" & _
        "<BoundImageMaskColor>Magenta</BoundImageMaskColor><Caption>SmallIcon</Caption>" & _
        "<ColumnType>BoundImage</ColumnType><DataMember>SmallIcon</DataMember><EditType>NoEdit</EditType>" & _
        "<ImageSize>16, 16</ImageSize><Key>SmallIcon</Key><Position>3</Position><Width>47</Width></Column3></Columns>" & _
        "<GroupCondition ID="""" /><Key>ServiceCategories</Key></RootTable><WatermarkImage />" & _
        "<Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit>" & _
        "<ColumnSetHeaders>False</ColumnSetHeaders><ExpandableGroups>False</ExpandableGroups>" & _
        "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection>" & _
        "<Key>Categories</Key><DisplayMember>ServiceCategoryName</DisplayMember>" & _
        "<ValueMember>ServiceCategoryID</ValueMember><ImageColumnIndex>3</ImageColumnIndex></DropDown0></DropDowns>" & _
        "<WatermarkImage><Size>160, 160</Size><WashMode>UseWashColor</WashMode></WatermarkImage>" & _
        "<Font>Tahoma, 8.25pt</Font><GroupByBoxVisible>False</GroupByBoxVisible>" & _
        "<DelayEditionOnClick>True</DelayEditionOnClick></GridEXLayoutData>"
        GridEXLayout1.Tag = "NOSHOW"
        Me.jsgxServices.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout1})
        Me.jsgxServices.Location = New System.Drawing.Point(0, 0)
        Me.jsgxServices.Name = "jsgxServices"
        Me.jsgxServices.Size = New System.Drawing.Size(840, 349)
        Me.jsgxServices.TabIndex = 1
        Me.jsgxServices.WatermarkImage.Size = New System.Drawing.Size(160, 160)
        Me.jsgxServices.WatermarkImage.WashMode = Janus.Windows.GridEX.WashMode.DontWash
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgxServices
        Me.gxHandler.RecordCount = 3
        '
        'ServicesView
        '
        Me.Controls.Add(Me.jsgxServices)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "ServicesView"
        Me.Size = New System.Drawing.Size(840, 349)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgxServices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
