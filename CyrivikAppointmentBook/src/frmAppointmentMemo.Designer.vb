Partial Class frmAppointmentMemo
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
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
    Friend WithEvents toolBar1 As System.Windows.Forms.ToolBar
    Friend WithEvents colorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents panel1 As System.Windows.Forms.Panel
    Friend WithEvents imlIcons As System.Windows.Forms.ImageList
    Friend WithEvents tbtnSave As System.Windows.Forms.ToolBarButton
    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rtbAppointmentMemo As System.Windows.Forms.RichTextBox
    Friend WithEvents lblCustomer As System.Windows.Forms.Label
    Friend WithEvents lblCategory As System.Windows.Forms.Label
    Friend WithEvents lblConsultant As System.Windows.Forms.Label
    Friend WithEvents lblAppTime As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAppointmentMemo))
        Me.imlIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.toolBar1 = New System.Windows.Forms.ToolBar()
        Me.tbtnSave = New System.Windows.Forms.ToolBarButton()
        Me.colorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.lblCustomer = New System.Windows.Forms.Label()
        Me.lblCategory = New System.Windows.Forms.Label()
        Me.lblConsultant = New System.Windows.Forms.Label()
        Me.lblAppTime = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.rtbAppointmentMemo = New System.Windows.Forms.RichTextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.dsAppointmentBook = New AppointmentBook()
        Me.panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imlIcons
        '
        Me.imlIcons.ImageSize = New System.Drawing.Size(16, 16)
        Me.imlIcons.ImageStream = CType(resources.GetObject("imlIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlIcons.TransparentColor = System.Drawing.Color.Empty
        '
        'toolBar1
        '
        Me.toolBar1.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.toolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.tbtnSave})
        Me.toolBar1.DropDownArrows = True
        Me.toolBar1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.toolBar1.ImageList = Me.imlIcons
        Me.toolBar1.Location = New System.Drawing.Point(0, 0)
        Me.toolBar1.Name = "toolBar1"
        Me.toolBar1.ShowToolTips = True
        Me.toolBar1.Size = New System.Drawing.Size(646, 29)
        Me.toolBar1.TabIndex = 1
        Me.toolBar1.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'tbtnSave
        '
        Me.tbtnSave.ImageIndex = 0
        Me.tbtnSave.Tag = "Save"
        Me.tbtnSave.Text = "Save and Close"
        '
        'panel1
        '
        Me.panel1.Controls.Add(Me.lblCustomer)
        Me.panel1.Controls.Add(Me.lblCategory)
        Me.panel1.Controls.Add(Me.lblConsultant)
        Me.panel1.Controls.Add(Me.lblAppTime)
        Me.panel1.Controls.Add(Me.Panel2)
        Me.panel1.Controls.Add(Me.btnCancel)
        Me.panel1.Controls.Add(Me.btnSave)
        Me.panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel1.Location = New System.Drawing.Point(0, 29)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(646, 378)
        Me.panel1.TabIndex = 63
        '
        'lblCustomer
        '
        Me.lblCustomer.AutoSize = True
        Me.lblCustomer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCustomer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomer.Location = New System.Drawing.Point(24, 17)
        Me.lblCustomer.Name = "lblCustomer"
        Me.lblCustomer.Size = New System.Drawing.Size(74, 20)
        Me.lblCustomer.TabIndex = 58
        Me.lblCustomer.Text = "Customer"
        '
        'lblCategory
        '
        Me.lblCategory.AutoSize = True
        Me.lblCategory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCategory.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblCategory.Location = New System.Drawing.Point(24, 77)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(61, 20)
        Me.lblCategory.TabIndex = 60
        Me.lblCategory.Text = "Category"
        '
        'lblConsultant
        '
        Me.lblConsultant.AutoSize = True
        Me.lblConsultant.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblConsultant.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblConsultant.Location = New System.Drawing.Point(24, 47)
        Me.lblConsultant.Name = "lblConsultant"
        Me.lblConsultant.Size = New System.Drawing.Size(71, 20)
        Me.lblConsultant.TabIndex = 61
        Me.lblConsultant.Text = "Consultant"
        '
        'lblAppTime
        '
        Me.lblAppTime.AutoSize = True
        Me.lblAppTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAppTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppTime.Location = New System.Drawing.Point(474, 77)
        Me.lblAppTime.Name = "lblAppTime"
        Me.lblAppTime.Size = New System.Drawing.Size(60, 20)
        Me.lblAppTime.TabIndex = 59
        Me.lblAppTime.Text = "AppTime"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.rtbAppointmentMemo)
        Me.Panel2.Location = New System.Drawing.Point(0, 123)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(644, 79)
        Me.Panel2.TabIndex = 57
        '
        'rtbAppointmentMemo
        '
        Me.rtbAppointmentMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbAppointmentMemo.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.rtbAppointmentMemo.Location = New System.Drawing.Point(0, 0)
        Me.rtbAppointmentMemo.Name = "rtbAppointmentMemo"
        Me.rtbAppointmentMemo.Size = New System.Drawing.Size(644, 79)
        Me.rtbAppointmentMemo.TabIndex = 0
        Me.rtbAppointmentMemo.Text = ""
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageIndex = 3
        Me.btnCancel.ImageList = Me.imlIcons
        Me.btnCancel.Location = New System.Drawing.Point(438, 331)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(183, 30)
        Me.btnCancel.TabIndex = 56
        Me.btnCancel.Text = "&Close"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.ImageIndex = 0
        Me.btnSave.ImageList = Me.imlIcons
        Me.btnSave.Location = New System.Drawing.Point(437, 293)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(183, 30)
        Me.btnSave.TabIndex = 14
        Me.btnSave.Tag = "Save"
        Me.btnSave.Text = "&Save and Close"
        '
        'dsAppointmentBook
        '
        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.EnforceConstraints = False
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        '
        'frmAppointmentMemo
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(646, 407)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.toolBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(752, 525)
        Me.MinimumSize = New System.Drawing.Size(496, 447)
        Me.Name = "frmAppointmentMemo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Customer Record"
        Me.panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
