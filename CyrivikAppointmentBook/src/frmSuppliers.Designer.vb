<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSuppliers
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
    Friend WithEvents gpbContact As System.Windows.Forms.GroupBox
    Friend WithEvents editContactName As System.Windows.Forms.TextBox
    Friend WithEvents lblContactName As System.Windows.Forms.Label
    Friend WithEvents lblContactTitle As System.Windows.Forms.Label
    Friend WithEvents editContactTitle As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents lblCountry As System.Windows.Forms.Label
    Friend WithEvents editAddress As System.Windows.Forms.TextBox
    Friend WithEvents editCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents editCountry As System.Windows.Forms.TextBox
    Friend WithEvents lblCustomerID As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents lblPostalCode As System.Windows.Forms.Label
    Friend WithEvents editFax As System.Windows.Forms.TextBox
    Friend WithEvents editPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblSupplierID As System.Windows.Forms.Label
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents editPostCode As System.Windows.Forms.TextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents editState As System.Windows.Forms.TextBox
    Friend WithEvents jsmcSuburb As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim jsmcSuburb_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSuppliers))
        Me.dsAppointmentBook = New AppointmentBook
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.gpbContact = New System.Windows.Forms.GroupBox
        Me.editContactName = New System.Windows.Forms.TextBox
        Me.lblContactName = New System.Windows.Forms.Label
        Me.lblContactTitle = New System.Windows.Forms.Label
        Me.editContactTitle = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.lblCountry = New System.Windows.Forms.Label
        Me.editAddress = New System.Windows.Forms.TextBox
        Me.editCompanyName = New System.Windows.Forms.TextBox
        Me.editCountry = New System.Windows.Forms.TextBox
        Me.lblCustomerID = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.lblPhone = New System.Windows.Forms.Label
        Me.lblPostalCode = New System.Windows.Forms.Label
        Me.lblState = New System.Windows.Forms.Label
        Me.editFax = New System.Windows.Forms.TextBox
        Me.editPhone = New System.Windows.Forms.TextBox
        Me.editPostCode = New System.Windows.Forms.TextBox
        Me.editState = New System.Windows.Forms.TextBox
        Me.lblSupplierID = New System.Windows.Forms.Label
        Me.jsmcSuburb = New Janus.Windows.GridEX.EditControls.MultiColumnCombo
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gpbContact.SuspendLayout()
        Me.SuspendLayout()
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'btnUpdate
        '
        Me.btnUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpdate.Location = New System.Drawing.Point(624, 347)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(111, 30)
        Me.btnUpdate.TabIndex = 18
        Me.btnUpdate.Text = "OK"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(317, 347)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(180, 30)
        Me.btnDelete.TabIndex = 16
        Me.btnDelete.Text = "&Delete Supplier"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(504, 347)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(111, 30)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "&Cancel"
        '
        'gpbContact
        '
        Me.gpbContact.Controls.Add(Me.editContactName)
        Me.gpbContact.Controls.Add(Me.lblContactName)
        Me.gpbContact.Controls.Add(Me.lblContactTitle)
        Me.gpbContact.Controls.Add(Me.editContactTitle)
        Me.gpbContact.Location = New System.Drawing.Point(8, 95)
        Me.gpbContact.Name = "gpbContact"
        Me.gpbContact.Size = New System.Drawing.Size(723, 61)
        Me.gpbContact.TabIndex = 1
        Me.gpbContact.TabStop = False
        Me.gpbContact.Text = "Contact Info:"
        '
        'editContactName
        '
        Me.editContactName.Location = New System.Drawing.Point(120, 21)
        Me.editContactName.Name = "editContactName"
        Me.editContactName.Size = New System.Drawing.Size(266, 24)
        Me.editContactName.TabIndex = 11
        Me.editContactName.Text = ""
        '
        'lblContactName
        '
        Me.lblContactName.AutoSize = True
        Me.lblContactName.Location = New System.Drawing.Point(12, 26)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(46, 20)
        Me.lblContactName.TabIndex = 5
        Me.lblContactName.Text = "Name:"
        '
        'lblContactTitle
        '
        Me.lblContactTitle.AutoSize = True
        Me.lblContactTitle.Location = New System.Drawing.Point(419, 25)
        Me.lblContactTitle.Name = "lblContactTitle"
        Me.lblContactTitle.Size = New System.Drawing.Size(37, 20)
        Me.lblContactTitle.TabIndex = 6
        Me.lblContactTitle.Text = "Title:"
        '
        'editContactTitle
        '
        Me.editContactTitle.Location = New System.Drawing.Point(490, 20)
        Me.editContactTitle.Name = "editContactTitle"
        Me.editContactTitle.Size = New System.Drawing.Size(222, 24)
        Me.editContactTitle.TabIndex = 12
        Me.editContactTitle.Text = ""
        '
        'lblAddress
        '
        Me.lblAddress.AutoSize = True
        Me.lblAddress.Location = New System.Drawing.Point(16, 163)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(59, 20)
        Me.lblAddress.TabIndex = 2
        Me.lblAddress.Text = "Address:"
        '
        'lblCity
        '
        Me.lblCity.AutoSize = True
        Me.lblCity.Location = New System.Drawing.Point(16, 227)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(34, 20)
        Me.lblCity.TabIndex = 4
        Me.lblCity.Text = "City:"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.AutoSize = True
        Me.lblCompanyName.Location = New System.Drawing.Point(16, 54)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(109, 20)
        Me.lblCompanyName.TabIndex = 48
        Me.lblCompanyName.Text = "Company Name:"
        '
        'lblCountry
        '
        Me.lblCountry.AutoSize = True
        Me.lblCountry.Location = New System.Drawing.Point(400, 265)
        Me.lblCountry.Name = "lblCountry"
        Me.lblCountry.Size = New System.Drawing.Size(59, 20)
        Me.lblCountry.TabIndex = 10
        Me.lblCountry.Text = "Country:"
        '
        'editAddress
        '
        Me.editAddress.Location = New System.Drawing.Point(128, 163)
        Me.editAddress.Multiline = True
        Me.editAddress.Name = "editAddress"
        Me.editAddress.Size = New System.Drawing.Size(603, 51)
        Me.editAddress.TabIndex = 3
        Me.editAddress.Text = ""
        Me.editAddress.WordWrap = False
        '
        'editCompanyName
        '
        Me.editCompanyName.Location = New System.Drawing.Point(128, 54)
        Me.editCompanyName.Name = "editCompanyName"
        Me.editCompanyName.Size = New System.Drawing.Size(600, 24)
        Me.editCompanyName.TabIndex = 0
        Me.editCompanyName.Text = ""
        '
        'editCountry
        '
        Me.editCountry.Location = New System.Drawing.Point(488, 265)
        Me.editCountry.Name = "editCountry"
        Me.editCountry.Size = New System.Drawing.Size(243, 24)
        Me.editCountry.TabIndex = 11
        Me.editCountry.Text = ""
        '
        'lblCustomerID
        '
        Me.lblCustomerID.AutoSize = True
        Me.lblCustomerID.Location = New System.Drawing.Point(17, 16)
        Me.lblCustomerID.Name = "lblCustomerID"
        Me.lblCustomerID.Size = New System.Drawing.Size(80, 20)
        Me.lblCustomerID.TabIndex = 54
        Me.lblCustomerID.Text = "Supplier ID:"
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(400, 305)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(32, 20)
        Me.lblFax.TabIndex = 14
        Me.lblFax.Text = "Fax:"
        '
        'lblPhone
        '
        Me.lblPhone.AutoSize = True
        Me.lblPhone.Location = New System.Drawing.Point(16, 299)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(49, 20)
        Me.lblPhone.TabIndex = 12
        Me.lblPhone.Text = "Phone:"
        '
        'lblPostalCode
        '
        Me.lblPostalCode.AutoSize = True
        Me.lblPostalCode.Location = New System.Drawing.Point(16, 267)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(73, 20)
        Me.lblPostalCode.TabIndex = 8
        Me.lblPostalCode.Text = "Post Code:"
        '
        'lblState
        '
        Me.lblState.AutoSize = True
        Me.lblState.Location = New System.Drawing.Point(400, 233)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(42, 20)
        Me.lblState.TabIndex = 6
        Me.lblState.Text = "State:"
        '
        'editFax
        '
        Me.editFax.Location = New System.Drawing.Point(488, 297)
        Me.editFax.Name = "editFax"
        Me.editFax.Size = New System.Drawing.Size(243, 24)
        Me.editFax.TabIndex = 15
        Me.editFax.Text = ""
        '
        'editPhone
        '
        Me.editPhone.Location = New System.Drawing.Point(128, 299)
        Me.editPhone.Name = "editPhone"
        Me.editPhone.Size = New System.Drawing.Size(236, 24)
        Me.editPhone.TabIndex = 13
        Me.editPhone.Text = ""
        '
        'editPostCode
        '
        Me.editPostCode.Location = New System.Drawing.Point(128, 259)
        Me.editPostCode.Name = "editPostCode"
        Me.editPostCode.Size = New System.Drawing.Size(106, 24)
        Me.editPostCode.TabIndex = 9
        Me.editPostCode.Text = ""
        '
        'editState
        '
        Me.editState.Location = New System.Drawing.Point(488, 225)
        Me.editState.Name = "editState"
        Me.editState.Size = New System.Drawing.Size(243, 24)
        Me.editState.TabIndex = 7
        Me.editState.Text = ""
        '
        'lblSupplierID
        '
        Me.lblSupplierID.Location = New System.Drawing.Point(136, 16)
        Me.lblSupplierID.Name = "lblSupplierID"
        Me.lblSupplierID.Size = New System.Drawing.Size(152, 22)
        Me.lblSupplierID.TabIndex = 65
        '
        'jsmcSuburb
        '
        Me.jsmcSuburb.BackColor = System.Drawing.SystemColors.Window
        Me.jsmcSuburb.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsmcSuburb.DataMember = "PostcodeList"
        Me.jsmcSuburb.DataSource = Me.dsAppointmentBook
        jsmcSuburb_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>PostcodeList</Caption><Columns Collection=""" & _
            "true""><Column0 ID=""Suburb""><Caption>Suburb</Caption><TypeNameEmptyStringValue>System" & _
            ".String</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>Suburb</DataMem" & _
            "ber><Key>Suburb</Key><Position>0</Position><Width>140</Width></Column0><Column1 " & _
            "ID=""State""><Caption>State</Caption><TypeNameEmptyStringValue>System.String</Type" & _
            "NameEmptyStringValue><EmptyStringValue /><DataMember>State</DataMember><Key>State" & _
            "</Key><Position>1</Position><Width>80</Width></Column1><Column2 ID=""Postcode""><" & _
            "Caption>Postcode</Caption><TypeNameEmptyStringValue>System.String</TypeNameEmpty" & _
            "StringValue><EmptyStringValue /><DataMember>Postcode</DataMember><Key>Postcode</" & _
            "Key><Position>2</Position><Width>80</Width></Column2><Column3 ID=""Active""><Capt" & _
            "ion>Active</Caption><DataMember>Active</DataMember><Key>Active</Key><Position>3<" & _
            "/Position><Visible>False</Visible></Column3><Column4 ID=""Key""><Caption>Key</Ca" & _
            "ption><DataMember>Key</DataMember><EditType>NoEdit</EditType><Key>Key</Key><Posi" & _
            "tion>4</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID=" & _
            """"" /><Key>PostcodeList</Key></RootTable><WatermarkImage /><ThemedAreas>None</Th" & _
            "emedAreas><Font>Microsoft Sans Serif, 7.8pt</Font><AllowEdit>False</AllowEdit><Ex" & _
            "pandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupByBoxVisibl" & _
            "e><HideSelection>Highlight</HideSelection><DisplayMember>Suburb</DisplayMember><" & _
            "ValueMember>Key</ValueMember></GridEXLayoutData>"
        Me.jsmcSuburb.DesignTimeLayout = jsmcSuburb_DesignTimeLayout
        Me.jsmcSuburb.DisplayMember = "Suburb"
        Me.jsmcSuburb.ForeColor = System.Drawing.SystemColors.WindowText
        Me.jsmcSuburb.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Center
        Me.jsmcSuburb.Location = New System.Drawing.Point(128, 227)
        Me.jsmcSuburb.Name = "jsmcSuburb"
        Me.jsmcSuburb.Size = New System.Drawing.Size(240, 24)
        Me.jsmcSuburb.TabIndex = 66
        Me.jsmcSuburb.ThemedAreas = Janus.Windows.GridEX.ComboThemedArea.None
        Me.jsmcSuburb.ValueMember = "Key"
        '
        'ErrProvider
        '
        Me.ErrProvider.ContainerControl = Me
        '
        'frmSuppliers
        '
        Me.AcceptButton = Me.btnUpdate
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(751, 398)
        Me.Controls.Add(Me.jsmcSuburb)
        Me.Controls.Add(Me.lblSupplierID)
        Me.Controls.Add(Me.gpbContact)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lblCountry)
        Me.Controls.Add(Me.lblCustomerID)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.lblPostalCode)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.editAddress)
        Me.Controls.Add(Me.editCompanyName)
        Me.Controls.Add(Me.editCountry)
        Me.Controls.Add(Me.editFax)
        Me.Controls.Add(Me.editPhone)
        Me.Controls.Add(Me.editPostCode)
        Me.Controls.Add(Me.editState)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSuppliers"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suppliers"
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gpbContact.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
