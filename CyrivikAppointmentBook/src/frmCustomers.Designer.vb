Partial Class frmCustomers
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

    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents gpbContact As System.Windows.Forms.GroupBox
    Friend WithEvents lblFirstName As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents editAddress As System.Windows.Forms.TextBox
    Friend WithEvents editCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerID As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents editFax As System.Windows.Forms.TextBox
    Friend WithEvents editPhone As System.Windows.Forms.TextBox
    Friend WithEvents jsgProducts As Janus.Windows.GridEX.GridEX
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents editState As System.Windows.Forms.TextBox
    Friend WithEvents editFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblLastName As System.Windows.Forms.Label
    Friend WithEvents editLastName As System.Windows.Forms.TextBox
    Friend WithEvents editPostCode As System.Windows.Forms.TextBox
    Friend WithEvents lblMobile As System.Windows.Forms.Label
    Friend WithEvents editMobile As System.Windows.Forms.TextBox
    Friend WithEvents lblBirthDate As System.Windows.Forms.Label
    Friend WithEvents jsdtBirthDate As Janus.Windows.CalendarCombo.CalendarCombo
    Friend WithEvents cmbTitle As System.Windows.Forms.ComboBox
    Friend WithEvents jsmcSuburb As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents TabInfo As System.Windows.Forms.TabPage
    Friend WithEvents TabAppointments As System.Windows.Forms.TabPage
    Friend WithEvents TabOrders As System.Windows.Forms.TabPage
    Friend WithEvents TabSales As System.Windows.Forms.TabPage
    Friend WithEvents lblNoSales As System.Windows.Forms.Label
    Friend WithEvents editCustomerID As System.Windows.Forms.TextBox
    Friend WithEvents lblNoAppointments As System.Windows.Forms.Label
    Friend WithEvents lblNoOrders As System.Windows.Forms.Label
    Friend WithEvents jsgxSalesHistory As Janus.Windows.GridEX.GridEX
    Friend WithEvents jsgxAppointmentHistory As Janus.Windows.GridEX.GridEX
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents jsgxOrderHistory As Janus.Windows.GridEX.GridEX
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmCustomers))
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabInfo = New System.Windows.Forms.TabPage
        Me.jsmcSuburb = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.lblMobile = New System.Windows.Forms.Label
        Me.editMobile = New System.Windows.Forms.TextBox
        Me.gpbContact = New System.Windows.Forms.GroupBox
        Me.cmbTitle = New System.Windows.Forms.ComboBox
        Me.jsdtBirthDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.lblBirthDate = New System.Windows.Forms.Label
        Me.lblLastName = New System.Windows.Forms.Label
        Me.editLastName = New System.Windows.Forms.TextBox
        Me.editFirstName = New System.Windows.Forms.TextBox
        Me.lblFirstName = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.editAddress = New System.Windows.Forms.TextBox
        Me.editCountry = New System.Windows.Forms.TextBox
        Me.lblCustomerID = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.editCustomerID = New System.Windows.Forms.TextBox
        Me.editFax = New System.Windows.Forms.TextBox
        Me.editPhone = New System.Windows.Forms.TextBox
        Me.editPostCode = New System.Windows.Forms.TextBox
        Me.editState = New System.Windows.Forms.TextBox
        Me.TabSales = New System.Windows.Forms.TabPage
        Me.jsgxSalesHistory = New Janus.Windows.GridEX.GridEX
        Me.lblNoSales = New System.Windows.Forms.Label
        Me.TabAppointments = New System.Windows.Forms.TabPage
        Me.jsgxAppointmentHistory = New Janus.Windows.GridEX.GridEX
        Me.lblNoAppointments = New System.Windows.Forms.Label
        Me.TabOrders = New System.Windows.Forms.TabPage
        Me.jsgxOrderHistory = New Janus.Windows.GridEX.GridEX
        Me.lblNoOrders = New System.Windows.Forms.Label
        Me.jsgProducts = New Janus.Windows.GridEX.GridEX
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabInfo.SuspendLayout()
        Me.gpbContact.SuspendLayout()
        Me.TabSales.SuspendLayout()
        CType(Me.jsgxSalesHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAppointments.SuspendLayout()
        CType(Me.jsgxAppointmentHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabOrders.SuspendLayout()
        CType(Me.jsgxOrderHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jsgProducts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(499, 328)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(79, 24)
        Me.btnUpdate.TabIndex = 0
        Me.btnUpdate.Text = "OK"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(280, 328)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(129, 24)
        Me.btnDelete.TabIndex = 24
        Me.btnDelete.Text = "&Delete Customer"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(414, 328)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 24)
        Me.btnCancel.TabIndex = 25
        Me.btnCancel.Text = "&Cancel"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabInfo)
        Me.TabControl1.Controls.Add(Me.TabSales)
        Me.TabControl1.Controls.Add(Me.TabAppointments)
        Me.TabControl1.Controls.Add(Me.TabOrders)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(584, 317)
        Me.TabControl1.TabIndex = 1
        '
        'TabInfo
        '
        Me.TabInfo.BackColor = System.Drawing.SystemColors.Control
        Me.TabInfo.Controls.Add(Me.jsmcSuburb)
        Me.TabInfo.Controls.Add(Me.lblMobile)
        Me.TabInfo.Controls.Add(Me.editMobile)
        Me.TabInfo.Controls.Add(Me.gpbContact)
        Me.TabInfo.Controls.Add(Me.lblAddress)
        Me.TabInfo.Controls.Add(Me.lblCity)
        Me.TabInfo.Controls.Add(Me.lblCountry)
        Me.TabInfo.Controls.Add(Me.editAddress)
        Me.TabInfo.Controls.Add(Me.editCountry)
        Me.TabInfo.Controls.Add(Me.lblCustomerID)
        Me.TabInfo.Controls.Add(Me.lblFax)
        Me.TabInfo.Controls.Add(Me.lblPhone)
        Me.TabInfo.Controls.Add(Me.lblPostalCode)
        Me.TabInfo.Controls.Add(Me.lblState)
        Me.TabInfo.Controls.Add(Me.editCustomerID)
        Me.TabInfo.Controls.Add(Me.editFax)
        Me.TabInfo.Controls.Add(Me.editPhone)
        Me.TabInfo.Controls.Add(Me.editPostCode)
        Me.TabInfo.Controls.Add(Me.editState)
        Me.TabInfo.Location = New System.Drawing.Point(4, 22)
        Me.TabInfo.Name = "TabInfo"
        Me.TabInfo.Size = New System.Drawing.Size(576, 291)
        Me.TabInfo.TabIndex = 0
        Me.TabInfo.Text = "General Info"
        '
        'jsmcSuburb
        '
        Me.jsmcSuburb.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcSuburb.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsmcSuburb.DataMember = "PostcodeList"
        Me.jsmcSuburb.DataSource = Me.dsAppointmentBook
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>PostcodeList</Caption><Columns Collection=""t" & _
            "rue""><Column0 ID=""Suburb""><Caption>Suburb</Caption><TypeNameEmptyStringValue>Syste" & _
            "m.String</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>Suburb</DataMem" & _
            "ber><Key>Suburb</Key><Position>0</Position><Width>140</Width></Column0><Column1 " & _
            "ID=""State""><Caption>State</Caption><TypeNameEmptyStringValue>System.String</TypeN" & _
            "ameEmptyStringValue><EmptyStringValue /><DataMember>State</DataMember><Key>State</" & _
            "Key><Position>1</Position><Width>80</Width><DefaultValue>SA</DefaultValue></Colum" & _
            "n1><Column2 ID=""Postcode""><Caption>Postcode</Caption><TypeNameEmptyStringValue>S" & _
            "ystem.String</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>Postcode</" & _
            "DataMember><Key>Postcode</Key><Position>2</Position><Width>80</Width></Column2><C" & _
            "olumn3 ID=""Key""><Caption>Key</Caption><DataMember>Key</DataMember><EditType>NoEd" & _
            "it</EditType><Key>Key</Key><Position>3</Position><Visible>False</Visible></Column" & _
            "3></Columns><GroupCondition ID="""" /><Key>PostcodeList</Key></RootTable><WatermarkI" & _
            "mage /><ThemedAreas>None</ThemedAreas><Font>Microsoft Sans Serif, 7.8pt</Font><Al" & _
            "lowEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVis" & _
            "ible>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection><DisplayMem" & _
            "ber>Suburb</DisplayMember><ValueMember>Key</ValueMember></GridEXLayoutData>"
        Me.jsmcSuburb.DesignTimeLayout = GridEXLayout1
        Me.jsmcSuburb.DisplayMember = "Suburb"
        Me.jsmcSuburb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcSuburb.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Center
        Me.jsmcSuburb.Location = New System.Drawing.Point(76, 179)
        Me.jsmcSuburb.Name = "jsmcSuburb"
        Me.jsmcSuburb.Size = New System.Drawing.Size(125, 21)
        Me.jsmcSuburb.TabIndex = 6
        Me.jsmcSuburb.ThemedAreas = Janus.Windows.GridEX.ComboThemedArea.None
        Me.jsmcSuburb.ValueMember = "Key"
        '
        'lblMobile
        '
        Me.lblMobile.AutoSize = True
        Me.lblMobile.Location = New System.Drawing.Point(212, 247)
        Me.lblMobile.Name = "lblMobile"
        Me.lblMobile.Size = New System.Drawing.Size(40, 17)
        Me.lblMobile.TabIndex = 15
        Me.lblMobile.Text = "Mobile:"
        '
        'editMobile
        '
        Me.editMobile.Location = New System.Drawing.Point(264, 245)
        Me.editMobile.Name = "editMobile"
        Me.editMobile.Size = New System.Drawing.Size(127, 21)
        Me.editMobile.TabIndex = 16
        Me.editMobile.Text = ""
        '
        'gpbContact
        '
        Me.gpbContact.Controls.Add(Me.cmbTitle)
        Me.gpbContact.Controls.Add(Me.jsdtBirthDate)
        Me.gpbContact.Controls.Add(Me.lblBirthDate)
        Me.gpbContact.Controls.Add(Me.lblLastName)
        Me.gpbContact.Controls.Add(Me.editLastName)
        Me.gpbContact.Controls.Add(Me.editFirstName)
        Me.gpbContact.Controls.Add(Me.lblFirstName)
        Me.gpbContact.Controls.Add(Me.lblTitle)
        Me.gpbContact.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gpbContact.Location = New System.Drawing.Point(6, 33)
        Me.gpbContact.Name = "gpbContact"
        Me.gpbContact.Size = New System.Drawing.Size(543, 86)
        Me.gpbContact.TabIndex = 2
        Me.gpbContact.TabStop = False
        '
        'cmbTitle
        '
        Me.cmbTitle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitle.Items.AddRange(New Object() {"Mr", "Mrs", "Miss", "Ms", "Dr", "Prof", "Child", "Student"})
        Me.cmbTitle.Location = New System.Drawing.Point(429, 21)
        Me.cmbTitle.Name = "cmbTitle"
        Me.cmbTitle.Size = New System.Drawing.Size(55, 21)
        Me.cmbTitle.TabIndex = 3
        '
        'jsdtBirthDate
        '
        Me.jsdtBirthDate.BindableValue = New Date(2002, 8, 17, 0, 0, 0, 0)
        '
        '
        '
        Me.jsdtBirthDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.jsdtBirthDate.DropDownCalendar.Name = ""
        Me.jsdtBirthDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.jsdtBirthDate.DropDownCalendar.TabIndex = 0
        Me.jsdtBirthDate.Location = New System.Drawing.Point(429, 49)
        Me.jsdtBirthDate.MaxDate = New Date(2099, 12, 31, 0, 0, 0, 0)
        Me.jsdtBirthDate.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.jsdtBirthDate.Name = "jsdtBirthDate"
        Me.jsdtBirthDate.Size = New System.Drawing.Size(106, 21)
        Me.jsdtBirthDate.TabIndex = 7
        Me.jsdtBirthDate.ThemedAreas = Janus.Windows.CalendarCombo.ThemedArea.None
        Me.jsdtBirthDate.Value = New Date(2002, 8, 17, 0, 0, 0, 0)
        '
        'lblBirthDate
        '
        Me.lblBirthDate.AutoSize = True
        Me.lblBirthDate.Location = New System.Drawing.Point(354, 53)
        Me.lblBirthDate.Name = "lblBirthDate"
        Me.lblBirthDate.Size = New System.Drawing.Size(59, 17)
        Me.lblBirthDate.TabIndex = 6
        Me.lblBirthDate.Text = "Birth Date:"
        '
        'lblLastName
        '
        Me.lblLastName.AutoSize = True
        Me.lblLastName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLastName.Location = New System.Drawing.Point(9, 53)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(61, 17)
        Me.lblLastName.TabIndex = 4
        Me.lblLastName.Text = "Last Name:"
        '
        'editLastName
        '
        Me.editLastName.Location = New System.Drawing.Point(71, 49)
        Me.editLastName.Name = "editLastName"
        Me.editLastName.Size = New System.Drawing.Size(250, 21)
        Me.editLastName.TabIndex = 5
        Me.editLastName.Text = ""
        '
        'editFirstName
        '
        Me.editFirstName.Location = New System.Drawing.Point(71, 17)
        Me.editFirstName.Name = "editFirstName"
        Me.editFirstName.Size = New System.Drawing.Size(250, 21)
        Me.editFirstName.TabIndex = 1
        Me.editFirstName.Text = ""
        '
        'lblFirstName
        '
        Me.lblFirstName.AutoSize = True
        Me.lblFirstName.Location = New System.Drawing.Point(9, 21)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(62, 17)
        Me.lblFirstName.TabIndex = 0
        Me.lblFirstName.Text = "First Name:"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Location = New System.Drawing.Point(354, 21)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(30, 17)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Title:"
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(12, 135)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(48, 17)
        Me.lblAddress.TabIndex = 3
        Me.lblAddress.Text = "Address:"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(12, 179)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(67, 17)
        Me.lblCity.TabIndex = 5
        Me.lblCity.Text = "City/Suburb:"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(212, 213)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(47, 17)
        Me.lblCountry.TabIndex = 11
        Me.lblCountry.Text = "Country:"
        '
        'editAddress
        '
        Me.editAddress.Location = New System.Drawing.Point(76, 128)
        Me.editAddress.Multiline = True
        Me.editAddress.Name = "editAddress"
        Me.editAddress.Size = New System.Drawing.Size(471, 43)
        Me.editAddress.TabIndex = 4
        Me.editAddress.Text = ""
        Me.editAddress.WordWrap = False
        '
        'editCountry
        '
        Me.editCountry.Location = New System.Drawing.Point(264, 210)
        Me.editCountry.Name = "editCountry"
        Me.editCountry.Size = New System.Drawing.Size(127, 21)
        Me.editCountry.TabIndex = 12
        Me.editCountry.Text = ""
        '
        'lblCustomerID
        '
        Me.lblCustomerID.AutoSize = True
        Me.lblCustomerID.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCustomerID.Location = New System.Drawing.Point(6, 11)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.Size = New System.Drawing.Size(71, 17)
        Me.lblCustomerID.TabIndex = 0
        Me.lblCustomerID.Text = "Customer ID:"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(403, 246)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(34, 17)
        Me.lblFax.TabIndex = 17
        Me.lblFax.Text = "Work:"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(12, 247)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(39, 17)
        Me.lblPhone.TabIndex = 13
        Me.lblPhone.Text = "Phone:"
        '
        'lblPostalCode
        '
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.Location = New System.Drawing.Point(12, 209)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(58, 17)
        Me.lblPostalCode.TabIndex = 9
        Me.lblPostalCode.Text = "Post Code:"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(212, 182)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(34, 17)
        Me.lblState.TabIndex = 7
        Me.lblState.Text = "State:"
        '
        'editCustomerID
        '
        Me.editCustomerID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.editCustomerID.Location = New System.Drawing.Point(79, 8)
        Me.editCustomerID.MaxLength = 5
        Me.editCustomerID.Name = "editCustomerID"
        Me.editCustomerID.Size = New System.Drawing.Size(122, 21)
        Me.editCustomerID.TabIndex = 1
        Me.editCustomerID.Text = ""
        '
        'editFax
        '
        Me.editFax.Location = New System.Drawing.Point(443, 243)
        Me.editFax.Name = "editFax"
        Me.editFax.Size = New System.Drawing.Size(118, 21)
        Me.editFax.TabIndex = 18
        Me.editFax.Text = ""
        '
        'editPhone
        '
        Me.editPhone.Location = New System.Drawing.Point(76, 246)
        Me.editPhone.Name = "editPhone"
        Me.editPhone.Size = New System.Drawing.Size(125, 21)
        Me.editPhone.TabIndex = 14
        Me.editPhone.Text = ""
        '
        'editPostCode
        '
        Me.editPostCode.Location = New System.Drawing.Point(76, 208)
        Me.editPostCode.Name = "editPostCode"
        Me.editPostCode.Size = New System.Drawing.Size(125, 21)
        Me.editPostCode.TabIndex = 10
        Me.editPostCode.Text = ""
        '
        'editState
        '
        Me.editState.Location = New System.Drawing.Point(264, 180)
        Me.editState.Name = "editState"
        Me.editState.Size = New System.Drawing.Size(127, 21)
        Me.editState.TabIndex = 8
        Me.editState.Text = ""
        '
        'TabSales
        '
        Me.TabSales.Controls.Add(Me.jsgxSalesHistory)
        Me.TabSales.Controls.Add(Me.lblNoSales)
        Me.TabSales.Location = New System.Drawing.Point(4, 22)
        Me.TabSales.Name = "TabSales"
        Me.TabSales.Size = New System.Drawing.Size(576, 291)
        Me.TabSales.TabIndex = 3
        Me.TabSales.Text = "Sales History"
        '
        'jsgxSalesHistory
        '
        Me.jsgxSalesHistory.AlternatingColors = True
        Me.jsgxSalesHistory.DataMember = "ServiceSales"
        Me.jsgxSalesHistory.DataSource = Me.dsAppointmentBook
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Caption>ServiceSales</Caption><Columns Collection=""true"">" & _
            "<Column0 ID=""PurchaseID""><Caption>PurchaseID</Caption><DataMember>PurchaseID</DataMember>" & _
            "<Key>PurchaseID</Key><Position>0</Position><Width>40</Width></Column0>" & _
            "<Column1 ID=""PurchaseDate""><Caption>Date</Caption><DataMember>PurchaseDate</DataMember>" & _
            "<DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType>" & _
            "<FormatString>d</FormatString><Key>PurchaseDate</Key><Position>1</Position><Width>84</Width></Column1>" & _
            "<Column2 ID=""FirstName""><Caption>Consultant</Caption><DataMember>FirstName</DataMember>" & _
            "<Key>FirstName</Key><Position>2</Position><Width>88</Width></Column2>" & _
            "<Column3 ID=""CustomerID""><Caption>CustomerID</Caption><DataMember>CustomerID</DataMember>" & _
            "<Key>CustomerID</Key><Position>3</Position><Visible>False</Visible></Column3>" & _
            "<Column4 ID=""Quantity""><InvalidValueAction>CancelUpdate</InvalidValueAction><Caption>Qty</Caption>" & _
            "<DataMember>Quantity</DataMember><Key>Quantity</Key><Position>4</Position><Width>40</Width></Column4>" & _
            "<Column5 ID=""ServiceCategoryName""><Caption>Category</Caption><DataMember>ServiceCategoryName</DataMember>" & _
            "<Key>ServiceCategoryName</Key><Position>5</Position><Width>90</Width></Column5>" & _
            "<Column6 ID=""ServiceName""><Caption>Service</Caption><DataMember>ServiceName</DataMember>" & _
            "<Key>ServiceName</Key><Position>6</Position><Width>166</Width></Column6>" & _
            "<Column7 ID=""UnitPrice""><Caption>Unit Price</Caption><DataMember>UnitPrice</DataMember>" & _
            "<FormatString>c</FormatString><Key>UnitPrice</Key><Position>7</Position>" & _
            "<TextAlignment>Far</TextAlignment><Width>82</Width></Column7>" & _
            "<Column8 ID=""Discount""><Caption>Discount</Caption><DataMember>Discount</DataMember>" & _
            "<Key>Discount</Key><Position>8</Position><Width>91</Width></Column8>" & _
            "<Column9 ID=""PurchasePrice""><AggregateFunction>Sum</AggregateFunction><Caption>Purchase Price</Caption>" & _
            "<DataMember>PurchasePrice</DataMember><FormatString>c</FormatString><Key>PurchasePrice</Key>" & _
            "<Position>9</Position><TextAlignment>Far</TextAlignment><Width>110</Width>" & _
            "<TotalFormatString>c</TotalFormatString></Column9>" & _
            "<Column10 ID=""PurchaseType""><Caption>PurchaseType</Caption><DataMember>PurchaseType</DataMember>" & _
            "<Key>PurchaseType</Key><Position>10</Position><Visible>False</Visible></Column10></Columns>" & _
            "<GroupCondition ID="""" /><Key>ServiceSales</Key><SortKeys Collection=""true"">" & _
            "<SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex><SortOrder>Descending</SortOrder></SortKey0></SortKeys>" & _
            "<TotalRow>True</TotalRow></RootTable></GridEXLayoutData>"
        Me.jsgxSalesHistory.DesignTimeLayout = GridEXLayout2
        Me.jsgxSalesHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxSalesHistory.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxSalesHistory.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxSalesHistory.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Me.jsgxSalesHistory.Location = New System.Drawing.Point(0, 33)
        Me.jsgxSalesHistory.Name = "jsgxSalesHistory"
        Me.jsgxSalesHistory.Size = New System.Drawing.Size(576, 258)
        Me.jsgxSalesHistory.TabIndex = 30
        '
        'lblNoSales
        '
        Me.lblNoSales.BackColor = System.Drawing.SystemColors.Info
        Me.lblNoSales.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoSales.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNoSales.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblNoSales.Location = New System.Drawing.Point(0, 0)
        Me.lblNoSales.Name = "lblNoSales"
        Me.lblNoSales.Size = New System.Drawing.Size(576, 33)
        Me.lblNoSales.TabIndex = 29
        Me.lblNoSales.Text = "There are no sales records for this customer."
        Me.lblNoSales.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoSales.Visible = False
        '
        'TabAppointments
        '
        Me.TabAppointments.BackColor = System.Drawing.SystemColors.Control
        Me.TabAppointments.Controls.Add(Me.jsgxAppointmentHistory)
        Me.TabAppointments.Controls.Add(Me.lblNoAppointments)
        Me.TabAppointments.DockPadding.All = 1
        Me.TabAppointments.Location = New System.Drawing.Point(4, 22)
        Me.TabAppointments.Name = "TabAppointments"
        Me.TabAppointments.Size = New System.Drawing.Size(576, 291)
        Me.TabAppointments.TabIndex = 1
        Me.TabAppointments.Text = "Appointment History"
        '
        'jsgxAppointmentHistory
        '
        Me.jsgxAppointmentHistory.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsgxAppointmentHistory.AlternatingColors = True
        Me.jsgxAppointmentHistory.AlternatingRowFormatStyle.Blend = 0.7!
        Me.jsgxAppointmentHistory.BackColor = System.Drawing.SystemColors.ControlLight
        Me.jsgxAppointmentHistory.CellToolTip = Janus.Windows.GridEX.CellToolTip.Document
        Me.jsgxAppointmentHistory.ColumnAutoResize = True
        Me.jsgxAppointmentHistory.DataMember = "CustomerHistory"
        Me.jsgxAppointmentHistory.DataSource = Me.dsAppointmentBook
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><Caption>CustomerHistory</Caption><Columns Collectio" & _
            "n=""true""><Column0 ID=""CustomerID""><Caption>CustomerID</Caption><DataMember>Cust" & _
            "omerID</DataMember><Key>CustomerID</Key><Position>0</Position><Visible>False</Vis" & _
            "ible><Width>117</Width></Column0><Column1 ID=""Customer""><Caption>Customer</Capt" & _
            "ion><DataMember>Customer</DataMember><EditType>NoEdit</EditType><Key>Customer</Ke" & _
            "y><Position>1</Position><Visible>False</Visible><Width>154</Width></Column1><Colu" & _
            "mn2 ID=""StartDate""><Caption>Date</Caption><DataMember>StartDate</DataMember><Def" & _
            "aultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditTy" & _
            "pe><FormatString>d</FormatString><Key>StartDate</Key><Position>2</Position><Width" & _
            ">65</Width></Column2><Column3 ID=""ServiceCategoryName""><Caption>Category</Captio" & _
            "n><DataMember>ServiceCategoryName</DataMember><Key>ServiceCategoryName</Key><Posi" & _
            "tion>3</Position><Width>60</Width></Column3><Column4 ID=""ServiceName""><Caption>S" & _
            "ervice</Caption><DataMember>ServiceName</DataMember><Key>ServiceName</Key><Positi" & _
            "on>4</Position><Width>114</Width></Column4><Column5 ID=""FirstName""><Caption>Cons" & _
            "ultant</Caption><DataMember>FirstName</DataMember><Key>FirstName</Key><Position>5" & _
            "</Position><Width>83</Width></Column5><Column6 ID=""Price""><AggregateFunction>Sum" & _
            "</AggregateFunction><Caption>Price</Caption><DataMember>Price</DataMember><Format" & _
            "String>c</FormatString><Key>Price</Key><Position>6</Position><TextAlignment>Far</" & _
            "TextAlignment><Visible>False</Visible><Width>138</Width><TotalFormatString>c</Tot" & _
            "alFormatString></Column6><Column7 ID=""Memo""><Caption>Memo</Caption><DataMember>M" & _
            "emo</DataMember><Key>Memo</Key><MaxLines>3</MaxLines><Position>7</Position><Width" & _
            ">248</Width><WordWrap>True</WordWrap></Column7></Columns><GroupCondition ID="""" /><" & _
            "Key>CustomerHistory</Key><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><Co" & _
            "lIndex>2</ColIndex><SortOrder>Descending</SortOrder></SortKey0></SortKeys></RootT" & _
            "able></GridEXLayoutData>"
        Me.jsgxAppointmentHistory.DesignTimeLayout = GridEXLayout3
        Me.jsgxAppointmentHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxAppointmentHistory.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxAppointmentHistory.EmptyRows = True
        Me.jsgxAppointmentHistory.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxAppointmentHistory.GridLines = Janus.Windows.GridEX.GridLines.Both
        Me.jsgxAppointmentHistory.GroupTotals = Janus.Windows.GridEX.GroupTotals.ExpandedGroupOnly
        Me.jsgxAppointmentHistory.Location = New System.Drawing.Point(1, 33)
        Me.jsgxAppointmentHistory.Name = "jsgxAppointmentHistory"
        Me.jsgxAppointmentHistory.SelectedFormatStyle.Blend = 0!
        Me.jsgxAppointmentHistory.SelectedInactiveFormatStyle.Blend = 0!
        Me.jsgxAppointmentHistory.Size = New System.Drawing.Size(574, 257)
        Me.jsgxAppointmentHistory.TabIndex = 0
        Me.jsgxAppointmentHistory.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        '
        'lblNoAppointments
        '
        Me.lblNoAppointments.BackColor = System.Drawing.SystemColors.Info
        Me.lblNoAppointments.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoAppointments.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNoAppointments.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblNoAppointments.Location = New System.Drawing.Point(1, 1)
        Me.lblNoAppointments.Name = "lblNoAppointments"
        Me.lblNoAppointments.Size = New System.Drawing.Size(574, 32)
        Me.lblNoAppointments.TabIndex = 28
        Me.lblNoAppointments.Text = "There are no appointment records for this customer."
        Me.lblNoAppointments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoAppointments.Visible = False
        '
        'TabOrders
        '
        Me.TabOrders.BackColor = System.Drawing.SystemColors.Control
        Me.TabOrders.Controls.Add(Me.jsgxOrderHistory)
        Me.TabOrders.Controls.Add(Me.lblNoOrders)
        Me.TabOrders.Controls.Add(Me.jsgProducts)
        Me.TabOrders.DockPadding.All = 1
        Me.TabOrders.Location = New System.Drawing.Point(4, 22)
        Me.TabOrders.Name = "TabOrders"
        Me.TabOrders.Size = New System.Drawing.Size(576, 291)
        Me.TabOrders.TabIndex = 2
        Me.TabOrders.Text = "Order History"
        '
        'jsgxOrderHistory
        '
        Me.jsgxOrderHistory.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsgxOrderHistory.BackColor = System.Drawing.SystemColors.ControlLight
        Me.jsgxOrderHistory.ColumnAutoResize = True
        Me.jsgxOrderHistory.DataMember = "OrdersExtended"
        Me.jsgxOrderHistory.DataSource = Me.dsAppointmentBook
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><Caption>OrdersExtended</Caption><Columns Collection" & _
            "=""true""><Column0 ID=""CustomerID""><Caption>CustomerID</Caption><DataMember>Cust" & _
            "omerID</DataMember><Key>CustomerID</Key><Position>0</Position><Width>82</Width></" & _
            "Column0><Column1 ID=""Employee""><Caption>Employee</Caption><DataMember>Employee<" & _
            "/DataMember><EditType>NoEdit</EditType><Key>Employee</Key><Position>1</Position><" & _
            "Width>82</Width></Column1><Column2 ID=""OrderDate""><Caption>OrderDate</Caption><" & _
            "DataMember>OrderDate</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatSt" & _
            "ring><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>OrderDa" & _
            "te</Key><Position>2</Position><Width>81</Width></Column2><Column3 ID=""OrderID""><" & _
            "Caption>OrderID</Caption><DataMember>OrderID</DataMember><Key>OrderID</Key><Posit" & _
            "ion>3</Position><Width>81</Width></Column3><Column4 ID=""Paid""><Caption>Paid</Cap" & _
            "tion><ColumnType>CheckBox</ColumnType><DataMember>Paid</DataMember><EditType>Chec" & _
            "kBox</EditType><Key>Paid</Key><Position>4</Position><Width>81</Width></Column4><C" & _
            "olumn5 ID=""ShipVia""><Caption>ShipVia</Caption><DataMember>ShipVia</DataMember><K" & _
            "ey>ShipVia</Key><Position>5</Position><Width>82</Width></Column5><Column6 ID=""Amo" & _
            "unt""><Caption>Amount</Caption><DataMember>Amount</DataMember><FormatString>c</For" & _
            "matString><Key>Amount</Key><Position>6</Position><TextAlignment>Far</TextAlignmen" & _
            "t><Width>81</Width></Column6></Columns><GroupCondition ID="""" /><Key>OrdersExtende" & _
            "d</Key><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>2</ColIndex" & _
            "></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.jsgxOrderHistory.DesignTimeLayout = GridEXLayout4
        Me.jsgxOrderHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgxOrderHistory.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxOrderHistory.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxOrderHistory.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.jsgxOrderHistory.GroupTotals = Janus.Windows.GridEX.GroupTotals.ExpandedGroupOnly
        Me.jsgxOrderHistory.Location = New System.Drawing.Point(1, 33)
        Me.jsgxOrderHistory.Name = "jsgxOrderHistory"
        Me.jsgxOrderHistory.Size = New System.Drawing.Size(574, 257)
        Me.jsgxOrderHistory.TabIndex = 30
        Me.jsgxOrderHistory.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxOrderHistory.TotalRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        '
        'lblNoOrders
        '
        Me.lblNoOrders.BackColor = System.Drawing.SystemColors.Info
        Me.lblNoOrders.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoOrders.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNoOrders.ForeColor = System.Drawing.SystemColors.InfoText
        Me.lblNoOrders.Location = New System.Drawing.Point(1, 1)
        Me.lblNoOrders.Name = "lblNoOrders"
        Me.lblNoOrders.Size = New System.Drawing.Size(574, 32)
        Me.lblNoOrders.TabIndex = 29
        Me.lblNoOrders.Text = "There are no order records for this customer."
        Me.lblNoOrders.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblNoOrders.Visible = False
        '
        'jsgProducts
        '
        Me.jsgProducts.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.jsgProducts.BackColor = System.Drawing.SystemColors.ControlLight
        Me.jsgProducts.ColumnAutoResize = True
        Me.jsgProducts.DataMember = "OrderDetailsInfo"
        Me.jsgProducts.DataSource = Me.dsAppointmentBook
        Me.jsgProducts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgProducts.GroupMode = Janus.Windows.GridEX.GroupMode.Collapsed
        Me.jsgProducts.GroupTotals = Janus.Windows.GridEX.GroupTotals.ExpandedGroupOnly
        Me.jsgProducts.Location = New System.Drawing.Point(1, 1)
        Me.jsgProducts.Name = "jsgProducts"
        Me.jsgProducts.Size = New System.Drawing.Size(574, 289)
        Me.jsgProducts.TabIndex = 0
        Me.jsgProducts.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgProducts.TotalRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        '
        'ImageList1
        '
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        '
        'frmCustomers
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 363)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCustomers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customers"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabInfo.ResumeLayout(False)
        Me.gpbContact.ResumeLayout(False)
        Me.TabSales.ResumeLayout(False)
        CType(Me.jsgxSalesHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAppointments.ResumeLayout(False)
        CType(Me.jsgxAppointmentHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabOrders.ResumeLayout(False)
        CType(Me.jsgxOrderHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jsgProducts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
