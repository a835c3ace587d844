Option Strict Off
Option Explicit On
Partial Class frmProductCategories
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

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
    Friend WithEvents jsgxProductCategories As Janus.Windows.GridEX.GridEX
    Friend WithEvents dlgOpenImageFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSelectPicture As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmProductCategories))
        Dim jsgxProductCategories_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.jsgxProductCategories = New Janus.Windows.GridEX.GridEX()
        Me.dsAppointmentBook = New Cyrivik.AppointmentBook.AppointmentBook()
        Me.dlgOpenImageFile = New System.Windows.Forms.OpenFileDialog()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSelectPicture = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        CType(Me.jsgxProductCategories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlIcons
        '
        Me.imlIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Magenta
        '
        'jsgxProductCategories
        '
        Me.jsgxProductCategories.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxProductCategories.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.jsgxProductCategories.CardBorders = False
        Me.jsgxProductCategories.CardHeaders = False
        Me.jsgxProductCategories.CardSpacing = 4
        Me.jsgxProductCategories.CardWidth = 402
        Me.jsgxProductCategories.CenterSingleCard = False
        Me.jsgxProductCategories.DataMember = "ProductCategories"
        Me.jsgxProductCategories.DataSource = Me.dsAppointmentBook
        jsgxProductCategories_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Caption>ProductCategories</Caption><Columns Collection=""true""><Column0 ID=""ProductCategoryID""><Caption>Product Category ID:</Caption><TypeNameEmptyStringValue>NULL</TypeNameEmptyStringValue><EmptyStringValue /><DataMember>ProductCategoryID</DataMember><EditType>NoEdit</EditType><Key>ProductCategoryID</Key><Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""ProductCategoryName""><Caption>Product Category Name:</Caption><DataMember>ProductCategoryName</DataMember><Key>ProductCategoryName</Key><Position>1</Position></Column1><Column2 ID=""Description""><Caption>Description:</Caption><DataMember>Description</DataMember><Key>Description</Key><MaxLines>4</MaxLines><Position>2</Position><WordWrap>True</WordWrap></Column2><Column3 ID=""SmallIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><BoundImageMaskColor>Magenta</BoundImageMaskColor><ButtonStyle>Ellipsis</ButtonStyle><Caption>Small Icon:</Caption><ColumnType>BoundImage</ColumnType><DataMember>SmallIcon</DataMember><EditType>NoEdit</EditType><ImageSize>24, 24</ImageSize><Key>SmallIcon</Key><Position>3</Position></Column3><Column4 ID=""LargeIcon""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><BoundImageMaskColor>Magenta</BoundImageMaskColor><ButtonStyle>Ellipsis</ButtonStyle><Caption>Large Icon:</Caption><ColumnType>BoundImage</ColumnType><DataMember>LargeIcon</DataMember><EditType>NoEdit</EditType><ImageSize>32, 32</ImageSize><Key>LargeIcon</Key><Position>4</Position></Column4><Column5 ID=""Picture""><AllowGroup>False</AllowGroup><AllowSort>False</AllowSort><Caption>Picture:</Caption><ColumnType>BoundImage</ColumnType><DataMember>Picture</DataMember><EditType>NoEdit</EditType><ImageSize>164, 164</ImageSize><Key>Picture</Key><Position>5</Position></Column5></Columns><GroupCondition ID="""" /><Key>ProductCategories</Key></RootTable></GridEXLayoutData>"
        Me.jsgxProductCategories.DesignTimeLayout = jsgxProductCategories_DesignTimeLayout
        Me.jsgxProductCategories.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgxProductCategories.ExpandableCards = False
        Me.jsgxProductCategories.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.jsgxProductCategories.Location = New System.Drawing.Point(6, 9)
        Me.jsgxProductCategories.Name = "jsgxProductCategories"
        Me.jsgxProductCategories.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.jsgxProductCategories.RecordNavigator = True
        Me.jsgxProductCategories.Size = New System.Drawing.Size(414, 343)
        Me.jsgxProductCategories.TabIndex = 1
        Me.jsgxProductCategories.View = Janus.Windows.GridEX.View.CardView
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'dlgOpenImageFile
        '
        Me.dlgOpenImageFile.Filter = "Icons|*.ico|Image Files|*.bmp;*.jpg;*.gif|All Files|*.*"
        Me.dlgOpenImageFile.Title = "Select a Picture"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(440, 368)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(112, 29)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(304, 368)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 29)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'btnSelectPicture
        '
        Me.btnSelectPicture.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectPicture.Location = New System.Drawing.Point(440, 96)
        Me.btnSelectPicture.Name = "btnSelectPicture"
        Me.btnSelectPicture.Size = New System.Drawing.Size(112, 29)
        Me.btnSelectPicture.TabIndex = 4
        Me.btnSelectPicture.Text = "Select Picture..."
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
        'frmProductCategories
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(7, 17)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(578, 410)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSelectPicture)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.jsgxProductCategories)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmProductCategories"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Product Categories"
        CType(Me.jsgxProductCategories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
