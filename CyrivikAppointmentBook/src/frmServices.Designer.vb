Partial Class frmServices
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents lblCategoryID As System.Windows.Forms.Label
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents lblBreakTime As System.Windows.Forms.Label
    Friend WithEvents lblTimeTaken As System.Windows.Forms.Label
    Friend WithEvents editServiceName As System.Windows.Forms.TextBox
    Friend WithEvents editPrice As System.Windows.Forms.TextBox
    Friend WithEvents lblServiceID As System.Windows.Forms.Label
    Friend WithEvents jsccTimeTaken As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents jsccBreakTime As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents editCategoryID As Janus.Windows.GridEX.EditControls.MultiColumnCombo

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmServices))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.dsAppointmentBook = New AppointmentBook
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.editServiceName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblServiceID = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblCategoryID = New System.Windows.Forms.Label
        Me.lblPrice = New System.Windows.Forms.Label
        Me.editPrice = New System.Windows.Forms.TextBox
        Me.editCategoryID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.lblBreakTime = New System.Windows.Forms.Label
        Me.lblTimeTaken = New System.Windows.Forms.Label
        Me.jsccTimeTaken = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.jsccBreakTime = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'imlIcons
        '
        Me.imlIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Empty
        '
        'editServiceName
        '
        Me.editServiceName.Location = New System.Drawing.Point(133, 69)
        Me.editServiceName.Name = "editServiceName"
        Me.editServiceName.Size = New System.Drawing.Size(463, 24)
        Me.editServiceName.TabIndex = 3
        Me.editServiceName.Text = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Service Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblServiceID
        '
        Me.lblServiceID.Location = New System.Drawing.Point(133, 35)
        Me.lblServiceID.Name = "lblServiceID"
        Me.lblServiceID.Size = New System.Drawing.Size(147, 26)
        Me.lblServiceID.TabIndex = 1
        Me.lblServiceID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Service ID:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(484, 247)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(112, 29)
        Me.btnUpdate.TabIndex = 14
        Me.btnUpdate.Text = "OK"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(181, 247)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(180, 29)
        Me.btnDelete.TabIndex = 12
        Me.btnDelete.Text = "&Delete Service"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(367, 247)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 29)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "&Cancel"
        '
        'lblCategoryID
        '
        Me.lblCategoryID.AutoSize = True
        Me.lblCategoryID.Location = New System.Drawing.Point(20, 110)
        Me.lblCategoryID.Name = "lblCategoryID"
        Me.lblCategoryID.Size = New System.Drawing.Size(85, 20)
        Me.lblCategoryID.TabIndex = 4
        Me.lblCategoryID.Text = "Category ID:"
        '
        'lblPrice
        '
        Me.lblPrice.AutoSize = True
        Me.lblPrice.Location = New System.Drawing.Point(22, 152)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(40, 20)
        Me.lblPrice.TabIndex = 6
        Me.lblPrice.Text = "Price:"
        '
        'editPrice
        '
        Me.editPrice.Location = New System.Drawing.Point(133, 150)
        Me.editPrice.Name = "editPrice"
        Me.editPrice.Size = New System.Drawing.Size(148, 24)
        Me.editPrice.TabIndex = 7
        Me.editPrice.Text = ""
        Me.editPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'editCategoryID
        '
        Me.editCategoryID.BackColor = System.Drawing.SystemColors.Window
        Me.editCategoryID.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.editCategoryID.DataMember = "ServiceCategories"
        Me.editCategoryID.DataSource = Me.dsAppointmentBook
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>ServiceCategories</Caption><CellLayoutMode>" & _
            "UseColumnSets</CellLayoutMode><ColumnSets Collection=""true""><ColumnSet0 ID=""Colu" & _
            "mnSet1""><Key>ColumnSet1</Key><ColumnCount>3</ColumnCount><Position>0</Position><" & _
            "ColumnWidth0>48</ColumnWidth0><ColumnWidth1>52</ColumnWidth1><ColumnWidth2>262</C" & _
            "olumnWidth2><EntriesCount>4</EntriesCount><ColIndex0>0</ColIndex0><Row0>0</Row0><" & _
            "Col0>1</Col0><RowSpan0>1</RowSpan0><ColSpan0>1</ColSpan0><ColIndex1>1</ColIndex1>" & _
            "<Row1>0</Row1><Col1>2</Col1><RowSpan1>1</RowSpan1><ColSpan1>1</ColSpan1><ColIndex" & _
            "2>2</ColIndex2><Row2>1</Row2><Col2>1</Col2><RowSpan2>1</RowSpan2><ColSpan2>2</Col" & _
            "Span2><ColIndex3>3</ColIndex3><Row3>0</Row3><Col3>0</Col3><RowSpan3>2</RowSpan3><" & _
            "ColSpan3>1</ColSpan3></ColumnSet0></ColumnSets><Columns Collection=""true""><Colu" & _
            "mn0 ID=""ServiceCategoryID""><Caption>ServiceCategoryID</Caption><TypeNameEmptySt" & _
            "ringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>ServiceC" & _
            "ategoryID</DataMember><Key>ServiceCategoryID</Key><Position>0</Position><Width>5" & _
            "2</Width><HeaderStyle><Font>Tahoma, 7.8pt</Font></HeaderStyle></Column0><Column1" & _
            " ID=""ServiceCategoryName""><Caption>ServiceCategoryName</Caption><DataMember>Serv" & _
            "iceCategoryName</DataMember><Key>ServiceCategoryName</Key><Position>1</Position><" & _
            "Width>262</Width><HeaderStyle><Font>Tahoma, 7.8pt</Font></HeaderStyle></Column1><" & _
            "Column2 ID=""Description""><Caption>Description</Caption><DataMember>Description<" & _
            "/DataMember><Key>Description</Key><MaxLines>2</MaxLines><MinLines>2</MinLines><Po" & _
            "sition>2</Position><Width>314</Width><WordWrap>True</WordWrap><CellStyle><FontIta" & _
            "lic>True</FontItalic><ForeColor>Blue</ForeColor></CellStyle><HeaderStyle><Font>Ta" & _
            "homa, 7.8pt</Font><FontItalic>True</FontItalic></HeaderStyle></Column2><Column3 I" & _
            "D=""SmallIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><BoundI" & _
            "mageMaskColor>Magenta</BoundImageMaskColor><Caption>SmallIcon</Caption><ColumnTyp" & _
            "e>BoundImage</ColumnType><DataMember>SmallIcon</DataMember><EditType>NoEdit</Edit" & _
            "Type><ImageSize>16, 16</ImageSize><Key>SmallIcon</Key><Position>3</Position><Widt" & _
            "h>48</Width></Column3><Column4 ID=""BackColour""><Caption>BackColour</Caption><Da" & _
            "taMember>BackColour</DataMember><Key>BackColour</Key><Position>4</Position><Visib" & _
            "le>False</Visible></Column4></Columns><GroupCondition ID="""" /><Key>ServiceCatego" & _
            "ries</Key></RootTable><PreviewRowFormatStyle><FontItalic>True</FontItalic><Predef" & _
            "inedStyle>PreviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><Selecte" & _
            "dFormatStyle><ForeColor>WindowText</ForeColor><PredefinedStyle>SelectedFormatStyl" & _
            "e</PredefinedStyle><Blend>0.5</Blend></SelectedFormatStyle><WatermarkImage /><Bor" & _
            "derStyle>Flat</BorderStyle><Font>Tahoma, 8.25pt</Font><AllowEdit>False</AllowEdit" & _
            "><ColumnHeaders>False</ColumnHeaders><ColumnSetHeaders>False</ColumnSetHeaders><E" & _
            "xpandableGroups>False</ExpandableGroups><GridLines>Horizontal</GridLines><GroupBy" & _
            "BoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Disp" & _
            "layMember>ServiceCategoryName</DisplayMember><ValueMember>ServiceCategoryID</Valu" & _
            "eMember><VisibleRows>4</VisibleRows><ImageColumnIndex>3</ImageColumnIndex></GridE" & _
            "XLayoutData>"
        Me.editCategoryID.DesignTimeLayout = GridEXLayout1
        Me.editCategoryID.DisplayMember = "ServiceCategoryName"
        Me.editCategoryID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.editCategoryID.HasImage = True
        Me.editCategoryID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.editCategoryID.Location = New System.Drawing.Point(133, 109)
        Me.editCategoryID.Name = "editCategoryID"
        Me.editCategoryID.Size = New System.Drawing.Size(463, 24)
        Me.editCategoryID.TabIndex = 5
        Me.editCategoryID.ValueMember = "ServiceCategoryID"
        '
        'lblBreakTime
        '
        Me.lblBreakTime.AutoSize = True
        Me.lblBreakTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBreakTime.Location = New System.Drawing.Point(341, 189)
        Me.lblBreakTime.Name = "lblBreakTime"
        Me.lblBreakTime.Size = New System.Drawing.Size(81, 20)
        Me.lblBreakTime.TabIndex = 10
        Me.lblBreakTime.Text = "Break Time:"
        '
        'lblTimeTaken
        '
        Me.lblTimeTaken.AutoSize = True
        Me.lblTimeTaken.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeTaken.Location = New System.Drawing.Point(22, 189)
        Me.lblTimeTaken.Name = "lblTimeTaken"
        Me.lblTimeTaken.Size = New System.Drawing.Size(83, 20)
        Me.lblTimeTaken.TabIndex = 8
        Me.lblTimeTaken.Text = "Time Taken:"
        '
        'jsccTimeTaken
        '
        Me.jsccTimeTaken.BindableValue = New Date(2002, 1, 1, 0, 0, 0, 0)
        Me.jsccTimeTaken.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.jsccTimeTaken.ButtonsStyle.ButtonAppearance = Janus.Windows.CalendarCombo.ButtonAppearance.Regular
        Me.jsccTimeTaken.CustomFormat = "H:mm"
        Me.jsccTimeTaken.DateFormat = Janus.Windows.CalendarCombo.DateFormat.TimeOnly
        Me.jsccTimeTaken.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsccTimeTaken.DropDownCalendar.Name = ""
        Me.jsccTimeTaken.DropDownCalendar.Size = New System.Drawing.Size(166, 136)
        Me.jsccTimeTaken.DropDownCalendar.TabIndex = 0
        Me.jsccTimeTaken.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsccTimeTaken.Location = New System.Drawing.Point(133, 187)
        Me.jsccTimeTaken.MinuteIncrement = 15
        Me.jsccTimeTaken.Name = "jsccTimeTaken"
        Me.jsccTimeTaken.ShowDropDown = False
        Me.jsccTimeTaken.ShowUpDown = True
        Me.jsccTimeTaken.Size = New System.Drawing.Size(146, 24)
        Me.jsccTimeTaken.TabIndex = 9
        Me.jsccTimeTaken.Value = New Date(2002, 1, 1, 0, 0, 0, 0)
        '
        'jsccBreakTime
        '
        Me.jsccBreakTime.BindableValue = New Date(2002, 1, 1, 0, 0, 0, 0)
        Me.jsccBreakTime.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.jsccBreakTime.ButtonsStyle.ButtonAppearance = Janus.Windows.CalendarCombo.ButtonAppearance.Regular
        Me.jsccBreakTime.CustomFormat = "H:mm"
        Me.jsccBreakTime.DateFormat = Janus.Windows.CalendarCombo.DateFormat.TimeOnly
        Me.jsccBreakTime.DropDownCalendar.Location = New System.Drawing.Point(22, 45)
        Me.jsccBreakTime.DropDownCalendar.Name = ""
        Me.jsccBreakTime.DropDownCalendar.Size = New System.Drawing.Size(193, 195)
        Me.jsccBreakTime.DropDownCalendar.TabIndex = 0
        Me.jsccBreakTime.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsccBreakTime.Location = New System.Drawing.Point(450, 187)
        Me.jsccBreakTime.MinuteIncrement = 15
        Me.jsccBreakTime.Name = "jsccBreakTime"
        Me.jsccBreakTime.ShowDropDown = False
        Me.jsccBreakTime.ShowUpDown = True
        Me.jsccBreakTime.Size = New System.Drawing.Size(146, 24)
        Me.jsccBreakTime.TabIndex = 11
        Me.jsccBreakTime.Value = New Date(2002, 1, 1, 0, 0, 0, 0)
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        '
        'frmServices
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(625, 300)
        Me.Controls.Add(Me.jsccBreakTime)
        Me.Controls.Add(Me.jsccTimeTaken)
        Me.Controls.Add(Me.editCategoryID)
        Me.Controls.Add(Me.lblCategoryID)
        Me.Controls.Add(Me.lblBreakTime)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.lblTimeTaken)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.editPrice)
        Me.Controls.Add(Me.editServiceName)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblServiceID)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmServices"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Services"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
