Partial Public Class SuppliersView
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
            SaveLayout()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents gxHandler As Cyrivik.AppointmentBook.GridEXHandler
    Friend WithEvents jsgxSuppliers As Janus.Windows.GridEX.GridEX

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents jspdSuppliers As Janus.Windows.GridEX.GridEXPrintDocument

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(SuppliersView))
        Me.jsgxSuppliers = New Janus.Windows.GridEX.GridEX
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        Me.jspdSuppliers = New Janus.Windows.GridEX.GridEXPrintDocument
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        CType(Me.jsgxSuppliers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jsgxSuppliers
        '
        Me.jsgxSuppliers.CenterSingleCard = False
        Me.jsgxSuppliers.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxSuppliers.DataMember = "Suppliers"
        Me.jsgxSuppliers.DelayEditionOnClick = True
        Me.jsgxSuppliers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxSuppliers.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxSuppliers.ExpandableGroups = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsgxSuppliers.ExternalImageList = Me.imlGridImages
        Me.jsgxSuppliers.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxSuppliers.GridLines = Janus.Windows.GridEX.GridLines.Horizontal
        Me.jsgxSuppliers.GroupByBoxVisible = False
        Me.jsgxSuppliers.GroupRowFormatStyle.BackColor = System.Drawing.SystemColors.Window
        GridEXLayout2.DataMember = "Suppliers"
        GridEXLayout2.IsCurrentLayout = True
        GridEXLayout2.Key = "Alphabetical List"
        GridEXLayout2.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
            "lumn0 ID=""Icon"" /><Column1 ID=""SupplierID""><Width>73</Width></Column1><Column2 I" & _
            "D=""CompanyName""><DefaultGroupInterval>Alphabetical</DefaultGroupInterval><Defaul" & _
            "tGroupPrefix /><Width>134</Width><GroupRowStyle><FontBold>True</FontBold></GroupR" & _
            "owStyle></Column2><Column3 ID=""ContactName"" /><Column4 ID=""ContactTitle"" /><Co" & _
            "lumn5 ID=""Address"" /><Column6 ID=""City"" /><Column7 ID=""State"" /><Column8 ID=""Pos" & _
            "talCode"" /><Column9 ID=""Country"" /><Column10 ID=""Phone"" /><Column11 ID=""Fax"" /" & _
            "><Column12 ID=""HomePage"" /></Columns><Groups Collection=""true""><Group0 ID=""Gro" & _
            "up0""><ColIndex>2</ColIndex><GroupInterval>Alphabetical</GroupInterval></Group0><" & _
            "/Groups></RootTable><GroupRowFormatStyle><BackColor>Window</BackColor><Predefined" & _
            "Style>GroupRowFormatStyle</PredefinedStyle></GroupRowFormatStyle><ThemedAreas>Scr" & _
            "ollBars, EditControls, Headers, GroupByBox, TreeGliphs, ControlBorder</ThemedArea" & _
            "s><ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines></GridEXLa" & _
            "youtData>"
        GridEXLayout3.DataMember = "Suppliers"
        GridEXLayout3.Key = "Address Cards"
        GridEXLayout3.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true"">" & _
            "<Column0 ID=""Icon""><CardIcon>True</CardIcon><Visible>False</Visible></Column0>" & _
            "<Column1 ID=""SupplierID""><Caption>Supplier ID:</Caption></Column1>" & _
            "<Column2 ID=""CompanyName""><Caption>Company Name:</Caption><CardCaption>True</CardCaption></Column2>" & _
            "<Column3 ID=""ContactName""><Caption>Contact Name:</Caption></Column3>" & _
            "<Column4 ID=""ContactTitle""><Caption>Contact Title:</Caption></Column4>" & _
            "<Column5 ID=""Address""><Caption>Address:</Caption><LineAlignment>Near</LineAlignment>" & _
            "<MaxLines>2</MaxLines><WordWrap>True</WordWrap></Column5>" & _
            "<Column6 ID=""City""><Caption>City:</Caption></Column6>" & _
            "<Column7 ID=""State""><Caption>State:</Caption></Column7>" & _
            "<Column8 ID=""PostalCode""><Caption>Postal Code:</Caption></Column8>" & _
            "<Column9 ID=""Country""><Caption>Country:</Caption></Column9>" & _
            "<Column10 ID=""Phone""><Caption>Phone:</Caption></Column10>" & _
            "<Column11 ID=""Fax""><Caption>Fax:</Caption></Column11>" & _
            "<Column12 ID=""HomePage""><Caption>Home Page:</Caption></Column12></Columns></RootTable>" & _
            "<CardCaptionPrefix>Supplier:</CardCaptionPrefix><View>CardView</View></GridEXLayoutData>"
        GridEXLayout3.Tag = "COLLAPSE"
        GridEXLayout4.DataMember = "Suppliers"
        GridEXLayout4.Key = "By Country"
        GridEXLayout4.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Groups Collection=""true""><Grou" & _
            "p0 ID=""Group0""><ColIndex>9</ColIndex><GroupInterval>Value</GroupInterval></Grou" & _
            "p0></Groups></RootTable><GroupByBoxVisible UseDefault=""true"" /></GridEXLayoutDat" & _
            "a>"
        GridEXLayout1.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout2, GridEXLayout3, GridEXLayout4})
        GridEXLayout1.DataMember = "Suppliers"
        GridEXLayout1.Key = "Suppliers"
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Suppliers</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort>" & _
            "<Bound>False</Bound><ColumnType>Image</ColumnType><EditType>NoEdit</EditType><HeaderImageIndex>0</HeaderImageIndex>" & _
            "<ImageIndex>1</ImageIndex><Key>Icon</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0>" & _
            "<Column1 ID=""SupplierID""><Caption>Supplier ID</Caption><DataMember>SupplierID</DataMember><Key>SupplierID</Key><Position>1</Position></Column1>" & _
            "<Column2 ID=""CompanyName""><Caption>Company Name</Caption><DataMember>CompanyName</DataMember><Key>CompanyName</Key><Position>2</Position></Column2>" & _
            "<Column3 ID=""ContactName""><Caption>Contact Name</Caption><DataMember>ContactName</DataMember><Key>ContactName</Key><Position>3</Position></Column3>" & _
            "<Column4 ID=""ContactTitle""><Caption>Contact Title</Caption><DataMember>ContactTitle</DataMember><Key>ContactTitle</Key><Position>4</Position></Column4>" & _
            "<Column5 ID=""Address""><Caption>Address</Caption><DataMember>Address</DataMember><Key>Address</Key><Position>5</Position></Column5>" & _
            "<Column6 ID=""City""><Caption>City</Caption><DataMember>City</DataMember><Key>City</Key><Position>6</Position></Column6>" & _
            "<Column7 ID=""State""><Caption>State</Caption><DataMember>Region</DataMember><Key>State</Key><Position>7</Position></Column7>" & _
            "<Column8 ID=""PostalCode""><Caption>Postal Code</Caption><DataMember>PostCode</DataMember><Key>PostalCode</Key><Position>8</Position></Column8>" & _
            "<Column9 ID=""Country""><Caption>Country</Caption><DataMember>Country</DataMember><Key>Country</Key><Position>9</Position></Column9>" & _
            "<Column10 ID=""Phone""><Caption>Phone</Caption><DataMember>Phone</DataMember><Key>Phone</Key><Position>10</Position></Column10>" & _
            "<Column11 ID=""Fax""><Caption>Fax</Caption><DataMember>Fax</DataMember><Key>Fax</Key><Position>11</Position></Column11>" & _
            "<Column12 ID=""HomePage""><Caption>Home Page</Caption><ColumnType>Link</ColumnType><DataMember>HomePage</DataMember>" & _
            "<EditType>NoEdit</EditType><Key>HomePage</Key><Position>12</Position></Column12></Columns>" & _
            "<GroupCondition ID="""" /><Key>Suppliers</Key></RootTable><SelectedFormatStyle><ForeColor>WindowText</ForeColor>" & _
            "<PredefinedStyle>SelectedFormatStyle</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage />" & _
            "<Font>Tahoma, 8.25pt</Font><GroupByBoxVisible>False</GroupByBoxVisible><DelayEditionOnClick>True</DelayEditionOnClick></GridEXLayoutData>"
        GridEXLayout1.Tag = "NOSHOW"
        Me.jsgxSuppliers.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout1})
        Me.jsgxSuppliers.Location = New System.Drawing.Point(0, 0)
        Me.jsgxSuppliers.Name = "jsgxSuppliers"
        Me.jsgxSuppliers.SelectedFormatStyle.Blend = 0.5!
        Me.jsgxSuppliers.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgxSuppliers.Size = New System.Drawing.Size(534, 313)
        Me.jsgxSuppliers.TabIndex = 0
        Me.jsgxSuppliers.ThemedAreas = CType(95, Janus.Windows.GridEX.ThemedArea)
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgxSuppliers
        Me.gxHandler.RecordCount = 3
        '
        'jspdSuppliers
        '
        Me.jspdSuppliers.CardColumnsPerPage = 2
        Me.jspdSuppliers.DocumentName = "Suppliers"
        Me.jspdSuppliers.ExpandFarColumn = False
        Me.jspdSuppliers.FitColumns = Janus.Windows.GridEX.FitColumnsMode.NoFit
        Me.jspdSuppliers.GridEX = Me.jsgxSuppliers
        Me.jspdSuppliers.PageFooterCenter = ""
        Me.jspdSuppliers.PageFooterLeft = ""
        Me.jspdSuppliers.PageFooterRight = ""
        Me.jspdSuppliers.PageHeaderCenter = "Suppliers"
        Me.jspdSuppliers.PageHeaderLeft = ""
        Me.jspdSuppliers.PageHeaderRight = ""
        Me.jspdSuppliers.PrintBackgroundImage = False
        Me.jspdSuppliers.PrintCollapsedRows = True
        Me.jspdSuppliers.PrintHierarchical = False
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'SuppliersView
        '
        Me.Controls.Add(Me.jsgxSuppliers)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "SuppliersView"
        Me.Size = New System.Drawing.Size(534, 313)
        CType(Me.jsgxSuppliers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList

End Class
