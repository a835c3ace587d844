<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSales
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

    Friend WithEvents dsAppointmentBook As AppointmentBook
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSales))
        Dim jsmcEmployeeID_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsmcPayMethod_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsgxPurchaseDetails_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim jsmcCustomerID_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.dsAppointmentBook = New AppointmentBook
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSoldTo = New System.Windows.Forms.Label
        Me.txtCustAddress = New System.Windows.Forms.TextBox
        Me.txtCustCity = New System.Windows.Forms.TextBox
        Me.txtCustState = New System.Windows.Forms.TextBox
        Me.txtCustPostCode = New System.Windows.Forms.TextBox
        Me.lblSoldBy = New System.Windows.Forms.Label
        Me.jsmcEmployeeID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.lblSaleDate = New System.Windows.Forms.Label
        Me.jsdtSaleDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.txtFreight = New System.Windows.Forms.TextBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.txtSubTotal = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.jsmcPayMethod = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.jsgxPurchaseDetails = New Janus.Windows.GridEX.GridEX
        Me.jsmcCustomerID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.txtCashTendered = New System.Windows.Forms.TextBox
        Me.txtChange = New System.Windows.Forms.TextBox
        Me.lblCashTendered = New System.Windows.Forms.Label
        Me.lblChange = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtGST = New System.Windows.Forms.TextBox
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgxPurchaseDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "AppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 94)
        Me.Label2.TabIndex = 16
        '
        'lblSoldTo
        '
        Me.lblSoldTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoldTo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSoldTo.ImageIndex = 2
        Me.lblSoldTo.ImageList = Me.imlGridImages
        Me.lblSoldTo.Location = New System.Drawing.Point(11, 8)
        Me.lblSoldTo.Name = "lblSoldTo"
        Me.lblSoldTo.Size = New System.Drawing.Size(68, 23)
        Me.lblSoldTo.TabIndex = 1
        Me.lblSoldTo.Text = "Sold To:"
        Me.lblSoldTo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustAddress
        '
        Me.txtCustAddress.Location = New System.Drawing.Point(13, 35)
        Me.txtCustAddress.Multiline = True
        Me.txtCustAddress.Name = "txtCustAddress"
        Me.txtCustAddress.ReadOnly = True
        Me.txtCustAddress.Size = New System.Drawing.Size(323, 40)
        Me.txtCustAddress.TabIndex = 9
        Me.txtCustAddress.TabStop = False
        Me.txtCustAddress.Text = ""
        '
        'txtCustCity
        '
        Me.txtCustCity.Location = New System.Drawing.Point(13, 75)
        Me.txtCustCity.Name = "txtCustCity"
        Me.txtCustCity.ReadOnly = True
        Me.txtCustCity.Size = New System.Drawing.Size(151, 21)
        Me.txtCustCity.TabIndex = 10
        Me.txtCustCity.TabStop = False
        Me.txtCustCity.Text = ""
        '
        'txtCustState
        '
        Me.txtCustState.Location = New System.Drawing.Point(163, 75)
        Me.txtCustState.Name = "txtCustState"
        Me.txtCustState.ReadOnly = True
        Me.txtCustState.Size = New System.Drawing.Size(59, 21)
        Me.txtCustState.TabIndex = 11
        Me.txtCustState.TabStop = False
        Me.txtCustState.Text = ""
        '
        'txtCustPostCode
        '
        Me.txtCustPostCode.Location = New System.Drawing.Point(222, 75)
        Me.txtCustPostCode.Name = "txtCustPostCode"
        Me.txtCustPostCode.ReadOnly = True
        Me.txtCustPostCode.Size = New System.Drawing.Size(114, 21)
        Me.txtCustPostCode.TabIndex = 12
        Me.txtCustPostCode.TabStop = False
        Me.txtCustPostCode.Text = ""
        '
        'lblSoldBy
        '
        Me.lblSoldBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoldBy.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSoldBy.Location = New System.Drawing.Point(403, 10)
        Me.lblSoldBy.Name = "lblSoldBy"
        Me.lblSoldBy.Size = New System.Drawing.Size(88, 21)
        Me.lblSoldBy.TabIndex = 4
        Me.lblSoldBy.Text = "Sold By:"
        Me.lblSoldBy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsmcEmployeeID
        '
        Me.jsmcEmployeeID.AutoSize = False
        Me.jsmcEmployeeID.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcEmployeeID.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.jsmcEmployeeID.DataMember = "EmployeeList"
        Me.jsmcEmployeeID.DataSource = Me.dsAppointmentBook
        jsmcEmployeeID_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>EmployeeList</Caption><Columns Collection=""" & _
            "true""><Column0 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSize>" & _
            "<AllowSort>False</AllowSort><ColumnType>BoundImage</ColumnType><DataMember>Photo<" & _
            "/DataMember><HeaderImage Reference=""GridEXLayoutData.RootTable.Columns.Column0.He" & _
            "aderImage"" /><ImageSize>16, 16</ImageSize><Key>Photo</Key><Position>0</Position>" & _
            "<Width>22</Width></Column0><Column1 ID=""EmployeeID""><Caption>EmployeeID</Captio" & _
            "n><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key><Position>1</Position><" & _
            "Width>75</Width></Column1><Column2 ID=""Name""><Caption>Name</Caption><DataMember" & _
            ">Name</DataMember><Key>Name</Key><Position>2</Position><Width>175</Width></Colum" & _
            "n2></Columns><GroupCondition ID="""" /><Key>EmployeeList</Key></RootTable><Waterm" & _
            "arkImage /><Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit" & _
            "><ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBox" & _
            "Visible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Display" & _
            "Member>Name</DisplayMember><ValueMember>EmployeeID</ValueMember><ImageColumnIndex" & _
            ">0</ImageColumnIndex></GridEXLayoutData>"
        Me.jsmcEmployeeID.DesignTimeLayout = jsmcEmployeeID_DesignTimeLayout
        Me.jsmcEmployeeID.DisplayMember = "Name"
        Me.jsmcEmployeeID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcEmployeeID.HasImage = True
        Me.jsmcEmployeeID.ImageList = Me.imlGridImages
        Me.jsmcEmployeeID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.jsmcEmployeeID.Location = New System.Drawing.Point(488, 10)
        Me.jsmcEmployeeID.Name = "jsmcEmployeeID"
        Me.jsmcEmployeeID.Size = New System.Drawing.Size(185, 23)
        Me.jsmcEmployeeID.TabIndex = 5
        Me.jsmcEmployeeID.ValueMember = "EmployeeID"
        '
        'lblSaleDate
        '
        Me.lblSaleDate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaleDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSaleDate.Location = New System.Drawing.Point(403, 39)
        Me.lblSaleDate.Name = "lblSaleDate"
        Me.lblSaleDate.Size = New System.Drawing.Size(88, 21)
        Me.lblSaleDate.TabIndex = 7
        Me.lblSaleDate.Text = "Sale Date:"
        Me.lblSaleDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsdtSaleDate
        '
        Me.jsdtSaleDate.BindableValue = New Date(2003, 2, 27, 0, 0, 0, 0)
        Me.jsdtSaleDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.jsdtSaleDate.ButtonsStyle.ButtonAppearance = Janus.Windows.CalendarCombo.ButtonAppearance.Button
        Me.jsdtSaleDate.DropDownCalendar.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jsdtSaleDate.DropDownCalendar.HeaderFont = CType(New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)), System.Drawing.Font)
        Me.jsdtSaleDate.DropDownCalendar.Location = New System.Drawing.Point(22, 45)
        Me.jsdtSaleDate.DropDownCalendar.Name = ""
        Me.jsdtSaleDate.DropDownCalendar.Size = New System.Drawing.Size(184, 178)
        Me.jsdtSaleDate.DropDownCalendar.TabIndex = 0
        Me.jsdtSaleDate.Location = New System.Drawing.Point(488, 39)
        Me.jsdtSaleDate.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.jsdtSaleDate.MinDate = New Date(2000, 1, 1, 0, 0, 0, 0)
        Me.jsdtSaleDate.Name = "jsdtSaleDate"
        Me.jsdtSaleDate.Size = New System.Drawing.Size(108, 21)
        Me.jsdtSaleDate.TabIndex = 8
        Me.jsdtSaleDate.Value = New Date(2003, 2, 27, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(478, 232)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 122)
        Me.Label1.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(486, 242)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 17)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Sub Total:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(486, 267)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 17)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Freight:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(486, 322)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(54, 23)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Total:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotal.Location = New System.Drawing.Point(559, 319)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(128, 27)
        Me.txtTotal.TabIndex = 23
        Me.txtTotal.TabStop = False
        Me.txtTotal.Text = ""
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFreight
        '
        Me.txtFreight.BackColor = System.Drawing.SystemColors.Window
        Me.txtFreight.Location = New System.Drawing.Point(559, 263)
        Me.txtFreight.Name = "txtFreight"
        Me.txtFreight.Size = New System.Drawing.Size(128, 21)
        Me.txtFreight.TabIndex = 21
        Me.txtFreight.TabStop = False
        Me.txtFreight.Text = ""
        Me.txtFreight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(613, 366)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(79, 25)
        Me.btnUpdate.TabIndex = 26
        Me.btnUpdate.Text = "OK"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(398, 366)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(129, 25)
        Me.btnDelete.TabIndex = 24
        Me.btnDelete.Text = "&Delete Sale"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(530, 366)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 25)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "&Cancel"
        '
        'txtSubTotal
        '
        Me.txtSubTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Location = New System.Drawing.Point(559, 238)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Size = New System.Drawing.Size(128, 21)
        Me.txtSubTotal.TabIndex = 19
        Me.txtSubTotal.TabStop = False
        Me.txtSubTotal.Text = ""
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Location = New System.Drawing.Point(4, 234)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(282, 89)
        Me.Label3.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(11, 245)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Payment Method:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsmcPayMethod
        '
        Me.jsmcPayMethod.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcPayMethod.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsmcPayMethod.DataMember = "PaymentMethods"
        Me.jsmcPayMethod.DataSource = Me.dsAppointmentBook
        jsmcPayMethod_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>PaymentMethods</Caption><Columns Collection=" & _
            """true""><Column0 ID=""Description""><Caption>Description</Caption><DataMember>Des" & _
            "cription</DataMember><Key>Description</Key><Position>0</Position><Width>150</Widt" & _
            "h></Column0><Column1 ID=""PaymentMethodID""><Caption>PaymentMethodID</Caption><Ty" & _
            "peNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMe" & _
            "mber>PaymentMethodID</DataMember><Key>PaymentMethodID</Key><Position>1</Position>" & _
            "<Visible>False</Visible></Column1></Columns><GroupCondition ID="""" /><Key>Paymen" & _
            "tMethods</Key></RootTable><WatermarkImage /><Font>Microsoft Sans Serif, 7.8pt</Fo" & _
            "nt><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupB" & _
            "yBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Dis" & _
            "playMember>Description</DisplayMember><ValueMember>PaymentMethodID</ValueMember><" & _
            "/GridEXLayoutData>"
        Me.jsmcPayMethod.DesignTimeLayout = jsmcPayMethod_DesignTimeLayout
        Me.jsmcPayMethod.DisplayMember = "Description"
        Me.jsmcPayMethod.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcPayMethod.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.jsmcPayMethod.Location = New System.Drawing.Point(126, 241)
        Me.jsmcPayMethod.Name = "jsmcPayMethod"
        Me.jsmcPayMethod.Size = New System.Drawing.Size(150, 21)
        Me.jsmcPayMethod.TabIndex = 16
        Me.jsmcPayMethod.ValueMember = "PaymentMethodID"
        '
        'jsgxPurchaseDetails
        '
        Me.jsgxPurchaseDetails.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxPurchaseDetails.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxPurchaseDetails.AlternatingColors = True
        Me.jsgxPurchaseDetails.AutomaticSort = False
        Me.jsgxPurchaseDetails.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.Cell
        Me.jsgxPurchaseDetails.DataMember = "Purchases.PurchasesPurchaseDetails"
        Me.jsgxPurchaseDetails.DataSource = Me.dsAppointmentBook
        jsgxPurchaseDetails_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><AllowAddNew>True</AllowAddNew><AllowDelete>True</AllowDelete>" & _
            "<AllowEdit>True</AllowEdit><Caption>PurchaseDetails</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""PurchaseID""><Caption>PurchaseID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue>" & _
            "<EmptyStringValue /><DataMember>PurchaseID</DataMember><Key>PurchaseID</Key><Position>0</Position>" & _
            "<Visible>False</Visible><Width>78</Width></Column0>" & _
            "<Column1 ID=""PurchaseType""><Caption>Type</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue>" & _
            "<EmptyStringValue /><DataMember>PurchaseType</DataMember><EditType>MultiColumnCombo</EditType>" & _
            "<Key>PurchaseType</Key><Position>1</Position><Width>72</Width><DefaultValue>1</DefaultValue>" & _
            "<DropDownIndex>0</DropDownIndex></Column1>" & _
            "<Column2 ID=""ItemID""><Caption>Item</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue>" & _
            "<EmptyStringValue /><DataMember>ItemID</DataMember><EditType>DropDownList</EditType><Key>ItemID</Key>" & _
            "<Position>2</Position><Width>202</Width></Column2>" & _
            "<Column3 ID=""Quantity""><Caption>Quantity</Caption><DataMember>Quantity</DataMember><Key>Quantity</Key>" & _
            "<Position>3</Position><Width>60</Width><DefaultValue>1</DefaultValue></Column3>" & _
            "<Column4 ID=""UnitPrice""><Caption>Unit Price</Caption><DataMember>UnitPrice</DataMember>" & _
            "<FormatString>c</FormatString><Key>UnitPrice</Key><Position>4</Position><Selectable>False</Selectable>" & _
            "<TextAlignment>Far</TextAlignment><Width>72</Width><DefaultValue>0</DefaultValue></Column4>" & _
            "<Column5 ID=""DiscountID""><Caption>Discount</Caption><DataMember>DiscountID</DataMember>" & _
            "<EditType>MultiColumnCombo</EditType><Key>DiscountID</Key><Position>5</Position><Width>74</Width>" & _
            "<DefaultValue>1</DefaultValue><DropDownIndex>2</DropDownIndex></Column5>" & _
            "<Column6 ID=""PurchasePrice""><Caption>Purchase Price</Caption><DataMember>PurchasePrice</DataMember>" & _
            "<FormatString>c</FormatString><Key>PurchasePrice</Key><Position>6</Position><TextAlignment>Far</TextAlignment>" & _
            "<Width>91</Width></Column6>" & _
            "<Column7 ID=""DetailTotal""><Bound>False</Bound><Caption>Total</Caption><FormatString>c</FormatString>" & _
            "<Key>DetailTotal</Key><Position>7</Position><Width>86</Width></Column7></Columns>" & _
            "<GroupCondition ID="""" /><Key>PurchaseDetails</Key></RootTable><DropDowns Collection=""true"">" & _
            "<DropDown0><RootTable><Caption>PurchaseCategories</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""PurchaseCategoryID""><Caption>PurchaseCategoryID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue>" & _
            "<EmptyStringValue /><DataMember>PurchaseCategoryID</DataMember><Key>PurchaseCategoryID</Key>" & _
            "<Position>0</Position><Visible>False</Visible><Width>32</Width></Column0>" & _
            "<Column1 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><Key>Name</Key><Position>1</Position></Column1>" & _
            "<Column2 ID=""Description""><Caption>Description</Caption><DataMember>Description</DataMember>" & _
            "<Key>Description</Key><Position>2</Position><Visible>False</Visible></Column2>" & _
            "<Column3 ID=""Icon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><Caption>Icon</Caption>" & _
            "<ColumnType>BoundImage</ColumnType><DataMember>Icon</DataMember><EditType>NoEdit</EditType><Key>Icon</Key>" & _
            "<Position>3</Position><Visible>False</Visible></Column3></Columns><GroupCondition ID="""" />" & _
            "<Key>PurchaseCategories</Key></RootTable><SearchColumnIndex>1</SearchColumnIndex><WatermarkImage />" & _
            "<Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups>" & _
            "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>PurchaseCategory</Key>" & _
            "<DisplayMember>Name</DisplayMember><ValueMember>PurchaseCategoryID</ValueMember></DropDown0>" & _
            "<DropDown1><RootTable><GroupCondition ID="""" /></RootTable><WatermarkImage /><Font>Tahoma, 8.25pt</Font>" & _
            "<ControlStyle /><AllowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups>" & _
            "<GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><Key>Item</Key></DropDown1>" & _
            "<DropDown2><RootTable><Caption>Discounts</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""DiscountID""><Caption>DiscountID</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue>" & _
            "<EmptyStringValue /><DataMember>DiscountID</DataMember><Key>DiscountID</Key><Position>0</Position>" & _
            "<Visible>False</Visible></Column0>" & _
            "<Column1 ID=""Discount""><Caption>Discount</Caption><DataMember>Discount</DataMember><Key>Discount</Key>" & _
            "<Position>1</Position><Width>120</Width></Column1>" & _
            "<Column2 ID=""CalcType""><Caption>CalcType</Caption><DataMember>CalcType</DataMember><Key>CalcType</Key>" & _
            "<Position>2</Position><Visible>False</Visible></Column2>" & _
            "<Column3 ID=""Rate""><Caption>Rate</Caption><DataMember>Rate</DataMember><Key>Rate</Key>" & _
            "<Position>3</Position><Width>80</Width></Column3></Columns><GroupCondition ID="""" /><Key>Discounts</Key>" & _
            "</RootTable><SearchColumnIndex>1</SearchColumnIndex><WatermarkImage /><Font>Tahoma, 8.25pt</Font><ControlStyle />" & _
            "<InvalidValueAction>DiscardChangesAndShowErrorMessage</InvalidValueAction><AllowEdit>False</AllowEdit>" & _
            "<ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisible>" & _
            "<HideSelection>Highlight</HideSelection><Key>Discount</Key><DisplayMember>Discount</DisplayMember>" & _
            "<ValueMember>DiscountID</ValueMember></DropDown2></DropDowns></GridEXLayoutData>"
        Me.jsgxPurchaseDetails.DesignTimeLayout = jsgxPurchaseDetails_DesignTimeLayout
        Me.jsgxPurchaseDetails.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxPurchaseDetails.EmptyRows = True
        Me.jsgxPurchaseDetails.ExternalImageList = Me.imlGridImages
        Me.jsgxPurchaseDetails.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxPurchaseDetails.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.jsgxPurchaseDetails.GroupByBoxVisible = False
        Me.jsgxPurchaseDetails.Location = New System.Drawing.Point(2, 106)
        Me.jsgxPurchaseDetails.Name = "jsgxPurchaseDetails"
        Me.jsgxPurchaseDetails.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.jsgxPurchaseDetails.RecordNavigator = True
        Me.jsgxPurchaseDetails.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxPurchaseDetails.ScrollBars = Janus.Windows.GridEX.ScrollBars.Vertical
        Me.jsgxPurchaseDetails.Size = New System.Drawing.Size(696, 122)
        Me.jsgxPurchaseDetails.TabIndex = 13
        '
        'jsmcCustomerID
        '
        Me.jsmcCustomerID.AutoSize = False
        Me.jsmcCustomerID.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcCustomerID.DataMember = "CustomerList"
        Me.jsmcCustomerID.DataSource = Me.dsAppointmentBook
        jsmcCustomerID_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>CustomerList</Caption><Columns Collection=""t" & _
            "rue""><Column0 ID=""CustomerID""><AllowSort>False</AllowSort><Caption>CustomerID<" & _
            "/Caption><TypeNameEmptyStringValue>System.String</TypeNameEmptyStringValue><Empty" & _
            "StringValue /><DataMember>CustomerID</DataMember><Key>CustomerID</Key><Position>0" & _
            "</Position><Visible>False</Visible><Width>8</Width><DefaultValue /></Column0><Co" & _
            "lumn1 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><EditType>N" & _
            "oEdit</EditType><Key>Name</Key><Position>1</Position><Width>280</Width><DefaultVa" & _
            "lue /></Column1></Columns><GroupCondition ID="""" /><Key>CustomerList</Key><SortKe" & _
            "ys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex></SortKey0>" & _
            "</SortKeys></RootTable><SearchColumnIndex>1</SearchColumnIndex><WatermarkImage /" & _
            "><Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ColumnHe" & _
            "aders>False</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GridLines>" & _
            "None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highli" & _
            "ght</HideSelection><DisplayMember>Name</DisplayMember><ValueMember>CustomerID</Va" & _
            "lueMember><ImageColumnIndex>0</ImageColumnIndex></GridEXLayoutData>"
        Me.jsmcCustomerID.DesignTimeLayout = jsmcCustomerID_DesignTimeLayout
        Me.jsmcCustomerID.DisplayMember = "Name"
        Me.jsmcCustomerID.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsmcCustomerID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcCustomerID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.jsmcCustomerID.Location = New System.Drawing.Point(84, 10)
        Me.jsmcCustomerID.Name = "jsmcCustomerID"
        Me.jsmcCustomerID.Size = New System.Drawing.Size(233, 20)
        Me.jsmcCustomerID.TabIndex = 27
        Me.jsmcCustomerID.ValueMember = "CustomerID"
        '
        'txtCashTendered
        '
        Me.txtCashTendered.Enabled = False
        Me.txtCashTendered.Location = New System.Drawing.Point(127, 265)
        Me.txtCashTendered.Name = "txtCashTendered"
        Me.txtCashTendered.Size = New System.Drawing.Size(149, 21)
        Me.txtCashTendered.TabIndex = 28
        Me.txtCashTendered.Text = ""
        Me.txtCashTendered.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtChange
        '
        Me.txtChange.Enabled = False
        Me.txtChange.Location = New System.Drawing.Point(127, 291)
        Me.txtChange.Name = "txtChange"
        Me.txtChange.Size = New System.Drawing.Size(149, 21)
        Me.txtChange.TabIndex = 29
        Me.txtChange.Text = ""
        Me.txtChange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCashTendered
        '
        Me.lblCashTendered.AutoSize = True
        Me.lblCashTendered.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCashTendered.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCashTendered.Location = New System.Drawing.Point(11, 268)
        Me.lblCashTendered.Name = "lblCashTendered"
        Me.lblCashTendered.Size = New System.Drawing.Size(110, 17)
        Me.lblCashTendered.TabIndex = 30
        Me.lblCashTendered.Text = "Amount Tendered:"
        Me.lblCashTendered.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChange
        '
        Me.lblChange.AutoSize = True
        Me.lblChange.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChange.Location = New System.Drawing.Point(14, 293)
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Size = New System.Drawing.Size(51, 17)
        Me.lblChange.TabIndex = 31
        Me.lblChange.Text = "Change:"
        Me.lblChange.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(486, 294)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 17)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Inc GST of:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtGST
        '
        Me.txtGST.BackColor = System.Drawing.SystemColors.Window
        Me.txtGST.Location = New System.Drawing.Point(559, 290)
        Me.txtGST.Name = "txtGST"
        Me.txtGST.Size = New System.Drawing.Size(128, 21)
        Me.txtGST.TabIndex = 33
        Me.txtGST.TabStop = False
        Me.txtGST.Text = ""
        Me.txtGST.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        '
        'frmSales
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(700, 404)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtGST)
        Me.Controls.Add(Me.lblChange)
        Me.Controls.Add(Me.lblCashTendered)
        Me.Controls.Add(Me.txtChange)
        Me.Controls.Add(Me.txtCashTendered)
        Me.Controls.Add(Me.jsgxPurchaseDetails)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.jsdtSaleDate)
        Me.Controls.Add(Me.jsmcEmployeeID)
        Me.Controls.Add(Me.txtFreight)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.txtCustPostCode)
        Me.Controls.Add(Me.txtCustState)
        Me.Controls.Add(Me.txtCustCity)
        Me.Controls.Add(Me.txtCustAddress)
        Me.Controls.Add(Me.jsmcCustomerID)
        Me.Controls.Add(Me.jsmcPayMethod)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblSaleDate)
        Me.Controls.Add(Me.lblSoldBy)
        Me.Controls.Add(Me.lblSoldTo)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sales"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgxPurchaseDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCity As System.Windows.Forms.TextBox
    Friend WithEvents jsmcEmployeeID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtFreight As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents txtSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents txtCustState As System.Windows.Forms.TextBox
    Friend WithEvents txtCustPostCode As System.Windows.Forms.TextBox
    Friend WithEvents lblSoldTo As System.Windows.Forms.Label
    Friend WithEvents lblSoldBy As System.Windows.Forms.Label
    Friend WithEvents lblSaleDate As System.Windows.Forms.Label
    Friend WithEvents jsdtSaleDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents jsmcPayMethod As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents jsgxPurchaseDetails As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtCashTendered As System.Windows.Forms.TextBox
    Friend WithEvents txtChange As System.Windows.Forms.TextBox
    Friend WithEvents lblCashTendered As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Public WithEvents jsmcCustomerID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtGST As System.Windows.Forms.TextBox
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
End Class
