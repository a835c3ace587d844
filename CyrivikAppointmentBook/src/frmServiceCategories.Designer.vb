Partial Class frmServiceCategories
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents dsAppointmentBook As Cyrivik.AppointmentBook.AppointmentBook
    Friend WithEvents btnBackColour As System.Windows.Forms.Button
    Friend WithEvents dlgOpenImageFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSelectBackColour As System.Windows.Forms.ColorDialog
    Friend WithEvents jsgxServiceCategories As Janus.Windows.GridEX.GridEX
    Friend WithEvents txtBackColour As System.Windows.Forms.TextBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmServiceCategories))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.jsgxServiceCategories = New Janus.Windows.GridEX.GridEX()
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook()
        Me.dlgOpenImageFile = New System.Windows.Forms.OpenFileDialog()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnBackColour = New System.Windows.Forms.Button()
        Me.dlgSelectBackColour = New System.Windows.Forms.ColorDialog()
        Me.txtBackColour = New System.Windows.Forms.TextBox()
        CType(Me.jsgxServiceCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlIcons
        '
        Me.imlIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Magenta
        '
        'jsgxServiceCategories
        '
        Me.jsgxServiceCategories.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.jsgxServiceCategories.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.jsgxServiceCategories.AutoEdit = True
        Me.jsgxServiceCategories.CardBorders = False
        Me.jsgxServiceCategories.CardColumnHeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxServiceCategories.CardHeaders = False
        Me.jsgxServiceCategories.CardSpacing = 4
        Me.jsgxServiceCategories.CardWidth = 402
        Me.jsgxServiceCategories.CenterSingleCard = False
        Me.jsgxServiceCategories.DataMember = "ServiceCategories"
        Me.jsgxServiceCategories.DataSource = Me.dsAppointmentBook
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><AllowAddNew>True</AllowAddNew><AllowDelete>True</A" & _
        "llowDelete><AllowEdit>True</AllowEdit><Caption>Service Categories</Caption><Columns Collectio" & _
        "n=""true""><Column0 ID=""ServiceCategoryID""><Caption>Service Category ID:</Capti" & _
        "on><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue />" & _
        "<DataMember>ServiceCategoryID</DataMember><Key>ServiceCategoryID</Key><Position>" & _
        "0</Position><Visible>False</Visible></Column0><Column1 ID=""ServiceCategoryName""" & _
        "><Caption>Service Category Name:</Caption><DataMember>ServiceCategoryName</DataM" & _
        "ember><Key>ServiceCategoryName</Key><Position>1</Position><CellStyle><Font>Taho" & _
        "ma, 9pt</Font></CellStyle></Column1><Column2 ID=""Description""><Caption>Descrip" & _
        "tion:</Caption><DataMember>Description</DataMember><Key>Description</Key><MaxLin" & _
        "es>4</MaxLines><Position>2</Position><WordWrap>True</WordWrap><CellStyle><Font>T" & _
        "ahoma, 8.25pt</Font><FontItalic>True</FontItalic></CellStyle></Column2><Column3" & _
        " ID=""SmallIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><Boun" & _
        "dImageMaskColor>Magenta</BoundImageMaskColor><ButtonStyle>Ellipsis</ButtonStyle>" & _
        "<Caption>Icon:</Caption><ColumnType>BoundImage</ColumnType><DataMember>SmallIcon" & _
        "</DataMember><EditType>NoEdit</EditType><ImageSize>24, 24</ImageSize><Key>SmallI" & _
        "con</Key><Position>3</Position><Width>40</Width></Column3><Column4 ID=""BackColo" & _
        "ur""><Caption>Back Colour:</Caption><DataMember>BackColour</DataMember><Key>BackC" & _
        "olour</Key><Position>4</Position><Visible>False</Visible><DefaultValue>-1</Defau" & _
        "ltValue></Column4></Columns><GroupCondition ID="""" /><Key>ServiceCategories</Key" & _
        "><TableHeaderFormatStyle><Font>Tahoma, 8.25pt</Font></TableHeaderFormatStyle><Ro" & _
        "wFormatStyle><Font>Tahoma, 8.25pt</Font></RowFormatStyle><HeaderFormatStyle><Fon" & _
        "t>Tahoma, 8.25pt</Font></HeaderFormatStyle><NewRowFormatStyle><Font>Tahoma, 8.25" & _
        "pt</Font></NewRowFormatStyle><PreviewRowFormatStyle><Font>Tahoma, 8.25pt</Font><" & _
        "/PreviewRowFormatStyle></RootTable></GridEXLayoutData>"
        Me.jsgxServiceCategories.DesignTimeLayout = GridEXLayout1
        Me.jsgxServiceCategories.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxServiceCategories.ExpandableCards = False
        Me.jsgxServiceCategories.Font = New System.Drawing.Font("Tahoma", 7.8!)
        Me.jsgxServiceCategories.HeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxServiceCategories.Location = New System.Drawing.Point(6, 9)
        Me.jsgxServiceCategories.Name = "jsgxServiceCategories"
        Me.jsgxServiceCategories.NewRowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxServiceCategories.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.jsgxServiceCategories.RecordNavigator = True
        Me.jsgxServiceCategories.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxServiceCategories.Size = New System.Drawing.Size(414, 199)
        Me.jsgxServiceCategories.TabIndex = 1
        Me.jsgxServiceCategories.TableHeaderFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxServiceCategories.View = Janus.Windows.GridEX.View.CardView
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'dlgOpenImageFile
        '
        Me.dlgOpenImageFile.Filter = "Icons |*.ico|Image Files|*.bmp;*.jpg;*.gif|All Files|*.*"
        Me.dlgOpenImageFile.Title = "Select a Picture"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(440, 224)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(112, 29)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(312, 224)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 29)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(440, 56)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(112, 29)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "Delete"
        '
        'btnAdd
        '
        Me.btnAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdd.Location = New System.Drawing.Point(440, 16)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(112, 29)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        '
        'btnBackColour
        '
        Me.btnBackColour.Location = New System.Drawing.Point(440, 96)
        Me.btnBackColour.Name = "btnBackColour"
        Me.btnBackColour.Size = New System.Drawing.Size(112, 29)
        Me.btnBackColour.TabIndex = 7
        Me.btnBackColour.Text = "&Back Colour..."
        '
        'txtBackColour
        '
        Me.txtBackColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBackColour.Enabled = False
        Me.txtBackColour.Location = New System.Drawing.Point(440, 136)
        Me.txtBackColour.Name = "txtBackColour"
        Me.txtBackColour.Size = New System.Drawing.Size(112, 24)
        Me.txtBackColour.TabIndex = 8
        Me.txtBackColour.Text = ""
        '
        'frmServiceCategories
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(578, 274)
        Me.Controls.Add(Me.txtBackColour)
        Me.Controls.Add(Me.btnBackColour)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.jsgxServiceCategories)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServiceCategories"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Service Categories"
        CType(Me.jsgxServiceCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
