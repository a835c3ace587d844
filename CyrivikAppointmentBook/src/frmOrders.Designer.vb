Option Strict Off
Option Explicit On
Imports DemoMaker
Partial Class frmOrders
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmOrders))
        Dim JsmcEmployeeID_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JsgxDetails_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JsmcCustomerID_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCustAddress = New System.Windows.Forms.TextBox
        Me.txtCustCompanyName = New System.Windows.Forms.TextBox
        Me.txtCustCity = New System.Windows.Forms.TextBox
        Me.txtCustState = New System.Windows.Forms.TextBox
        Me.txtCustPostCode = New System.Windows.Forms.TextBox
        Me.txtCustCountry = New System.Windows.Forms.TextBox
        Me.txtShipCountry = New System.Windows.Forms.TextBox
        Me.txtShipPostCode = New System.Windows.Forms.TextBox
        Me.txtShipState = New System.Windows.Forms.TextBox
        Me.txtShipCity = New System.Windows.Forms.TextBox
        Me.txtShipName = New System.Windows.Forms.TextBox
        Me.txtShipAddress = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.jsmcEmployeeID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.jsdtOrderDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.jsdtRequiredDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label9 = New System.Windows.Forms.Label
        Me.jsdtShippedDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label10 = New System.Windows.Forms.Label
        Me.jsgxDetails = New Janus.Windows.GridEX.GridEX
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.txtFreight = New System.Windows.Forms.TextBox
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnShippers = New System.Windows.Forms.Button
        Me.txtSubTotal = New System.Windows.Forms.TextBox
        Me.jsmcCustomerID = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.jsudShipVia = New Janus.Windows.GridEX.EditControls.ValueListUpDown
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgxDetails, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label2.Location = New System.Drawing.Point(5, 5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(325, 141)
        Me.Label2.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.ImageIndex = 2
        Me.Label3.ImageList = Me.imlGridImages
        Me.Label3.Location = New System.Drawing.Point(11, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Bill To:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCustAddress
        '
        Me.txtCustAddress.Location = New System.Drawing.Point(13, 58)
        Me.txtCustAddress.Multiline = True
        Me.txtCustAddress.Name = "txtCustAddress"
        Me.txtCustAddress.ReadOnly = True
        Me.txtCustAddress.Size = New System.Drawing.Size(302, 36)
        Me.txtCustAddress.TabIndex = 5
        Me.txtCustAddress.TabStop = False
        Me.txtCustAddress.Text = ""
        '
        'txtCustCompanyName
        '
        Me.txtCustCompanyName.Location = New System.Drawing.Point(13, 33)
        Me.txtCustCompanyName.Name = "txtCustCompanyName"
        Me.txtCustCompanyName.ReadOnly = True
        Me.txtCustCompanyName.Size = New System.Drawing.Size(302, 21)
        Me.txtCustCompanyName.TabIndex = 6
        Me.txtCustCompanyName.TabStop = False
        Me.txtCustCompanyName.Text = ""
        '
        'txtCustCity
        '
        Me.txtCustCity.Location = New System.Drawing.Point(13, 96)
        Me.txtCustCity.Name = "txtCustCity"
        Me.txtCustCity.ReadOnly = True
        Me.txtCustCity.Size = New System.Drawing.Size(159, 21)
        Me.txtCustCity.TabIndex = 7
        Me.txtCustCity.TabStop = False
        Me.txtCustCity.Text = ""
        '
        'txtCustState
        '
        Me.txtCustState.Location = New System.Drawing.Point(140, 96)
        Me.txtCustState.Name = "txtCustState"
        Me.txtCustState.ReadOnly = True
        Me.txtCustState.Size = New System.Drawing.Size(114, 21)
        Me.txtCustState.TabIndex = 8
        Me.txtCustState.TabStop = False
        Me.txtCustState.Text = ""
        '
        'txtCustPostCode
        '
        Me.txtCustPostCode.Location = New System.Drawing.Point(222, 96)
        Me.txtCustPostCode.Name = "txtCustPostCode"
        Me.txtCustPostCode.ReadOnly = True
        Me.txtCustPostCode.Size = New System.Drawing.Size(93, 21)
        Me.txtCustPostCode.TabIndex = 9
        Me.txtCustPostCode.TabStop = False
        Me.txtCustPostCode.Text = ""
        '
        'txtCustCountry
        '
        Me.txtCustCountry.Location = New System.Drawing.Point(13, 120)
        Me.txtCustCountry.Name = "txtCustCountry"
        Me.txtCustCountry.ReadOnly = True
        Me.txtCustCountry.Size = New System.Drawing.Size(211, 21)
        Me.txtCustCountry.TabIndex = 10
        Me.txtCustCountry.TabStop = False
        Me.txtCustCountry.Text = ""
        '
        'txtShipCountry
        '
        Me.txtShipCountry.Location = New System.Drawing.Point(381, 121)
        Me.txtShipCountry.Name = "txtShipCountry"
        Me.txtShipCountry.Size = New System.Drawing.Size(207, 21)
        Me.txtShipCountry.TabIndex = 6
        Me.txtShipCountry.Text = ""
        '
        'txtShipPostCode
        '
        Me.txtShipPostCode.Location = New System.Drawing.Point(589, 96)
        Me.txtShipPostCode.Name = "txtShipPostCode"
        Me.txtShipPostCode.Size = New System.Drawing.Size(92, 21)
        Me.txtShipPostCode.TabIndex = 5
        Me.txtShipPostCode.Text = ""
        '
        'txtShipState
        '
        Me.txtShipState.Location = New System.Drawing.Point(509, 96)
        Me.txtShipState.Name = "txtShipState"
        Me.txtShipState.Size = New System.Drawing.Size(76, 21)
        Me.txtShipState.TabIndex = 4
        Me.txtShipState.Text = ""
        '
        'txtShipCity
        '
        Me.txtShipCity.Location = New System.Drawing.Point(381, 96)
        Me.txtShipCity.Name = "txtShipCity"
        Me.txtShipCity.Size = New System.Drawing.Size(125, 21)
        Me.txtShipCity.TabIndex = 3
        Me.txtShipCity.Text = ""
        '
        'txtShipName
        '
        Me.txtShipName.Location = New System.Drawing.Point(381, 34)
        Me.txtShipName.Name = "txtShipName"
        Me.txtShipName.Size = New System.Drawing.Size(300, 21)
        Me.txtShipName.TabIndex = 1
        Me.txtShipName.Text = ""
        '
        'txtShipAddress
        '
        Me.txtShipAddress.Location = New System.Drawing.Point(381, 58)
        Me.txtShipAddress.Multiline = True
        Me.txtShipAddress.Name = "txtShipAddress"
        Me.txtShipAddress.Size = New System.Drawing.Size(300, 37)
        Me.txtShipAddress.TabIndex = 2
        Me.txtShipAddress.Text = ""
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.ImageIndex = 2
        Me.Label4.ImageList = Me.imlGridImages
        Me.Label4.Location = New System.Drawing.Point(379, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 23)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Ship To:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(375, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(313, 142)
        Me.Label5.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(6, 153)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 22)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Sold By:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsmcEmployeeID
        '
        Me.jsmcEmployeeID.AutoSize = False
        Me.jsmcEmployeeID.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcEmployeeID.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.jsmcEmployeeID.DataMember = "EmployeeList"
        Me.jsmcEmployeeID.DataSource = Me.dsAppointmentBook
        JsmcEmployeeID_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.HeaderImage", CType(resources.GetObject("resource"), System.Drawing.Bitmap))})
        JsmcEmployeeID_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>EmployeeList</Caption><Columns Collection=""" & _
        "true""><Column0 ID=""Photo""><AllowGroup>False</AllowGroup><AllowSize>False</AllowSi" & _
        "ze><AllowSort>False</AllowSort><ColumnType>BoundImage</ColumnType><DataMember>Pho" & _
        "to</DataMember><HeaderImage Reference=""GridEXLayoutData.RootTable.Columns.Column0" & _
        ".HeaderImage"" /><ImageSize>16, 16</ImageSize><Key>Photo</Key><Position>0</Positi" & _
        "on><Width>22</Width></Column0><Column1 ID=""EmployeeID""><Caption>EmployeeID</Capt" & _
        "ion><DataMember>EmployeeID</DataMember><Key>EmployeeID</Key><Position>1</Position" & _
        "><Width>75</Width></Column1><Column2 ID=""Name""><Caption>Name</Caption><DataMembe" & _
        "r>Name</DataMember><Key>Name</Key><Position>2</Position><Width>175</Width></Colum" & _
        "n2></Columns><GroupCondition ID="""" /><Key>EmployeeList</Key></RootTable><Waterma" & _
        "rkImage /><Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><" & _
        "ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVi" & _
        "sible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMe" & _
        "mber>Name</DisplayMember><ValueMember>EmployeeID</ValueMember><ImageColumnIndex>" & _
        "0</ImageColumnIndex></GridEXLayoutData>"
        Me.jsmcEmployeeID.DesignTimeLayout = JsmcEmployeeID_DesignTimeLayout
        Me.jsmcEmployeeID.DisplayMember = "Name"
        Me.jsmcEmployeeID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcEmployeeID.HasImage = True
        Me.jsmcEmployeeID.ImageList = Me.imlGridImages
        Me.jsmcEmployeeID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.jsmcEmployeeID.Location = New System.Drawing.Point(79, 153)
        Me.jsmcEmployeeID.Name = "jsmcEmployeeID"
        Me.jsmcEmployeeID.Size = New System.Drawing.Size(177, 23)
        Me.jsmcEmployeeID.TabIndex = 7
        Me.jsmcEmployeeID.ValueMember = "EmployeeID"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(426, 157)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 21)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Ship Via:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(6, 189)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 21)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Order Date:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsdtOrderDate
        '
        Me.jsdtOrderDate.BindableValue = New Date(2002, 8, 13, 0, 0, 0, 0)
        Me.jsdtOrderDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.jsdtOrderDate.ButtonsStyle.ButtonAppearance = Janus.Windows.CalendarCombo.ButtonAppearance.Regular
        Me.jsdtOrderDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsdtOrderDate.DropDownCalendar.Name = ""
        Me.jsdtOrderDate.DropDownCalendar.Size = New System.Drawing.Size(166, 169)
        Me.jsdtOrderDate.DropDownCalendar.TabIndex = 0
        Me.jsdtOrderDate.Location = New System.Drawing.Point(80, 189)
        Me.jsdtOrderDate.Name = "jsdtOrderDate"
        Me.jsdtOrderDate.Size = New System.Drawing.Size(114, 21)
        Me.jsdtOrderDate.TabIndex = 10
        Me.jsdtOrderDate.Value = New Date(2002, 8, 13, 0, 0, 0, 0)
        '
        'jsdtRequiredDate
        '
        Me.jsdtRequiredDate.BindableValue = New Date(2002, 8, 13, 0, 0, 0, 0)
        Me.jsdtRequiredDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.jsdtRequiredDate.ButtonsStyle.ButtonAppearance = Janus.Windows.CalendarCombo.ButtonAppearance.Regular
        Me.jsdtRequiredDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsdtRequiredDate.DropDownCalendar.Name = ""
        Me.jsdtRequiredDate.DropDownCalendar.Size = New System.Drawing.Size(166, 169)
        Me.jsdtRequiredDate.DropDownCalendar.TabIndex = 0
        Me.jsdtRequiredDate.Location = New System.Drawing.Point(320, 189)
        Me.jsdtRequiredDate.Name = "jsdtRequiredDate"
        Me.jsdtRequiredDate.Size = New System.Drawing.Size(114, 21)
        Me.jsdtRequiredDate.TabIndex = 11
        Me.jsdtRequiredDate.Value = New Date(2002, 8, 13, 0, 0, 0, 0)
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(224, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 21)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Required Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsdtShippedDate
        '
        Me.jsdtShippedDate.BindableValue = New Date(2002, 8, 13, 0, 0, 0, 0)
        Me.jsdtShippedDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.jsdtShippedDate.ButtonsStyle.ButtonAppearance = Janus.Windows.CalendarCombo.ButtonAppearance.Regular
        Me.jsdtShippedDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsdtShippedDate.DropDownCalendar.Name = ""
        Me.jsdtShippedDate.DropDownCalendar.Size = New System.Drawing.Size(166, 169)
        Me.jsdtShippedDate.DropDownCalendar.TabIndex = 0
        Me.jsdtShippedDate.Location = New System.Drawing.Point(548, 189)
        Me.jsdtShippedDate.Name = "jsdtShippedDate"
        Me.jsdtShippedDate.Size = New System.Drawing.Size(114, 21)
        Me.jsdtShippedDate.TabIndex = 12
        Me.jsdtShippedDate.Value = New Date(2002, 8, 13, 0, 0, 0, 0)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(449, 189)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 21)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Shipped Date:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'jsgxDetails
        '
        Me.jsgxDetails.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxDetails.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxDetails.AlternatingColors = True
        Me.jsgxDetails.AlternatingRowFormatStyle.Blend = 0.5!
        Me.jsgxDetails.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.Row
        Me.jsgxDetails.DataMember = "Orders.OrdersOrderDetails"
        Me.jsgxDetails.DataSource = Me.dsAppointmentBook
        JsgxDetails_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>Order Details</Caption><Columns Collection=""true"">" & _
        "<Column0 ID=""OrderID""><AllowSize>False</AllowSize><Caption>OrderID</Caption><DataMember>OrderID</DataMember>" & _
        "<Key>OrderID</Key><Position>0</Position><Visible>False</Visible></Column0>" & _
        "<Column1 ID=""Quantity""><Caption>Quantity</Caption><DataMember>Quantity</DataMember><Key>Quantity</Key>" & _
        "<Position>1</Position><TextAlignment>Far</TextAlignment><Width>58</Width><DefaultValue>1</DefaultValue></Column1>" & _
        "<Column2 ID=""ProductID""><Caption>Product ID</Caption><DataMember>ProductID</DataMember><Key>ProductID</Key>" & _
        "<Position>2</Position><Width>64</Width></Column2>" & _
        "<Column3 ID=""ProductName""><Caption>Product Name</Caption><DataMember>ProductID</DataMember>" & _
        "<EditType>MultiColumnCombo</EditType><Key>ProductName</Key><Position>3</Position><Width>245</Width>" & _
        "<DropDownIndex>0</DropDownIndex></Column3>" & _
        "<Column4 ID=""Discount""><AllowSize>False</AllowSize><Caption>Discount</Caption><DataMember>Discount</DataMember>" & _
        "<FormatString>p</FormatString><Key>Discount</Key><Position>4</Position><Width>72</Width><DefaultValue>0</DefaultValue></Column4>" & _
        "<Column5 ID=""UnitPrice""><AllowSize>False</AllowSize><Caption>Unit Price</Caption><DataMember>UnitPrice</DataMember>" & _
        "<FormatString>c</FormatString><Key>UnitPrice</Key><Position>5</Position><TextAlignment>Far</TextAlignment>" & _
        "<Width>106</Width></Column5>" & _
        "<Column6 ID=""DetailTotal""><AllowSize>False</AllowSize><Bound>False</Bound><Caption>Total</Caption>" & _
        "<FormatString>c</FormatString><Key>DetailTotal</Key><Position>6</Position><TextAlignment>Far</TextAlignment>" & _
        "<Width>106</Width></Column6></Columns><GroupCondition ID="""" /><Key>Order Details</Key></RootTable>" & _
        "<DropDowns Collection=""true""><DropDown0><RootTable><Caption>ProductList</Caption><Columns Collection=""true"">" & _
        "<Column0 ID=""Icon""><Bound>False</Bound><ColumnType>Image</ColumnType><EditType>NoEdit</EditType>" & _
        "<ImageIndex>4</ImageIndex><Key>Icon</Key><Position>0</Position><Width>22</Width></Column0>" & _
        "<Column1 ID=""ProductID""><Caption>Product ID</Caption><DataMember>ProductID</DataMember><Key>ProductID</Key>" & _
        "<Position>1</Position><Width>70</Width></Column1>" & _
        "<Column2 ID=""ProductName""><Caption>Product Name</Caption><DataMember>Name</DataMember><Key>ProductName</Key>" & _
        "<Position>2</Position><Width>200</Width></Column2></Columns><GroupCondition ID="""" /><Key>ProductList</Key></RootTable>" & _
        "<WatermarkImage /><Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit>" & _
        "<ExpandableGroups>False</ExpandableGroups><GridLines>None</GridLines><GroupByBoxVisible>False</GroupByBoxVisible>" & _
        "<HideSelection>Highlight</HideSelection><Key>Products</Key><DisplayMember>Name</DisplayMember>" & _
        "<ValueMember>ProductID</ValueMember></DropDown0></DropDowns></GridEXLayoutData>"
        Me.jsgxDetails.DesignTimeLayout = JsgxDetails_DesignTimeLayout
        Me.jsgxDetails.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxDetails.EmptyRows = True
        Me.jsgxDetails.ExternalImageList = Me.imlGridImages
        Me.jsgxDetails.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxDetails.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.jsgxDetails.GroupByBoxVisible = False
        Me.jsgxDetails.Location = New System.Drawing.Point(1, 217)
        Me.jsgxDetails.Name = "jsgxDetails"
        Me.jsgxDetails.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.jsgxDetails.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxDetails.ScrollBars = Janus.Windows.GridEX.ScrollBars.Vertical
        Me.jsgxDetails.SelectedFormatStyle.Blend = 0.5!
        Me.jsgxDetails.SelectedFormatStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsgxDetails.Size = New System.Drawing.Size(690, 128)
        Me.jsgxDetails.TabIndex = 15
        Me.jsgxDetails.TableSpacing = 12
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Location = New System.Drawing.Point(475, 353)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(214, 80)
        Me.Label1.TabIndex = 33
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(481, 360)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 17)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Sub Total:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(481, 386)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 17)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "Freight:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(481, 412)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 17)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Total:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtTotal.Location = New System.Drawing.Point(550, 406)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(120, 21)
        Me.txtTotal.TabIndex = 18
        Me.txtTotal.TabStop = False
        Me.txtTotal.Text = ""
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtFreight
        '
        Me.txtFreight.BackColor = System.Drawing.SystemColors.Window
        Me.txtFreight.Location = New System.Drawing.Point(550, 380)
        Me.txtFreight.Name = "txtFreight"
        Me.txtFreight.Size = New System.Drawing.Size(120, 21)
        Me.txtFreight.TabIndex = 17
        Me.txtFreight.TabStop = False
        Me.txtFreight.Text = ""
        Me.txtFreight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(611, 446)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(79, 25)
        Me.btnUpdate.TabIndex = 21
        Me.btnUpdate.Text = "OK"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(388, 446)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(129, 25)
        Me.btnDelete.TabIndex = 19
        Me.btnDelete.Text = "&Delete Order"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(525, 446)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 25)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "&Cancel"
        '
        'btnShippers
        '
        Me.btnShippers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShippers.Location = New System.Drawing.Point(666, 156)
        Me.btnShippers.Name = "btnShippers"
        Me.btnShippers.Size = New System.Drawing.Size(25, 21)
        Me.btnShippers.TabIndex = 9
        Me.btnShippers.Text = "..."
        '
        'txtSubTotal
        '
        Me.txtSubTotal.BackColor = System.Drawing.SystemColors.Window
        Me.txtSubTotal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubTotal.Location = New System.Drawing.Point(550, 360)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(120, 21)
        Me.txtSubTotal.TabIndex = 16
        Me.txtSubTotal.TabStop = False
        Me.txtSubTotal.Text = ""
        Me.txtSubTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'jsmcCustomerID
        '
        Me.jsmcCustomerID.AutoSize = False
        Me.jsmcCustomerID.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcCustomerID.DataMember = "CustomerList"
        Me.jsmcCustomerID.DataSource = Me.dsAppointmentBook
        JsmcCustomerID_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>CustomerList</Caption><Columns Collection=""" & _
        "true""><Column0 ID=""CustomerID""><AllowSort>False</AllowSort><Caption>Customer" & _
        "ID</Caption><TypeNameEmptyStringValue>System.String</TypeNameEmptyStringValue><E" & _
        "mptyStringValue /><DataMember>CustomerID</DataMember><Key>CustomerID</Key><Positi" & _
        "on>0</Position><Visible>False</Visible><Width>8</Width><DefaultValue /></Column0" & _
        "><Column1 ID=""Name""><Caption>Name</Caption><DataMember>Name</DataMember><EditTyp" & _
        "e>NoEdit</EditType><Key>Name</Key><Position>1</Position><Width>280</Width><Defaul" & _
        "tValue /></Column1></Columns><GroupCondition ID="""" /><Key>CustomerList</Key><Sor" & _
        "tKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex></SortKey0>" & _
        "</SortKeys></RootTable><SearchColumnIndex>1</SearchColumnIndex><WatermarkImage />" & _
        "<Font>Tahoma, 8.25pt</Font><ControlStyle /><AllowEdit>False</AllowEdit><ColumnHea" & _
        "ders>False</ColumnHeaders><ExpandableGroups>False</ExpandableGroups><GridLines>No" & _
        "ne</GridLines><GroupByBoxVisible>False</GroupByBoxVisible><HideSelection>Highligh" & _
        "t</HideSelection><DisplayMember>Name</DisplayMember><ValueMember>CustomerID</Valu" & _
        "eMember><ImageColumnIndex>0</ImageColumnIndex></GridEXLayoutData>"
        Me.jsmcCustomerID.DesignTimeLayout = JsmcCustomerID_DesignTimeLayout
        Me.jsmcCustomerID.DisplayMember = "Name"
        Me.jsmcCustomerID.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsmcCustomerID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcCustomerID.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.jsmcCustomerID.Location = New System.Drawing.Point(86, 7)
        Me.jsmcCustomerID.Name = "jsmcCustomerID"
        Me.jsmcCustomerID.Size = New System.Drawing.Size(208, 20)
        Me.jsmcCustomerID.TabIndex = 37
        Me.jsmcCustomerID.ValueMember = "CustomerID"
        '
        'jsudShipVia
        '
        Me.jsudShipVia.BackColor = System.Drawing.SystemColors.Window
        Me.jsudShipVia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsudShipVia.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.jsudShipVia.Location = New System.Drawing.Point(508, 156)
        Me.jsudShipVia.Name = "jsudShipVia"
        Me.jsudShipVia.SelectedIndex = -1
        Me.jsudShipVia.Size = New System.Drawing.Size(155, 21)
        Me.jsudShipVia.TabIndex = 8
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        '
        'frmOrders
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(696, 481)
        Me.Controls.Add(Me.jsudShipVia)
        Me.Controls.Add(Me.jsmcCustomerID)
        Me.Controls.Add(Me.btnShippers)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.txtFreight)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.txtSubTotal)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.jsdtShippedDate)
        Me.Controls.Add(Me.jsdtRequiredDate)
        Me.Controls.Add(Me.jsdtOrderDate)
        Me.Controls.Add(Me.jsgxDetails)
        Me.Controls.Add(Me.jsmcEmployeeID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtShipCountry)
        Me.Controls.Add(Me.txtShipPostCode)
        Me.Controls.Add(Me.txtShipState)
        Me.Controls.Add(Me.txtShipCity)
        Me.Controls.Add(Me.txtShipName)
        Me.Controls.Add(Me.txtShipAddress)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtCustCountry)
        Me.Controls.Add(Me.txtCustPostCode)
        Me.Controls.Add(Me.txtCustState)
        Me.Controls.Add(Me.txtCustCity)
        Me.Controls.Add(Me.txtCustCompanyName)
        Me.Controls.Add(Me.txtCustAddress)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOrders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Orders"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgxDetails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtCustAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCity As System.Windows.Forms.TextBox
    Friend WithEvents txtCustCountry As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents txtShipCountry As System.Windows.Forms.TextBox
    Friend WithEvents jsdtRequiredDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents txtShipName As System.Windows.Forms.TextBox
    Friend WithEvents txtShipAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtShipCity As System.Windows.Forms.TextBox
    Friend WithEvents jsdtShippedDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents jsmcEmployeeID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents jsgxDetails As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtFreight As System.Windows.Forms.TextBox
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnShippers As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents jsudShipVia As Janus.Windows.GridEX.EditControls.ValueListUpDown
    Public WithEvents jsmcCustomerID As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents txtShipState As System.Windows.Forms.TextBox
    Friend WithEvents txtSubTotal As System.Windows.Forms.TextBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtShipPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCustPostCode As System.Windows.Forms.TextBox
    Friend WithEvents txtCustState As System.Windows.Forms.TextBox
    Friend WithEvents jsdtOrderDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
