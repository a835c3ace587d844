Partial Class PageSetup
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
    'Do not modify it using the code generator.
    Friend WithEvents chbDayViewPrintMode As System.Windows.Forms.CheckBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(PageSetup))
        Me.toolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.btnCancel = New System.Windows.Forms.Button
        Me.imgToolBar = New System.Windows.Forms.ImageList(Me.components)
        Me.toolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.fontDialog1 = New System.Windows.Forms.FontDialog
        Me.btnOK = New System.Windows.Forms.Button
        Me.tabPageSetup = New System.Windows.Forms.TabControl
        Me.tabFormat = New System.Windows.Forms.TabPage
        Me.groupBox6 = New System.Windows.Forms.GroupBox
        Me.chbShading = New System.Windows.Forms.CheckBox
        Me.groupBox5 = New System.Windows.Forms.GroupBox
        Me.label2 = New System.Windows.Forms.Label
        Me.btnHeading = New System.Windows.Forms.Button
        Me.txtHeadingsFont = New System.Windows.Forms.TextBox
        Me.txtAppointmentFont = New System.Windows.Forms.TextBox
        Me.btnAppointments = New System.Windows.Forms.Button
        Me.label3 = New System.Windows.Forms.Label
        Me.groupBox4 = New System.Windows.Forms.GroupBox
        Me.chbDayViewPrintMode = New System.Windows.Forms.CheckBox
        Me.cmbLayout = New System.Windows.Forms.ComboBox
        Me.lblLayout = New System.Windows.Forms.Label
        Me.lblEndTime = New System.Windows.Forms.Label
        Me.lblStartTime = New System.Windows.Forms.Label
        Me.chbCompress = New System.Windows.Forms.CheckBox
        Me.clcStartTime = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.clcEndTime = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.groupBox3 = New System.Windows.Forms.GroupBox
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.tabHeader = New System.Windows.Forms.TabPage
        Me.groupBox2 = New System.Windows.Forms.GroupBox
        Me.btnFooter = New System.Windows.Forms.Button
        Me.txtFooter = New System.Windows.Forms.TextBox
        Me.txtLeftFooter = New System.Windows.Forms.TextBox
        Me.txtCenterFooter = New System.Windows.Forms.TextBox
        Me.txtRightFooter = New System.Windows.Forms.TextBox
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.txtLeftHeader = New System.Windows.Forms.TextBox
        Me.txtCenterHeader = New System.Windows.Forms.TextBox
        Me.txtRightHeader = New System.Windows.Forms.TextBox
        Me.btnHeader = New System.Windows.Forms.Button
        Me.txtHeader = New System.Windows.Forms.TextBox
        Me.textBox1 = New System.Windows.Forms.TextBox
        Me.textBox2 = New System.Windows.Forms.TextBox
        Me.toolBar1 = New System.Windows.Forms.ToolBar
        Me.toolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.toolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.toolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.imgPreview = New System.Windows.Forms.ImageList(Me.components)
        Me.lblCurrentView = New System.Windows.Forms.Label
        Me.pageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.btnPaper = New System.Windows.Forms.Button
        Me.tabPageSetup.SuspendLayout()
        Me.tabFormat.SuspendLayout()
        Me.groupBox6.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.tabHeader.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolBarButton2
        '
        Me.toolBarButton2.ImageIndex = 1
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCancel.Location = New System.Drawing.Point(507, 474)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(102, 29)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'imgToolBar
        '
        Me.imgToolBar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgToolBar.ImageStream = CType(resources.GetObject("imgToolBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgToolBar.TransparentColor = System.Drawing.Color.Transparent
        '
        'toolBarButton4
        '
        Me.toolBarButton4.ImageIndex = 3
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnOK.Location = New System.Drawing.Point(374, 474)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(102, 29)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "OK"
        '
        'tabPageSetup
        '
        Me.tabPageSetup.Controls.Add(Me.tabFormat)
        Me.tabPageSetup.Controls.Add(Me.tabHeader)
        Me.tabPageSetup.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.tabPageSetup.Location = New System.Drawing.Point(5, 49)
        Me.tabPageSetup.Name = "tabPageSetup"
        Me.tabPageSetup.SelectedIndex = 0
        Me.tabPageSetup.Size = New System.Drawing.Size(625, 415)
        Me.tabPageSetup.TabIndex = 7
        '
        'tabFormat
        '
        Me.tabFormat.BackColor = System.Drawing.SystemColors.Control
        Me.tabFormat.Controls.Add(Me.groupBox6)
        Me.tabFormat.Controls.Add(Me.groupBox5)
        Me.tabFormat.Controls.Add(Me.groupBox4)
        Me.tabFormat.Controls.Add(Me.groupBox3)
        Me.tabFormat.Location = New System.Drawing.Point(4, 26)
        Me.tabFormat.Name = "tabFormat"
        Me.tabFormat.Size = New System.Drawing.Size(617, 385)
        Me.tabFormat.TabIndex = 0
        Me.tabFormat.Text = "Format"
        '
        'groupBox6
        '
        Me.groupBox6.Controls.Add(Me.chbShading)
        Me.groupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox6.Location = New System.Drawing.Point(307, 296)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(295, 77)
        Me.groupBox6.TabIndex = 3
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "Shading"
        '
        'chbShading
        '
        Me.chbShading.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chbShading.Location = New System.Drawing.Point(20, 28)
        Me.chbShading.Name = "chbShading"
        Me.chbShading.Size = New System.Drawing.Size(185, 20)
        Me.chbShading.TabIndex = 0
        Me.chbShading.Text = "Print using &gray shading"
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.label2)
        Me.groupBox5.Controls.Add(Me.btnHeading)
        Me.groupBox5.Controls.Add(Me.txtHeadingsFont)
        Me.groupBox5.Controls.Add(Me.txtAppointmentFont)
        Me.groupBox5.Controls.Add(Me.btnAppointments)
        Me.groupBox5.Controls.Add(Me.label3)
        Me.groupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox5.Location = New System.Drawing.Point(307, 138)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(295, 148)
        Me.groupBox5.TabIndex = 2
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = "Fonts"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label2.Location = New System.Drawing.Point(10, 30)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(95, 20)
        Me.label2.TabIndex = 2
        Me.label2.Text = "Date headings"
        '
        'btnHeading
        '
        Me.btnHeading.BackColor = System.Drawing.SystemColors.Control
        Me.btnHeading.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHeading.Location = New System.Drawing.Point(195, 47)
        Me.btnHeading.Name = "btnHeading"
        Me.btnHeading.Size = New System.Drawing.Size(71, 29)
        Me.btnHeading.TabIndex = 1
        Me.btnHeading.Text = "&Font..."
        '
        'txtHeadingsFont
        '
        Me.txtHeadingsFont.BackColor = System.Drawing.SystemColors.Menu
        Me.txtHeadingsFont.Location = New System.Drawing.Point(10, 49)
        Me.txtHeadingsFont.Name = "txtHeadingsFont"
        Me.txtHeadingsFont.ReadOnly = True
        Me.txtHeadingsFont.Size = New System.Drawing.Size(174, 24)
        Me.txtHeadingsFont.TabIndex = 0
        Me.txtHeadingsFont.Text = ""
        '
        'txtAppointmentFont
        '
        Me.txtAppointmentFont.BackColor = System.Drawing.SystemColors.Menu
        Me.txtAppointmentFont.Location = New System.Drawing.Point(10, 109)
        Me.txtAppointmentFont.Name = "txtAppointmentFont"
        Me.txtAppointmentFont.ReadOnly = True
        Me.txtAppointmentFont.Size = New System.Drawing.Size(174, 24)
        Me.txtAppointmentFont.TabIndex = 0
        Me.txtAppointmentFont.Text = ""
        '
        'btnAppointments
        '
        Me.btnAppointments.BackColor = System.Drawing.SystemColors.Control
        Me.btnAppointments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAppointments.Location = New System.Drawing.Point(195, 106)
        Me.btnAppointments.Name = "btnAppointments"
        Me.btnAppointments.Size = New System.Drawing.Size(71, 30)
        Me.btnAppointments.TabIndex = 1
        Me.btnAppointments.Text = "F&ont..."
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label3.Location = New System.Drawing.Point(10, 89)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(91, 20)
        Me.label3.TabIndex = 2
        Me.label3.Text = "Appointments"
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.chbDayViewPrintMode)
        Me.groupBox4.Controls.Add(Me.cmbLayout)
        Me.groupBox4.Controls.Add(Me.lblLayout)
        Me.groupBox4.Controls.Add(Me.lblEndTime)
        Me.groupBox4.Controls.Add(Me.lblStartTime)
        Me.groupBox4.Controls.Add(Me.chbCompress)
        Me.groupBox4.Controls.Add(Me.clcStartTime)
        Me.groupBox4.Controls.Add(Me.clcEndTime)
        Me.groupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox4.Location = New System.Drawing.Point(10, 138)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(295, 235)
        Me.groupBox4.TabIndex = 1
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Options"
        '
        'chbDayViewPrintMode
        '
        Me.chbDayViewPrintMode.Enabled = False
        Me.chbDayViewPrintMode.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chbDayViewPrintMode.Location = New System.Drawing.Point(8, 200)
        Me.chbDayViewPrintMode.Name = "chbDayViewPrintMode"
        Me.chbDayViewPrintMode.Size = New System.Drawing.Size(264, 20)
        Me.chbDayViewPrintMode.TabIndex = 5
        Me.chbDayViewPrintMode.Text = "1 Page per operator per day"
        '
        'cmbLayout
        '
        Me.cmbLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLayout.Enabled = False
        Me.cmbLayout.Items.AddRange(New Object() {"One Page", "Two Pages"})
        Me.cmbLayout.Location = New System.Drawing.Point(92, 30)
        Me.cmbLayout.Name = "cmbLayout"
        Me.cmbLayout.Size = New System.Drawing.Size(154, 25)
        Me.cmbLayout.TabIndex = 1
        '
        'lblLayout
        '
        Me.lblLayout.AutoSize = True
        Me.lblLayout.Enabled = False
        Me.lblLayout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLayout.Location = New System.Drawing.Point(10, 30)
        Me.lblLayout.Name = "lblLayout"
        Me.lblLayout.Size = New System.Drawing.Size(52, 20)
        Me.lblLayout.TabIndex = 0
        Me.lblLayout.Text = "La&yout:"
        '
        'lblEndTime
        '
        Me.lblEndTime.AutoSize = True
        Me.lblEndTime.Enabled = False
        Me.lblEndTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblEndTime.Location = New System.Drawing.Point(10, 133)
        Me.lblEndTime.Name = "lblEndTime"
        Me.lblEndTime.Size = New System.Drawing.Size(56, 20)
        Me.lblEndTime.TabIndex = 0
        Me.lblEndTime.Text = "Print &to:"
        '
        'lblStartTime
        '
        Me.lblStartTime.AutoSize = True
        Me.lblStartTime.Enabled = False
        Me.lblStartTime.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStartTime.Location = New System.Drawing.Point(10, 81)
        Me.lblStartTime.Name = "lblStartTime"
        Me.lblStartTime.Size = New System.Drawing.Size(72, 20)
        Me.lblStartTime.TabIndex = 0
        Me.lblStartTime.Text = "Print fro&m:"
        '
        'chbCompress
        '
        Me.chbCompress.Enabled = False
        Me.chbCompress.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chbCompress.Location = New System.Drawing.Point(8, 168)
        Me.chbCompress.Name = "chbCompress"
        Me.chbCompress.Size = New System.Drawing.Size(185, 20)
        Me.chbCompress.TabIndex = 0
        Me.chbCompress.Text = "Compress weekends"
        '
        'clcStartTime
        '
        Me.clcStartTime.BindableValue = New Date(2002, 1, 18, 0, 0, 0, 0)
        Me.clcStartTime.CustomFormat = "h:mm tt"
        Me.clcStartTime.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.clcStartTime.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.clcStartTime.DropDownCalendar.Name = ""
        Me.clcStartTime.DropDownCalendar.Size = New System.Drawing.Size(166, 136)
        Me.clcStartTime.DropDownCalendar.TabIndex = 0
        Me.clcStartTime.Enabled = False
        Me.clcStartTime.Location = New System.Drawing.Point(92, 79)
        Me.clcStartTime.MinuteIncrement = 15
        Me.clcStartTime.Name = "clcStartTime"
        Me.clcStartTime.ShowDropDown = False
        Me.clcStartTime.ShowUpDown = True
        Me.clcStartTime.Size = New System.Drawing.Size(154, 24)
        Me.clcStartTime.TabIndex = 4
        Me.clcStartTime.Value = New Date(2002, 1, 18, 0, 0, 0, 0)
        '
        'clcEndTime
        '
        Me.clcEndTime.BindableValue = New Date(2002, 1, 18, 0, 0, 0, 0)
        Me.clcEndTime.CustomFormat = "h:mm tt"
        Me.clcEndTime.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Time
        Me.clcEndTime.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.clcEndTime.DropDownCalendar.Name = ""
        Me.clcEndTime.DropDownCalendar.Size = New System.Drawing.Size(166, 136)
        Me.clcEndTime.DropDownCalendar.TabIndex = 0
        Me.clcEndTime.Enabled = False
        Me.clcEndTime.Location = New System.Drawing.Point(92, 128)
        Me.clcEndTime.MinuteIncrement = 15
        Me.clcEndTime.Name = "clcEndTime"
        Me.clcEndTime.ShowDropDown = False
        Me.clcEndTime.ShowUpDown = True
        Me.clcEndTime.Size = New System.Drawing.Size(154, 24)
        Me.clcEndTime.TabIndex = 4
        Me.clcEndTime.Value = New Date(2002, 1, 18, 0, 0, 0, 0)
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.picPreview)
        Me.groupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox3.Location = New System.Drawing.Point(195, 10)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(197, 126)
        Me.groupBox3.TabIndex = 0
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Preview:"
        '
        'picPreview
        '
        Me.picPreview.Location = New System.Drawing.Point(40, 32)
        Me.picPreview.Name = "picPreview"
        Me.picPreview.Size = New System.Drawing.Size(127, 76)
        Me.picPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picPreview.TabIndex = 0
        Me.picPreview.TabStop = False
        '
        'tabHeader
        '
        Me.tabHeader.BackColor = System.Drawing.SystemColors.Control
        Me.tabHeader.Controls.Add(Me.groupBox2)
        Me.tabHeader.Controls.Add(Me.groupBox1)
        Me.tabHeader.Controls.Add(Me.toolBar1)
        Me.tabHeader.Location = New System.Drawing.Point(4, 26)
        Me.tabHeader.Name = "tabHeader"
        Me.tabHeader.Size = New System.Drawing.Size(617, 385)
        Me.tabHeader.TabIndex = 2
        Me.tabHeader.Text = "Header/Footer"
        Me.tabHeader.Visible = False
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.btnFooter)
        Me.groupBox2.Controls.Add(Me.txtFooter)
        Me.groupBox2.Controls.Add(Me.txtLeftFooter)
        Me.groupBox2.Controls.Add(Me.txtCenterFooter)
        Me.groupBox2.Controls.Add(Me.txtRightFooter)
        Me.groupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox2.Location = New System.Drawing.Point(10, 178)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(594, 138)
        Me.groupBox2.TabIndex = 8
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Footer"
        '
        'btnFooter
        '
        Me.btnFooter.BackColor = System.Drawing.SystemColors.Control
        Me.btnFooter.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFooter.Location = New System.Drawing.Point(215, 27)
        Me.btnFooter.Name = "btnFooter"
        Me.btnFooter.Size = New System.Drawing.Size(72, 30)
        Me.btnFooter.TabIndex = 9
        Me.btnFooter.Text = "F&ont..."
        '
        'txtFooter
        '
        Me.txtFooter.BackColor = System.Drawing.SystemColors.Menu
        Me.txtFooter.Location = New System.Drawing.Point(10, 30)
        Me.txtFooter.Name = "txtFooter"
        Me.txtFooter.ReadOnly = True
        Me.txtFooter.Size = New System.Drawing.Size(195, 24)
        Me.txtFooter.TabIndex = 8
        Me.txtFooter.Text = ""
        '
        'txtLeftFooter
        '
        Me.txtLeftFooter.AutoSize = False
        Me.txtLeftFooter.Location = New System.Drawing.Point(10, 64)
        Me.txtLeftFooter.Multiline = True
        Me.txtLeftFooter.Name = "txtLeftFooter"
        Me.txtLeftFooter.Size = New System.Drawing.Size(192, 61)
        Me.txtLeftFooter.TabIndex = 12
        Me.txtLeftFooter.Text = ""
        '
        'txtCenterFooter
        '
        Me.txtCenterFooter.AutoSize = False
        Me.txtCenterFooter.Location = New System.Drawing.Point(202, 64)
        Me.txtCenterFooter.Multiline = True
        Me.txtCenterFooter.Name = "txtCenterFooter"
        Me.txtCenterFooter.Size = New System.Drawing.Size(192, 61)
        Me.txtCenterFooter.TabIndex = 11
        Me.txtCenterFooter.Text = ""
        '
        'txtRightFooter
        '
        Me.txtRightFooter.AutoSize = False
        Me.txtRightFooter.Location = New System.Drawing.Point(394, 64)
        Me.txtRightFooter.Multiline = True
        Me.txtRightFooter.Name = "txtRightFooter"
        Me.txtRightFooter.Size = New System.Drawing.Size(192, 61)
        Me.txtRightFooter.TabIndex = 10
        Me.txtRightFooter.Text = ""
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.txtLeftHeader)
        Me.groupBox1.Controls.Add(Me.txtCenterHeader)
        Me.groupBox1.Controls.Add(Me.txtRightHeader)
        Me.groupBox1.Controls.Add(Me.btnHeader)
        Me.groupBox1.Controls.Add(Me.txtHeader)
        Me.groupBox1.Controls.Add(Me.textBox1)
        Me.groupBox1.Controls.Add(Me.textBox2)
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox1.Location = New System.Drawing.Point(10, 10)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(594, 148)
        Me.groupBox1.TabIndex = 7
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Header"
        '
        'txtLeftHeader
        '
        Me.txtLeftHeader.AutoSize = False
        Me.txtLeftHeader.Location = New System.Drawing.Point(10, 79)
        Me.txtLeftHeader.Multiline = True
        Me.txtLeftHeader.Name = "txtLeftHeader"
        Me.txtLeftHeader.Size = New System.Drawing.Size(192, 60)
        Me.txtLeftHeader.TabIndex = 11
        Me.txtLeftHeader.Text = ""
        '
        'txtCenterHeader
        '
        Me.txtCenterHeader.AutoSize = False
        Me.txtCenterHeader.Location = New System.Drawing.Point(202, 79)
        Me.txtCenterHeader.Multiline = True
        Me.txtCenterHeader.Name = "txtCenterHeader"
        Me.txtCenterHeader.Size = New System.Drawing.Size(192, 60)
        Me.txtCenterHeader.TabIndex = 10
        Me.txtCenterHeader.Text = ""
        '
        'txtRightHeader
        '
        Me.txtRightHeader.AutoSize = False
        Me.txtRightHeader.Location = New System.Drawing.Point(394, 79)
        Me.txtRightHeader.Multiline = True
        Me.txtRightHeader.Name = "txtRightHeader"
        Me.txtRightHeader.Size = New System.Drawing.Size(192, 60)
        Me.txtRightHeader.TabIndex = 9
        Me.txtRightHeader.Text = ""
        '
        'btnHeader
        '
        Me.btnHeader.BackColor = System.Drawing.SystemColors.Control
        Me.btnHeader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHeader.Location = New System.Drawing.Point(215, 37)
        Me.btnHeader.Name = "btnHeader"
        Me.btnHeader.Size = New System.Drawing.Size(72, 30)
        Me.btnHeader.TabIndex = 8
        Me.btnHeader.Text = "&Font..."
        '
        'txtHeader
        '
        Me.txtHeader.BackColor = System.Drawing.SystemColors.Menu
        Me.txtHeader.Location = New System.Drawing.Point(10, 39)
        Me.txtHeader.Name = "txtHeader"
        Me.txtHeader.ReadOnly = True
        Me.txtHeader.Size = New System.Drawing.Size(195, 24)
        Me.txtHeader.TabIndex = 7
        Me.txtHeader.Text = ""
        '
        'textBox1
        '
        Me.textBox1.AutoSize = False
        Me.textBox1.Location = New System.Drawing.Point(195, 79)
        Me.textBox1.Multiline = True
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(192, 60)
        Me.textBox1.TabIndex = 10
        Me.textBox1.Text = ""
        '
        'textBox2
        '
        Me.textBox2.AutoSize = False
        Me.textBox2.Location = New System.Drawing.Point(389, 79)
        Me.textBox2.Multiline = True
        Me.textBox2.Name = "textBox2"
        Me.textBox2.Size = New System.Drawing.Size(192, 60)
        Me.textBox2.TabIndex = 9
        Me.textBox2.Text = ""
        '
        'toolBar1
        '
        Me.toolBar1.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.toolBarButton1, Me.toolBarButton2, Me.toolBarButton3, Me.toolBarButton4, Me.toolBarButton5})
        Me.toolBar1.ButtonSize = New System.Drawing.Size(24, 24)
        Me.toolBar1.CausesValidation = False
        Me.toolBar1.Divider = False
        Me.toolBar1.Dock = System.Windows.Forms.DockStyle.None
        Me.toolBar1.DropDownArrows = True
        Me.toolBar1.Enabled = False
        Me.toolBar1.ImageList = Me.imgToolBar
        Me.toolBar1.Location = New System.Drawing.Point(232, 336)
        Me.toolBar1.Name = "toolBar1"
        Me.toolBar1.ShowToolTips = True
        Me.toolBar1.Size = New System.Drawing.Size(124, 28)
        Me.toolBar1.TabIndex = 2
        '
        'toolBarButton1
        '
        Me.toolBarButton1.ImageIndex = 0
        '
        'toolBarButton3
        '
        Me.toolBarButton3.ImageIndex = 2
        '
        'toolBarButton5
        '
        Me.toolBarButton5.ImageIndex = 4
        '
        'imgPreview
        '
        Me.imgPreview.ImageSize = New System.Drawing.Size(127, 76)
        Me.imgPreview.ImageStream = CType(resources.GetObject("imgPreview.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPreview.TransparentColor = System.Drawing.Color.Magenta
        '
        'lblCurrentView
        '
        Me.lblCurrentView.AutoSize = True
        Me.lblCurrentView.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblCurrentView.Location = New System.Drawing.Point(5, 20)
        Me.lblCurrentView.Name = "lblCurrentView"
        Me.lblCurrentView.Size = New System.Drawing.Size(94, 20)
        Me.lblCurrentView.TabIndex = 10
        Me.lblCurrentView.Text = "Current view: "
        '
        'btnPaper
        '
        Me.btnPaper.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPaper.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnPaper.Location = New System.Drawing.Point(512, 10)
        Me.btnPaper.Name = "btnPaper"
        Me.btnPaper.Size = New System.Drawing.Size(113, 25)
        Me.btnPaper.TabIndex = 11
        Me.btnPaper.Text = "Paper"
        '
        'PageSetup
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(640, 510)
        Me.Controls.Add(Me.btnPaper)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.tabPageSetup)
        Me.Controls.Add(Me.lblCurrentView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PageSetup"
        Me.Text = "Page Setup"
        Me.tabPageSetup.ResumeLayout(False)
        Me.tabFormat.ResumeLayout(False)
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox3.ResumeLayout(False)
        Me.tabHeader.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents fontDialog1 As System.Windows.Forms.FontDialog
    Private WithEvents toolBarButton2 As System.Windows.Forms.ToolBarButton
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Private WithEvents imgToolBar As System.Windows.Forms.ImageList
    Private WithEvents toolBarButton4 As System.Windows.Forms.ToolBarButton
    Private WithEvents btnOK As System.Windows.Forms.Button
    Private WithEvents tabFormat As System.Windows.Forms.TabPage
    Private WithEvents groupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents chbShading As System.Windows.Forms.CheckBox
    Private WithEvents groupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents label2 As System.Windows.Forms.Label
    Private WithEvents btnHeading As System.Windows.Forms.Button
    Private WithEvents txtHeadingsFont As System.Windows.Forms.TextBox
    Private WithEvents txtAppointmentFont As System.Windows.Forms.TextBox
    Private WithEvents btnAppointments As System.Windows.Forms.Button
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents cmbLayout As System.Windows.Forms.ComboBox
    Private WithEvents lblLayout As System.Windows.Forms.Label
    Private WithEvents lblEndTime As System.Windows.Forms.Label
    Private WithEvents lblStartTime As System.Windows.Forms.Label
    Private WithEvents chbCompress As System.Windows.Forms.CheckBox
    Private WithEvents clcStartTime As Janus.Windows.CalendarCombo.CalendarCombo
    Private WithEvents clcEndTime As Janus.Windows.CalendarCombo.CalendarCombo
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents picPreview As System.Windows.Forms.PictureBox
    Private WithEvents tabHeader As System.Windows.Forms.TabPage
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents btnFooter As System.Windows.Forms.Button
    Private WithEvents txtFooter As System.Windows.Forms.TextBox
    Private WithEvents txtLeftFooter As System.Windows.Forms.TextBox
    Private WithEvents txtCenterFooter As System.Windows.Forms.TextBox
    Private WithEvents txtRightFooter As System.Windows.Forms.TextBox
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents txtLeftHeader As System.Windows.Forms.TextBox
    Private WithEvents txtCenterHeader As System.Windows.Forms.TextBox
    Private WithEvents txtRightHeader As System.Windows.Forms.TextBox
    Private WithEvents btnHeader As System.Windows.Forms.Button
    Private WithEvents txtHeader As System.Windows.Forms.TextBox
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Private WithEvents textBox2 As System.Windows.Forms.TextBox
    Private WithEvents toolBar1 As System.Windows.Forms.ToolBar
    Private WithEvents toolBarButton1 As System.Windows.Forms.ToolBarButton
    Private WithEvents toolBarButton3 As System.Windows.Forms.ToolBarButton
    Private WithEvents toolBarButton5 As System.Windows.Forms.ToolBarButton
    Private WithEvents imgPreview As System.Windows.Forms.ImageList
    Private WithEvents lblCurrentView As System.Windows.Forms.Label
    Private WithEvents pageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Private WithEvents btnPaper As System.Windows.Forms.Button
    Private WithEvents tabPageSetup As System.Windows.Forms.TabControl
End Class
