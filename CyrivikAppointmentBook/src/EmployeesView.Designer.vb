Partial Class EmployeesView
    Inherits System.Windows.Forms.UserControl

    '
    ' The Windows Forms Designer uses the following procedure.
    ' It can be modified using the Windows Forms Designer.  
    ' Do not modify it using the Code Editor.
    '


    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not (components Is Nothing) Then
            components.Dispose()
            SaveLayout()
        End If
        MyBase.Dispose(disposing)
    End Sub 'Dispose

    Friend WithEvents jsgxEmployees As Janus.Windows.GridEX.GridEX
    Friend WithEvents gxHandler As GridEXHandler
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents jspdEmployees As Janus.Windows.GridEX.GridEXPrintDocument
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(EmployeesView))
        Me.jsgxEmployees = New Janus.Windows.GridEX.GridEX()
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.gxHandler = New Cyrivik.AppointmentBook.GridEXHandler(Me.components)
        Me.jspdEmployees = New Janus.Windows.GridEX.GridEXPrintDocument()
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook()
        CType(Me.jsgxEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'jsgxEmployees
        '
        Me.jsgxEmployees.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.jsgxEmployees.CenterSingleCard = False
        Me.jsgxEmployees.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxEmployees.DelayEditionOnClick = True
        Me.jsgxEmployees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxEmployees.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxEmployees.ExternalImageList = Me.imlGridImages
        Me.jsgxEmployees.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.jsgxEmployees.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxEmployees.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.jsgxEmployees.GroupByBoxVisible = False
        Me.jsgxEmployees.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        GridEXLayout2.IsCurrentLayout = True
        GridEXLayout2.Key = "Photographic List"
        GridEXLayout2.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
            "lumn0 ID=""Icon"" /><Column1 ID=""EmployeeID"" /><Column2 ID=""FirstName""><Width>105</" & _
            "Width></Column2><Column3 ID=""LastName""><Width>105</Width></Column3><Column4 ID=""T" & _
            "itleOfCourtesy"" /><Column5 ID=""BirthDate"" /><Column6 ID=""Title""><Width>105</Width><" & _
            "/Column6><Column7 ID=""ReportsTo"" /><Column8 ID=""Address""><Width>161</Width><MinLin" & _
            "es>2</MinLines><TextAlignment>Near</TextAlignment><WordWrap>True</WordWrap></Column" & _
            "8><Column9 ID=""City""><Width>161</Width></Column9><Column10 ID=""State""><Width>108</W" & _
            "idth></Column10><Column11 ID=""PostCode""><Width>108</Width></Column11><Column12 ID=" & _
            """Country""><Width>92</Width></Column12><Column13 ID=""HomePhone""><Width>108</Width><" & _
            "/Column13><Column14 ID=""Extension"" /><Column15 ID=""Notes""><MaxLines>3</MaxLines><Vi" & _
            "sible UseDefault=""true"" /><MinLines>2</MinLines><TextAlignment>Near</TextAlignment>" & _
            "<Width>243</Width></Column15><Column16 ID=""Photo""><ImageSize>48, 48</ImageSize><Vi" & _
            "sible UseDefault=""true"" /><Width>62</Width></Column16><Column17 ID=""HireDate"" /></Co" & _
            "lumns><CellLayoutMode>UseColumnSets</CellLayoutMode><ColumnSets Collection=""true""><C" & _
            "olumnSet0 ID=""""><Caption>Personal Info</Caption><HeaderAlignment>Center</HeaderAlig" & _
            "nment><Position>0</Position><ColumnWidth0>62</ColumnWidth0><ColumnWidth1>105</Column" & _
            "Width1><EntriesCount>4</EntriesCount><ColIndex0>2</ColIndex0><Row0>0</Row0><Col0>1</C" & _
            "ol0><RowSpan0>1</RowSpan0><ColSpan0>1</ColSpan0><ColIndex1>3</ColIndex1><Row1>1</Row1" & _
            "><Col1>1</Col1><RowSpan1>1</RowSpan1><ColSpan1>1</ColSpan1><ColIndex2>6</ColIndex2><R" & _
            "ow2>2</Row2><Col2>1</Col2><RowSpan2>1</RowSpan2><ColSpan2>1</ColSpan2><ColIndex3>16<" & _
            "/ColIndex3><Row3>0</Row3><Col3>0</Col3><RowSpan3>3</RowSpan3><ColSpan3>1</ColSpan3></" & _
            "ColumnSet0><ColumnSet1 ID=""""><Caption>Address Info</Caption><ColumnCount>3</ColumnC" & _
            "ount><HeaderAlignment>Center</HeaderAlignment><Position>1</Position><ColumnWidth0>16" & _
            "1</ColumnWidth0><ColumnWidth1>108</ColumnWidth1><ColumnWidth2>243</ColumnWidth2><Ent" & _
            "riesCount>6</EntriesCount><ColIndex0>8</ColIndex0><Row0>0</Row0><Col0>0</Col0><RowSp" & _
            "an0>2</RowSpan0><ColSpan0>1</ColSpan0><ColIndex1>9</ColIndex1><Row1>2</Row1><Col1>0</" & _
            "Col1><RowSpan1>1</RowSpan1><ColSpan1>1</ColSpan1><ColIndex2>10</ColIndex2><Row2>2</Ro" & _
            "w2><Col2>1</Col2><RowSpan2>1</RowSpan2><ColSpan2>1</ColSpan2><ColIndex3>11</ColIndex3" & _
            "><Row3>1</Row3><Col3>1</Col3><RowSpan3>1</RowSpan3><ColSpan3>1</ColSpan3><ColIndex4>1" & _
            "3</ColIndex4><Row4>0</Row4><Col4>1</Col4><RowSpan4>1</RowSpan4><ColSpan4>1</ColSpan4>" & _
            "<ColIndex5>15</ColIndex5><Row5>0</Row5><Col5>2</Col5><RowSpan5>3</RowSpan5><ColSpan5>" & _
            "1</ColSpan5></ColumnSet1></ColumnSets><ColumnSetRowCount>3</ColumnSetRowCount></Roo" & _
            "tTable></GridEXLayoutData>"
        GridEXLayout3.Key = "Address Cards"
        GridEXLayout3.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><Columns Collection=""true""><Co" & _
            "lumn0 ID=""Icon""><CardIcon>True</CardIcon></Column0><Column1 ID=""EmployeeID"" /><Co" & _
            "lumn2 ID=""FirstName""><Caption>First Name:</Caption><Width>200</Width></Column2><C" & _
            "olumn3 ID=""LastName""><Caption>Last Name:</Caption><Width>200</Width></Column3><Col" & _
            "umn4 ID=""TitleOfCourtesy""><Caption>Title Of Courtesy:</Caption><Width>200</Width>" & _
            "</Column4><Column5 ID=""BirthDate""><Caption>Birth Date:</Caption></Column5><Column" & _
            "6 ID=""Title""><Caption>Title:</Caption><Width>200</Width></Column6><Column7 ID=""Rep" & _
            "ortsTo""><Caption>Reports To:</Caption><Width>200</Width></Column7><Column8 ID=""Addr" & _
            "ess""><Caption>Address:</Caption><Width>220</Width></Column8><Column9 ID=""City""><Cap" & _
            "tion>City:</Caption><Width>220</Width></Column9><Column10 ID=""State""><Caption>State:<" & _
            "/Caption><Width UseDefault=""true"" /></Column10><Column11 ID=""PostCode""><Caption>Post" & _
            " Code:</Caption><Width>120</Width></Column11><Column12 ID=""Country""><Caption>Count" & _
            "ry:</Caption><Width UseDefault=""true"" /></Column12><Column13 ID=""HomePhone""><Caption" & _
            ">Home Phone:</Caption><Width>220</Width></Column13><Column14 ID=""Extension""><Caption" & _
            ">Extension:</Caption><Width UseDefault=""true"" /></Column14><Column15 ID=""Notes""><Ca" & _
            "ption>Notes:</Caption><Visible UseDefault=""true"" /><MinLines>2</MinLines><Width>220<" & _
            "/Width></Column15><Column16 ID=""Photo""><ImageSize>96, 96</ImageSize><Visible UseD" & _
            "efault=""true"" /><CardViewCaptionVisible>False</CardViewCaptionVisible></Column16><Co" & _
            "lumn17 ID=""HireDate""><Caption>Hire Date:</Caption><Width>200</Width></Column17></C" & _
            "olumns><CellLayoutMode>UseColumnSets</CellLayoutMode><ColumnSets Collection=""true"">" & _
            "<ColumnSet0 ID=""""><ColumnCount>3</ColumnCount><Position>0</Position><ColumnWidth0>1" & _
            "00</ColumnWidth0><ColumnWidth1>100</ColumnWidth1><ColumnWidth2>100</ColumnWidth2><En" & _
            "triesCount>6</EntriesCount><ColIndex0>2</ColIndex0><Row0>1</Row0><Col0>1</Col0><RowS" & _
            "pan0>1</RowSpan0><ColSpan0>2</ColSpan0><ColIndex1>3</ColIndex1><Row1>2</Row1><Col1>1<" & _
            "/Col1><RowSpan1>1</RowSpan1><ColSpan1>2</ColSpan1><ColIndex2>4</ColIndex2><Row2>0</Ro" & _
            "w2><Col2>1</Col2><RowSpan2>1</RowSpan2><ColSpan2>2</ColSpan2><ColIndex3>6</ColIndex3>" & _
            "<Row3>3</Row3><Col3>1</Col3><RowSpan3>1</RowSpan3><ColSpan3>2</ColSpan3><ColIndex4>7<" & _
            "/ColIndex4><Row4>4</Row4><Col4>1</Col4><RowSpan4>1</RowSpan4><ColSpan4>2</ColSpan4><C" & _
            "olIndex5>16</ColIndex5><Row5>0</Row5><Col5>0</Col5><RowSpan5>5</RowSpan5><ColSpan5>1<" & _
            "/ColSpan5></ColumnSet0><ColumnSet1 ID=""""><Position>1</Position><ColumnWidth0>120</C" & _
            "olumnWidth0><ColumnWidth1>100</ColumnWidth1><EntriesCount>6</EntriesCount><ColIndex0>" & _
            "8</ColIndex0><Row0>1</Row0><Col0>0</Col0><RowSpan0>1</RowSpan0><ColSpan0>2</ColSpan0>" & _
            "<ColIndex1>9</ColIndex1><Row1>2</Row1><Col1>0</Col1><RowSpan1>1</RowSpan1><ColSpan1>2<" & _
            "/ColSpan1><ColIndex2>10</ColIndex2><Row2>3</Row2><Col2>1</Col2><RowSpan2>1</RowSpan2>" & _
            "<ColSpan2>1</ColSpan2><ColIndex3>11</ColIndex3><Row3>3</Row3><Col3>0</Col3><RowSpan3>" & _
            "1</RowSpan3><ColSpan3>1</ColSpan3><ColIndex4>13</ColIndex4><Row4>0</Row4><Col4>0</Col" & _
            "4><RowSpan4>1</RowSpan4><ColSpan4>2</ColSpan4><ColIndex5>15</ColIndex5><Row5>4</Row5>" & _
            "<Col5>0</Col5><RowSpan5>1</RowSpan5><ColSpan5>2</ColSpan5></ColumnSet1></ColumnSets><" & _
            "ColumnSetRowCount>5</ColumnSetRowCount></RootTable><AllowCardSizing>False</AllowCard" & _
            "Sizing><CardCaptionPrefix>Employee:</CardCaptionPrefix><CardWidth>330</CardWidth><Vi" & _
            "ew>CardView</View></GridEXLayoutData>"
        GridEXLayout4.Key = "Employee List"
        GridEXLayout4.LayoutString = "<GridEXLayoutData Incremental=""true""><RootTable><PreviewRow>True</PreviewRow><Pr" & _
            "eviewRowMember>Notes</PreviewRowMember></RootTable><GridLineStyle UseDefault=""true"" " & _
            "/><GridLines>Horizontal</GridLines></GridEXLayoutData>"
        GridEXLayout5.ChildLayouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout2, GridEXLayout3, GridEXLayout4})
        GridEXLayout5.Key = "Employees"
        GridEXLayout5.LayoutString = "<GridEXLayoutData><RootTable><Caption>Employees</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize><AllowSort>False</AllowSort>" & _
            "<Bound>False</Bound><ColumnType>Image</ColumnType><HeaderImageIndex>1</HeaderImageIndex><ImageIndex>0</ImageIndex>" & _
            "<Key>Icon</Key><Position>0</Position><Selectable>False</Selectable><Width>22</Width></Column0>" & _
            "<Column1 ID=""EmployeeID""><Caption>Employee ID</Caption><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key>" & _
            "<MaxLines>2</MaxLines><Position>1</Position><Width>82</Width><WordWrap>True</WordWrap></Column1>" & _
            "<Column2 ID=""FirstName""><Caption>First Name</Caption><DataMember>FirstName</DataMember><Key>FirstName</Key>" & _
            "<Position>2</Position><Width>91</Width></Column2>" & _
            "<Column3 ID=""LastName""><Caption>Last Name</Caption><DataMember>LastName</DataMember><Key>LastName</Key>" & _
            "<Position>3</Position></Column3>" & _
            "<Column4 ID=""TitleOfCourtesy""><Caption>Title Of Courtesy</Caption><DataMember>TitleOfCourtesy</DataMember>" & _
            "<Key>TitleOfCourtesy</Key><Position>4</Position><Width>94</Width></Column4>" & _
            "<Column5 ID=""BirthDate""><Caption>Birth Date</Caption><DataMember>BirthDate</DataMember>" & _
            "<DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString>" & _
            "<Key>BirthDate</Key><Position>5</Position><Width>101</Width></Column5>" & _
            "<Column6 ID=""Title""><Caption>Title</Caption><DataMember>Title</DataMember><Key>Title</Key>" & _
            "<Position>6</Position><Width>35</Width></Column6>" & _
            "<Column7 ID=""ReportsTo""><Caption>Reports To</Caption><ColumnType>ImageAndText</ColumnType>" & _
            "<DataMember>ReportsTo</DataMember><EditType>MultiColumnCombo</EditType><Key>ReportsTo</Key>" & _
            "<Position>7</Position><Width>94</Width><DropDownIndex>0</DropDownIndex></Column7>" & _
            "<Column8 ID=""Address""><Caption>Address</Caption><DataMember>Address</DataMember><Key>Address</Key>" & _
            "<MaxLines>2</MaxLines><Position>8</Position><Width>137</Width></Column8>" & _
            "<Column9 ID=""City""><Caption>City</Caption><DataMember>City</DataMember><Key>City</Key>" & _
            "<Position>9</Position><Width>106</Width></Column9>" & _
            "<Column10 ID=""State""><Caption>State</Caption><DataMember>State</DataMember><Key>State</Key>" & _
            "<Position>10</Position><Width>80</Width></Column10>" & _
            "<Column11 ID=""PostCode""><Caption>Post Code</Caption><DataMember>PostCode</DataMember><Key>PostCode</Key>" & _
            "<Position>11</Position><Width>87</Width></Column11>" & _
            "<Column12 ID=""Country""><Caption>Country</Caption><DataMember>Country</DataMember><Key>Country</Key>" & _
            "<Position>12</Position><Width>82</Width></Column12>" & _
            "<Column13 ID=""HomePhone""><Caption>Home Phone</Caption><DataMember>HomePhone</DataMember><Key>HomePhone</Key>" & _
            "<Position>13</Position><Width>74</Width></Column13>" & _
            "<Column14 ID=""Extension""><Caption>Extension</Caption><DataMember>Extension</DataMember><Key>Extension</Key>" & _
            "<Position>14</Position><Width>64</Width></Column14>" & _
            "<Column15 ID=""Notes""><Caption>Notes</Caption><DataMember>Notes</DataMember><Key>Notes</Key>" & _
            "<MaxLines>4</MaxLines><Position>15</Position><Visible>False</Visible><WordWrap>True</WordWrap></Column15>" & _
            "<Column16 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><Caption>Photo</Caption>" & _
            "<ColumnType>BoundImage</ColumnType><DataMember>Photo</DataMember><EditType>NoEdit</EditType>" & _
            "<HeaderImageIndex>2</HeaderImageIndex><ImageSize>32, 32</ImageSize><Key>Photo</Key><Position>16</Position>" & _
            "<Selectable>False</Selectable><Visible>False</Visible></Column16>" & _
            "<Column17 ID=""HireDate""><Caption>Hire Date</Caption><DataMember>HireDate</DataMember>" & _
            "<DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString>" & _
            "<Key>HireDate</Key><Position>17</Position><Width>72</Width></Column17></Columns>" & _
            "<GroupCondition ID="""" /><Key>Employees</Key></RootTable>" & _
            "<DropDowns Collection=""true""><DropDown0><RootTable><Caption>EmployeeList</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><ColumnType>BoundImage</ColumnType>" & _
            "<DataMember>Photo</DataMember><EditType>NoEdit</EditType><HeaderImageIndex>2</HeaderImageIndex>" & _
            "<ImageSize>16, 16</ImageSize><Key>Photo</Key><Position>0</Position><Width>22</Width></Column0>" & _
            "<Column1 ID=""EmployeeID""><Caption>Employee ID</Caption><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key>" & _
            "<Position>1</Position><Width>75</Width></Column1>" & _
            "<Column2 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><Key>Name</Key>" & _
            "<Position>2</Position><Width>150</Width></Column2></Columns><GroupCondition ID="""" /><Key>EmployeeList</Key></RootTable>" & _
            "<SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle>" & _
            "<Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle>" & _
            "<Font>Microsoft Sans Serif, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit>" & _
            "<ExpandableGroups>False</ExpandableGroups><FocusStyle>Solid</FocusStyle><GridLines>None</GridLines>" & _
            "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>ReportsTo</Key>" & _
            "<DisplayMember>Name</DisplayMember><ValueMember>EmployeeID</ValueMember><ImageColumnIndex>0</ImageColumnIndex>" & _
            "</DropDown0></DropDowns>" & _
            "<SelectedFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyle</PredefinedStyle>" & _
            "<Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><GridLineStyle>Solid</GridLineStyle>" & _
            "<Font>Tahoma, 8.25pt</Font><AllowDelete>True</AllowDelete><FocusStyle>Solid</FocusStyle>" & _
            "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>HighlightInactive</HideSelection>" & _
            "<DelayEditionOnClick>True</DelayEditionOnClick></GridEXLayoutData>"
        GridEXLayout5.Tag = "NOSHOW"
        Me.jsgxEmployees.Layouts.AddRange(New Janus.Windows.GridEX.GridEXLayout() {GridEXLayout5})
        Me.jsgxEmployees.Location = New System.Drawing.Point(0, 0)
        Me.jsgxEmployees.Name = "jsgxEmployees"
        Me.jsgxEmployees.SelectedFormatStyle.Blend = 0.5!
        Me.jsgxEmployees.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgxEmployees.Size = New System.Drawing.Size(688, 352)
        Me.jsgxEmployees.TabIndex = 0
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'gxHandler
        '
        Me.gxHandler.GridEX = Me.jsgxEmployees
        Me.gxHandler.RecordCount = 3
        '
        'jspdEmployees
        '
        Me.jspdEmployees.CardColumnsPerPage = 2
        Me.jspdEmployees.DocumentName = "Employees"
        Me.jspdEmployees.ExpandFarColumn = False
        Me.jspdEmployees.FitColumns = Janus.Windows.GridEX.FitColumnsMode.NoFit
        Me.jspdEmployees.GridEX = Me.jsgxEmployees
        Me.jspdEmployees.PageFooterCenter = ""
        Me.jspdEmployees.PageFooterLeft = ""
        Me.jspdEmployees.PageFooterRight = ""
        Me.jspdEmployees.PageHeaderCenter = "Employees"
        Me.jspdEmployees.PageHeaderLeft = ""
        Me.jspdEmployees.PageHeaderRight = ""
        Me.jspdEmployees.PrintBackgroundImage = False
        Me.jspdEmployees.PrintCollapsedRows = True
        Me.jspdEmployees.PrintHierarchical = False
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'EmployeesView
        '
        Me.Controls.Add(Me.jsgxEmployees)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "EmployeesView"
        Me.Size = New System.Drawing.Size(688, 352)
        CType(Me.jsgxEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
