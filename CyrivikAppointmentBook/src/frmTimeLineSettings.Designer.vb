Imports Janus.Windows.GridEX.EditControls

Partial Public Class frmTimeLineSettings
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer = Nothing

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents label2 As System.Windows.Forms.Label
    Friend WithEvents chbShowLabel As System.Windows.Forms.CheckBox
    Friend WithEvents chbShowDuration As System.Windows.Forms.CheckBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUpperFont As System.Windows.Forms.Button
    Friend WithEvents btnLowerFont As System.Windows.Forms.Button
    Friend WithEvents btnItemFont As System.Windows.Forms.Button
    Friend WithEvents txtUpperFont As System.Windows.Forms.TextBox
    Friend WithEvents txtLowerFont As System.Windows.Forms.TextBox
    Friend WithEvents txtItemsFont As System.Windows.Forms.TextBox
    Friend WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chbWeekNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents fontDialog1 As System.Windows.Forms.FontDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.IntegerUpDown1 = New Janus.Windows.GridEX.EditControls.IntegerUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.chbShowLabel = New System.Windows.Forms.CheckBox()
        Me.chbShowDuration = New System.Windows.Forms.CheckBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnUpperFont = New System.Windows.Forms.Button()
        Me.btnLowerFont = New System.Windows.Forms.Button()
        Me.btnItemFont = New System.Windows.Forms.Button()
        Me.txtUpperFont = New System.Windows.Forms.TextBox()
        Me.txtLowerFont = New System.Windows.Forms.TextBox()
        Me.txtItemsFont = New System.Windows.Forms.TextBox()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.chbWeekNumbers = New System.Windows.Forms.CheckBox()
        Me.fontDialog1 = New System.Windows.Forms.FontDialog()
        Me.groupBox3.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnCancel.Location = New System.Drawing.Point(364, 59)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 25)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.IntegerUpDown1)
        Me.groupBox3.Controls.Add(Me.label1)
        Me.groupBox3.Controls.Add(Me.label2)
        Me.groupBox3.Controls.Add(Me.chbShowLabel)
        Me.groupBox3.Controls.Add(Me.chbShowDuration)
        Me.groupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.groupBox3.Location = New System.Drawing.Point(15, 248)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(338, 123)
        Me.groupBox3.TabIndex = 4
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Labels :"
        '
        'IntegerUpDown1
        '
        Me.IntegerUpDown1.BackColor = System.Drawing.SystemColors.Window
        Me.IntegerUpDown1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IntegerUpDown1.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near
        Me.IntegerUpDown1.Increment = 1
        Me.IntegerUpDown1.Location = New System.Drawing.Point(152, 32)
        Me.IntegerUpDown1.Maximum = 255
        Me.IntegerUpDown1.Minimum = -1
        Me.IntegerUpDown1.Name = "IntegerUpDown1"
        Me.IntegerUpDown1.Size = New System.Drawing.Size(80, 24)
        Me.IntegerUpDown1.TabIndex = 2
        Me.IntegerUpDown1.UpDownStyle = Janus.Windows.GridEX.UpDownStyle.On
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label1.Location = New System.Drawing.Point(15, 35)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(147, 20)
        Me.label1.TabIndex = 0
        Me.label1.Text = "Maximum label width :"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.label2.Location = New System.Drawing.Point(241, 35)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(70, 20)
        Me.label2.TabIndex = 0
        Me.label2.Text = "characters"
        '
        'chbShowLabel
        '
        Me.chbShowLabel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chbShowLabel.Location = New System.Drawing.Point(15, 63)
        Me.chbShowLabel.Name = "chbShowLabel"
        Me.chbShowLabel.Size = New System.Drawing.Size(164, 20)
        Me.chbShowLabel.TabIndex = 0
        Me.chbShowLabel.Text = "Show label"
        '
        'chbShowDuration
        '
        Me.chbShowDuration.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chbShowDuration.Location = New System.Drawing.Point(15, 94)
        Me.chbShowDuration.Name = "chbShowDuration"
        Me.chbShowDuration.Size = New System.Drawing.Size(195, 20)
        Me.chbShowDuration.TabIndex = 0
        Me.chbShowDuration.Text = "Show items duration bar"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.btnOk.Location = New System.Drawing.Point(364, 20)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(97, 24)
        Me.btnOk.TabIndex = 6
        Me.btnOk.Text = "OK"
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.btnUpperFont)
        Me.groupBox1.Controls.Add(Me.btnLowerFont)
        Me.groupBox1.Controls.Add(Me.btnItemFont)
        Me.groupBox1.Controls.Add(Me.txtUpperFont)
        Me.groupBox1.Controls.Add(Me.txtLowerFont)
        Me.groupBox1.Controls.Add(Me.txtItemsFont)
        Me.groupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.groupBox1.Location = New System.Drawing.Point(15, 11)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(338, 148)
        Me.groupBox1.TabIndex = 3
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "Fonts :"
        '
        'btnUpperFont
        '
        Me.btnUpperFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUpperFont.Location = New System.Drawing.Point(15, 35)
        Me.btnUpperFont.Name = "btnUpperFont"
        Me.btnUpperFont.Size = New System.Drawing.Size(144, 24)
        Me.btnUpperFont.TabIndex = 1
        Me.btnUpperFont.Text = "Upper Scale Font..."
        '
        'btnLowerFont
        '
        Me.btnLowerFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLowerFont.Location = New System.Drawing.Point(15, 72)
        Me.btnLowerFont.Name = "btnLowerFont"
        Me.btnLowerFont.Size = New System.Drawing.Size(144, 24)
        Me.btnLowerFont.TabIndex = 1
        Me.btnLowerFont.Text = "Lower Scale Font..."
        '
        'btnItemFont
        '
        Me.btnItemFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnItemFont.Location = New System.Drawing.Point(15, 109)
        Me.btnItemFont.Name = "btnItemFont"
        Me.btnItemFont.Size = New System.Drawing.Size(144, 24)
        Me.btnItemFont.TabIndex = 1
        Me.btnItemFont.Text = "Item Font..."
        '
        'txtUpperFont
        '
        Me.txtUpperFont.BackColor = System.Drawing.SystemColors.Control
        Me.txtUpperFont.Location = New System.Drawing.Point(174, 35)
        Me.txtUpperFont.Name = "txtUpperFont"
        Me.txtUpperFont.Size = New System.Drawing.Size(149, 24)
        Me.txtUpperFont.TabIndex = 2
        Me.txtUpperFont.Text = ""
        '
        'txtLowerFont
        '
        Me.txtLowerFont.BackColor = System.Drawing.SystemColors.Control
        Me.txtLowerFont.Location = New System.Drawing.Point(174, 72)
        Me.txtLowerFont.Name = "txtLowerFont"
        Me.txtLowerFont.Size = New System.Drawing.Size(149, 24)
        Me.txtLowerFont.TabIndex = 2
        Me.txtLowerFont.Text = ""
        '
        'txtItemsFont
        '
        Me.txtItemsFont.BackColor = System.Drawing.SystemColors.Control
        Me.txtItemsFont.Location = New System.Drawing.Point(174, 109)
        Me.txtItemsFont.Name = "txtItemsFont"
        Me.txtItemsFont.Size = New System.Drawing.Size(149, 24)
        Me.txtItemsFont.TabIndex = 2
        Me.txtItemsFont.Text = ""
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.chbWeekNumbers)
        Me.groupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.groupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.groupBox2.Location = New System.Drawing.Point(15, 169)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(338, 69)
        Me.groupBox2.TabIndex = 2
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Scales :"
        '
        'chbWeekNumbers
        '
        Me.chbWeekNumbers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chbWeekNumbers.Location = New System.Drawing.Point(26, 35)
        Me.chbWeekNumbers.Name = "chbWeekNumbers"
        Me.chbWeekNumbers.Size = New System.Drawing.Size(163, 19)
        Me.chbWeekNumbers.TabIndex = 0
        Me.chbWeekNumbers.Text = "Show week numbers"
        '
        'frmTimeLineSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.ClientSize = New System.Drawing.Size(476, 382)
        Me.Controls.Add(Me.groupBox3)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.groupBox1)
        Me.Controls.Add(Me.groupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Name = "frmTimeLineSettings"
        Me.Text = "Format Timeline View"
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IntegerUpDown1 As Janus.Windows.GridEX.EditControls.IntegerUpDown
End Class
