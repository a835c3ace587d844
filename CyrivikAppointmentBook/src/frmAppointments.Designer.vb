<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppointments
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dsAppointmentBook As AppointmentBook
    Friend WithEvents ErrProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents editSubject As System.Windows.Forms.TextBox
    Friend WithEvents editDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboCategory As System.Windows.Forms.ComboBox
    Friend WithEvents cboService As System.Windows.Forms.ComboBox
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents cboCustomer As System.Windows.Forms.ComboBox
    Friend WithEvents btnSelectCustomer As System.Windows.Forms.Button
    Friend WithEvents dtpStart As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpEnd As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkReminder As System.Windows.Forms.CheckBox
    Friend WithEvents nudReminder As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.dsAppointmentBook = New AppointmentBook
        Me.ErrProvider = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.editSubject = New System.Windows.Forms.TextBox
        Me.editDescription = New System.Windows.Forms.TextBox
        Me.cboCategory = New System.Windows.Forms.ComboBox
        Me.cboService = New System.Windows.Forms.ComboBox
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.cboCustomer = New System.Windows.Forms.ComboBox
        Me.btnSelectCustomer = New System.Windows.Forms.Button
        Me.dtpStart = New System.Windows.Forms.DateTimePicker
        Me.dtpEnd = New System.Windows.Forms.DateTimePicker
        Me.chkReminder = New System.Windows.Forms.CheckBox
        Me.nudReminder = New System.Windows.Forms.NumericUpDown
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudReminder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()

        Me.dsAppointmentBook.DataSetName = "dsAppointmentBook"
        Me.dsAppointmentBook.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.ErrProvider.ContainerControl = Me

        ' Label at 12, field at 100; the right-hand column starts at 305 (field at 375).
        AddField("Subject:", Me.editSubject, 12, 0, 440)
        AddField("Description:", Me.editDescription, 12, 1, 440)
        Me.editDescription.Multiline = True
        Me.editDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.editDescription.Height = 48
        AddField("Category:", Me.cboCategory, 12, 3, 190)
        AddField("Service:", Me.cboService, 305, 3, 165)
        AddField("Employee:", Me.cboEmployee, 12, 4, 190)
        AddField("Customer:", Me.cboCustomer, 305, 4, 137)
        Me.btnSelectCustomer.Text = "..."
        Me.btnSelectCustomer.Location = New System.Drawing.Point(516, 11 + 4 * 27)
        Me.btnSelectCustomer.Size = New System.Drawing.Size(24, 22)
        Me.Controls.Add(Me.btnSelectCustomer)
        For Each cbo As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Me.cboCategory, Me.cboService, Me.cboEmployee, Me.cboCustomer}
            cbo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Next
        AddField("Start:", Me.dtpStart, 12, 5, 190)
        AddField("End:", Me.dtpEnd, 305, 5, 165)
        For Each dtp As System.Windows.Forms.DateTimePicker In New System.Windows.Forms.DateTimePicker() {Me.dtpStart, Me.dtpEnd}
            dtp.Format = System.Windows.Forms.DateTimePickerFormat.Custom
            dtp.CustomFormat = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & _
                System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortTimePattern
        Next
        Me.chkReminder.Text = "Reminder"
        Me.chkReminder.Location = New System.Drawing.Point(12, 12 + 6 * 27)
        Me.chkReminder.Size = New System.Drawing.Size(85, 20)
        Me.nudReminder.Location = New System.Drawing.Point(100, 12 + 6 * 27)
        Me.nudReminder.Size = New System.Drawing.Size(60, 20)
        Me.nudReminder.Maximum = 10080
        Me.nudReminder.Increment = 5
        Me.nudReminder.Value = 15
        Dim lblMinutes As New System.Windows.Forms.Label
        lblMinutes.Text = "minutes before the start"
        lblMinutes.AutoSize = True
        lblMinutes.Location = New System.Drawing.Point(165, 15 + 6 * 27)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.chkReminder, Me.nudReminder, lblMinutes})

        Me.btnSave.Text = "OK"
        Me.btnSave.Location = New System.Drawing.Point(370, 12 + 7 * 27 + 8)
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.Location = New System.Drawing.Point(455, 12 + 7 * 27 + 8)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSave, Me.btnCancel})

        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(560, 240)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmAppointments"
        Me.Text = "Appointment"
        CType(Me.nudReminder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsAppointmentBook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private Sub AddField(ByVal caption As String, ByVal field As System.Windows.Forms.Control, ByVal x As Integer, ByVal line As Integer, ByVal width As Integer)
        Dim lbl As New System.Windows.Forms.Label
        lbl.Text = caption
        lbl.AutoSize = True
        lbl.Location = New System.Drawing.Point(x, 15 + line * 27)
        field.Location = New System.Drawing.Point(x + If(x < 100, 88, 70), 12 + line * 27)
        field.Size = New System.Drawing.Size(width, 20)
        Me.Controls.Add(lbl)
        Me.Controls.Add(field)
    End Sub

End Class
