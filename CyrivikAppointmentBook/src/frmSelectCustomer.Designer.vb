Partial Public Class frmSelectCustomer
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

    Friend WithEvents GridEX1 As Janus.Windows.GridEX.GridEX
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CustomersAdapter As System.Data.OleDb.OleDbDataAdapter
    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents imlGridImages As System.Windows.Forms.ImageList
    Friend WithEvents optAlphabetical As System.Windows.Forms.RadioButton
    Friend WithEvents optCountry As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents OleDbSelectCommand1 As System.Data.OleDb.OleDbCommand
    Friend WithEvents ApptBookConn As System.Data.OleDb.OleDbConnection
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmSelectCustomer))
        Me.GridEX1 = New Janus.Windows.GridEX.GridEX
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook
        Me.imlGridImages = New System.Windows.Forms.ImageList(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ApptBookConn = New System.Data.OleDb.OleDbConnection
        Me.CustomersAdapter = New System.Data.OleDb.OleDbDataAdapter
        Me.OleDbSelectCommand1 = New System.Data.OleDb.OleDbCommand
        Me.btnOK = New System.Windows.Forms.Button
        Me.optAlphabetical = New System.Windows.Forms.RadioButton
        Me.optCountry = New System.Windows.Forms.RadioButton
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridEX1
        '
        Me.GridEX1.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX1.ColumnAutoResize = True
        Me.GridEX1.DataSource = Me.dsAppointmentBook.Customers
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Caption>Customers</Caption><Columns Collection=""tr" & _
        "ue""><Column0 ID=""CustomerID""><Caption>CustomerID</Caption><TypeNameEmptyStringVal" & _
        "ue>System.String</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>Custome" & _
        "rID</DataMember><Key>CustomerID</Key><Position>0</Position><Width>77</Width></Col" & _
        "umn0><Column1 ID=""FirstName""><Caption>FirstName</Caption><DataMember>FirstName</Da" & _
        "taMember><Key>FirstName</Key><Position>1</Position><Width>77</Width></Column1><Col" & _
        "umn2 ID=""LastName""><Caption>LastName</Caption><DataMember>LastName</DataMember><Key>" & _
        "LastName</Key><Position>2</Position><Width>77</Width></Column2><Column3 ID=""State" & _
        """><Caption>State</Caption><DataMember>State</DataMember><Key>State</Key><Position>3<" & _
        "/Position><Width>77</Width></Column3><Column4 ID=""Country""><Caption>Country</Capt" & _
        "ion><DataMember>Country</DataMember><Key>Country</Key><Position>4</Position><Width" & _
        ">78</Width></Column4><Column5 ID=""Phone""><Caption>Phone</Caption><DataMember>Phone<" & _
        "/DataMember><Key>Phone</Key><Position>5</Position><Width>78</Width></Column5></Co" & _
        "lumns><GroupCondition ID="""" /><Key>Customers</Key></RootTable></GridEXLayoutData>"
        Me.GridEX1.DesignTimeLayout = GridEXLayout1
        Me.GridEX1.EmptyRows = True
        Me.GridEX1.ExpandableGroups = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridEX1.ExternalImageList = Me.imlGridImages
        Me.GridEX1.GridLines = CType(1, Janus.Windows.GridEX.GridLines)
        Me.GridEX1.GroupByBoxVisible = False
        Me.GridEX1.GroupRowFormatStyle.BackColor = System.Drawing.Color.Empty
        Me.GridEX1.GroupRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[False]
        Me.GridEX1.IncrementalSearchMode = CType(2, Janus.Windows.GridEX.IncrementalSearchMode)
        Me.GridEX1.Location = New System.Drawing.Point(16, 34)
        Me.GridEX1.Name = "GridEX1"
        Me.GridEX1.Size = New System.Drawing.Size(468, 262)
        Me.GridEX1.TabIndex = 0
        Me.GridEX1.ThemedAreas = CType(95, Janus.Windows.GridEX.ThemedArea)
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "AppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("es-PA")
        '
        'imlGridImages
        '
        Me.imlGridImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlGridImages.ImageStream = CType(resources.GetObject("imlGridImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlGridImages.TransparentColor = System.Drawing.Color.Magenta
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Select a customer from the list:"
        '
        'ApptBookConn
        '
        Me.ApptBookConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Password="""";User ID=Admin;Data Source=C:\Appointm" & _
        "entBook.mdb;Mode=Share Deny None;Extended Properties="""";Jet OLEDB:System databas" & _
        "e="""";Jet OLEDB:Registry Path="""";Jet OLEDB:Database Password="""";Jet OLEDB:Engine" & _
        " Type=5;Jet OLEDB:Database Locking Mode=1;Jet OLEDB:Global Partial Bulk Ops=2;Jet" & _
        " OLEDB:Global Bulk Transactions=1;Jet OLEDB:New Database Password="""";Jet OLEDB:Cre" & _
        "ate System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy L" & _
        "ocale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SF" & _
        "P=False"
        '
        'CustomersAdapter
        '
        Me.CustomersAdapter.SelectCommand = Me.OleDbSelectCommand1
        Me.CustomersAdapter.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Customers", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("Address", "Address"), New System.Data.Common.DataColumnMapping("City", "City"), New System.Data.Common.DataColumnMapping("Country", "Country"), New System.Data.Common.DataColumnMapping("CustomerID", "CustomerID"), New System.Data.Common.DataColumnMapping("Fax", "Fax"), New System.Data.Common.DataColumnMapping("Phone", "Phone"), New System.Data.Common.DataColumnMapping("FirstName", "FirstName"), New System.Data.Common.DataColumnMapping("LastName", "LastName"), New System.Data.Common.DataColumnMapping("Mobile", "Mobile"), New System.Data.Common.DataColumnMapping("PostCode", "PostCode"), New System.Data.Common.DataColumnMapping("State", "State")})})
        '
        'OleDbSelectCommand1
        '
        Me.OleDbSelectCommand1.CommandText = "SELECT Address, City, Country, CustomerID, Fax, Phone, FirstName, LastName, Mobil" & _
        "e, PostCode, State FROM Customers"
        Me.OleDbSelectCommand1.Connection = Me.ApptBookConn
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(496, 40)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(112, 29)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'optAlphabetical
        '
        Me.optAlphabetical.Checked = True
        Me.optAlphabetical.Location = New System.Drawing.Point(268, 8)
        Me.optAlphabetical.Name = "optAlphabetical"
        Me.optAlphabetical.Size = New System.Drawing.Size(146, 20)
        Me.optAlphabetical.TabIndex = 3
        Me.optAlphabetical.TabStop = True
        Me.optAlphabetical.Text = "Alphabetical"
        '
        'optCountry
        '
        Me.optCountry.Location = New System.Drawing.Point(420, 8)
        Me.optCountry.Name = "optCountry"
        Me.optCountry.Size = New System.Drawing.Size(147, 20)
        Me.optCountry.TabIndex = 4
        Me.optCountry.Text = "By Country"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(496, 80)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 29)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'frmSelectCustomer
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(621, 302)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.optCountry)
        Me.Controls.Add(Me.optAlphabetical)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GridEX1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectCustomer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customer List"
        CType(Me.GridEX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
