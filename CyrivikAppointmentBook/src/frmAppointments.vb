Imports Janus.Windows.Schedule

Public Class frmAppointments

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private mDataRow As DataRowView
    ' True while the controls are being filled, so the category change does not reset the service.
    Private mLoading As Boolean

    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return mDataRow
        End Get
    End Property

    ''' <summary>
    ''' Passing Nothing starts a new appointment in the next half-hour slot, 30 minutes long;
    ''' otherwise the row is copied into this form's own dataset.
    ''' </summary>
    Public Sub Edit(ByVal row As DataRowView)
        If row Is Nothing Then
            Dim start As Date = Date.Today.AddMinutes((Int(Date.Now.TimeOfDay.TotalMinutes) \ 30 + 1) * 30)
            AddNew(start, start.AddMinutes(30), Nothing)
            Return
        End If

        ' The form's Appointments table starts empty, so the copy is the view's only row.
        Dim view As New DataView(dsAppointmentBook.Appointments)
        dsAppointmentBook.Appointments.ImportRow(row.Row)
        mDataRow = view(0)

        SetBindings()
        Me.Text = "Appointment - " & mDataRow("Subject")
        Me.Show()
    End Sub

    ''' <summary>
    ''' A new appointment for the given times; owner may be Nothing (no employee chosen yet).
    ''' </summary>
    Public Sub AddNew(ByVal startDate As Date, ByVal endDate As Date, ByVal owner As ScheduleAppointmentOwner)
        Dim view As New DataView(dsAppointmentBook.Appointments)

        mDataRow = view.AddNew()
        mDataRow.BeginEdit()
        If owner IsNot Nothing Then mDataRow("OwnerID") = owner.Value
        mDataRow("StartDate") = startDate
        mDataRow("EndDate") = endDate
        mDataRow("SaleDone") = False

        SetBindings()
        Me.Text = "Appointment - New Appointment"
        Me.Show()
    End Sub

    Private Sub SetBindings()
        ' The lists are filled before the controls are set from the row.
        App.DataManager.FillEmployeeList(dsAppointmentBook)
        App.DataManager.FillServiceCategories(dsAppointmentBook)
        App.DataManager.FillCustomersList(dsAppointmentBook)

        mLoading = True
        SetList(cboEmployee, dsAppointmentBook.EmployeeList, "Name", "EmployeeID")
        ' Inactive employees have no column on the schedule, so they are not offered.
        CType(cboEmployee.DataSource, DataView).RowFilter = "Inactive = False"
        SetList(cboCategory, dsAppointmentBook.ServiceCategories, "ServiceCategoryName", "ServiceCategoryID")
        SetList(cboService, dsAppointmentBook.Services, "ServiceName", "ServiceID")
        SetList(cboCustomer, dsAppointmentBook.CustomerList, "Name", "CustomerID")
        SetValuesToControls()
        mLoading = False
    End Sub

    Private Sub SetList(ByVal combo As ComboBox, ByVal table As DataTable, ByVal display As String, ByVal value As String)
        combo.DataSource = New DataView(table, "", display, DataViewRowState.CurrentRows)
        combo.DisplayMember = display
        combo.ValueMember = value
    End Sub

#Region " Data to controls and controls to data"
    Private Sub SetValuesToControls()
        editSubject.Text = IIf(IsDBNull(mDataRow("Subject")), "", mDataRow("Subject"))
        editDescription.Text = IIf(IsDBNull(mDataRow("Description")), "", mDataRow("Description"))
        SetComboValue(cboEmployee, mDataRow("OwnerID"))
        SetComboValue(cboCategory, mDataRow("ServiceCategoryID"))
        LoadServices()
        SetComboValue(cboService, mDataRow("ServiceID"))
        SetComboValue(cboCustomer, mDataRow("CustomerID"))
        dtpStart.Value = CDate(mDataRow("StartDate"))
        dtpEnd.Value = CDate(mDataRow("EndDate"))

        ' The reminder is kept as a date; the form shows it as minutes before the start.
        chkReminder.Checked = Not IsDBNull(mDataRow("ReminderDate"))
        If chkReminder.Checked Then
            nudReminder.Value = Math.Max(0, Math.Min(nudReminder.Maximum, CDec(dtpStart.Value.Subtract(CDate(mDataRow("ReminderDate"))).TotalMinutes)))
        End If
        nudReminder.Enabled = chkReminder.Checked
    End Sub

    Private Sub SetComboValue(ByVal combo As ComboBox, ByVal value As Object)
        If IsDBNull(value) Then
            combo.SelectedIndex = -1
        Else
            combo.SelectedValue = value
        End If
    End Sub

    ''' <summary>Empty text and unselected lists are stored as DBNull.</summary>
    Private Sub GetValuesFromControls()
        mDataRow("Subject") = IIf(editSubject.TextLength = 0, DBNull.Value, editSubject.Text)
        mDataRow("Description") = IIf(editDescription.TextLength = 0, DBNull.Value, editDescription.Text)
        mDataRow("OwnerID") = GetComboValue(cboEmployee)
        mDataRow("ServiceCategoryID") = GetComboValue(cboCategory)
        mDataRow("ServiceID") = GetComboValue(cboService)
        mDataRow("CustomerID") = GetComboValue(cboCustomer)
        mDataRow("StartDate") = dtpStart.Value
        mDataRow("EndDate") = dtpEnd.Value
        If chkReminder.Checked Then
            mDataRow("ReminderDate") = dtpStart.Value.AddMinutes(-nudReminder.Value)
        Else
            mDataRow("ReminderDate") = DBNull.Value
        End If
    End Sub

    Private Function GetComboValue(ByVal combo As ComboBox) As Object
        If combo.SelectedIndex < 0 Then Return DBNull.Value
        Return combo.SelectedValue
    End Function
#End Region

    ''' <summary>Only the services of the chosen category are listed.</summary>
    Private Sub LoadServices()
        If cboCategory.SelectedIndex < 0 Then
            dsAppointmentBook.Services.Clear()
        Else
            App.DataManager.SelectServices(CInt(cboCategory.SelectedValue), dsAppointmentBook)
        End If
        cboService.SelectedIndex = -1
    End Sub

    Private Sub cboCategory_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectionChangeCommitted
        If Not mLoading Then LoadServices()
    End Sub

    ''' <summary>The customer can also be picked in the Select Customer dialog.</summary>
    Private Sub btnSelectCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectCustomer.Click
        Using dlg As New frmSelectCustomer
            Dim customer As AppointmentBook.CustomersRow = dlg.SelectCustomer(IIf(cboCustomer.SelectedIndex < 0, "", cboCustomer.SelectedValue))
            If customer IsNot Nothing Then cboCustomer.SelectedValue = customer("CustomerID")
        End Using
    End Sub

    Private Sub chkReminder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReminder.CheckedChanged
        nudReminder.Enabled = chkReminder.Checked
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not ValidatedRequiredFields() Then Return
        Try
            GetValuesFromControls()
            mDataRow.EndEdit()
            ' When the update reports failure the window stays open with the user's edits.
            If Not App.DataManager.UpdateAppointment(mDataRow) Then Return
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' For a new appointment this discards the row created by AddNew.
        mDataRow.CancelEdit()
        Me.Close()
    End Sub

    ''' <summary>An employee is required and the appointment must end after it starts.</summary>
    Private Function ValidatedRequiredFields() As Boolean
        Dim valid As Boolean = True

        If cboEmployee.SelectedIndex < 0 Then
            valid = False
            ErrProvider.SetError(cboEmployee, "Please choose an Employee")
        Else
            ErrProvider.SetError(cboEmployee, "")
        End If
        ' A sale entered for the appointment starts from its service.
        If cboService.SelectedIndex < 0 Then
            valid = False
            ErrProvider.SetError(cboService, "Please choose a Service")
        Else
            ErrProvider.SetError(cboService, "")
        End If
        If dtpEnd.Value <= dtpStart.Value Then
            valid = False
            ErrProvider.SetError(dtpEnd, "The appointment must end after it starts")
        Else
            ErrProvider.SetError(dtpEnd, "")
        End If

        Return valid
    End Function

End Class
