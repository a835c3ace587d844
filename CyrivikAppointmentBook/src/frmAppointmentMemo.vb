' A memo form for one appointment row, which it either copies from the caller or creates in a
' local copy of the appointment dataset. Edit or AddNew sets up the row, fills the lookup lists,
' shows the owner, service, customer, time range and memo on the form, and then shows the form.
' Saving writes the memo back into the row, ends the edit and hands the row to
' App.DataManager.UpdateAppointment. The form closes only after that update succeeds.
Imports Janus.Windows
Imports Janus.Windows.Schedule

Public Class frmAppointmentMemo

#Region " Windows Form Designer generated code "

    Public Sub New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Set only after the designer controls exist.
        mInitialized = True
    End Sub

#End Region

    Private mDataRow As DataRowView

    Private Sub SaveAppointment()
        Try

            ' Update the DataSet bases on the controls values
            If (Not mDataRow Is Nothing) Then
                GetValuesFromControls()
                mDataRow.EndEdit()
                ' A False result returns before Close, so the form stays open and the user can try
                ' again.
                If Not App.DataManager.UpdateAppointment(mDataRow) Then Return
            End If
            Me.Close()
        Catch ex As Exception
            ' An exception also skips Close, so whatever was entered stays on screen.
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return mDataRow
        End Get
    End Property

    Public Sub Edit(ByVal row As DataRowView)
        Dim view As New DataView(dsAppointmentBook.Appointments)

        ' A Nothing row means a new appointment with default times.
        If (row Is Nothing) Then
            ' Add New
            row = view.AddNew()

            Dim newDate As Date = Date.Today
            Dim currentTime As TimeSpan = Date.Now.TimeOfDay
            ' Rounds the current time up to the next half-hour mark. For example, at 10:14 the
            ' total is 614 minutes, 614 \ 30 = 20, plus 1 is 21, and 21 * 30 = 630, giving 10:30.
            ' At exactly 10:30 the result is 11:00, so the start is always later than now.
            newDate = newDate.AddMinutes(((CLng(currentTime.TotalMinutes) \ 30) + 1) * 30)
            row.BeginEdit()
            row("StartDate") = newDate
            newDate = newDate.AddMinutes(30)
            row("EndDate") = newDate
        Else
            ' The caller's row is copied into this form's own table, so edits do not touch the
            ' caller's row before the save.
            dsAppointmentBook.Appointments.ImportRow(row.Row)
            ' Takes the first row in the view, which is the imported row only if the table had no
            ' rows before.
            row = view.Item(0)
        End If
        mDataRow = row

        SetBindings(mDataRow)
        Me.Show()
    End Sub

    Public Sub AddNew(ByVal startDate As Date, ByVal endDate As Date, _
     ByVal owner As ScheduleAppointmentOwner)
        Dim view As New DataView(dsAppointmentBook.Appointments)

        ' Add New
        mDataRow = view.AddNew()
        ' Set right after AddNew, before the explicit BeginEdit.
        mDataRow("OwnerID") = owner.Value
        mDataRow.BeginEdit()

        mDataRow("StartDate") = startDate
        mDataRow("EndDate") = endDate

        SetBindings(mDataRow)
        Me.Show()
    End Sub

    Private Sub SetBindings(ByVal row As DataRowView)
        ' The lookup tables must be filled before SetValuesToControls, because its Find calls read
        ' them.
        App.DataManager.FillEmployeeList(dsAppointmentBook)
        App.DataManager.FillServiceCategories(dsAppointmentBook)
        App.DataManager.FillServiceList(dsAppointmentBook)
        App.DataManager.FillCustomersList(dsAppointmentBook)
        SetValuesToControls()
    End Sub

#Region " Data to controls and conrols to Data"
    Private Sub SetValuesToControls()

        ' Load the Owner
        If Not IsDBNull(mDataRow.Item("OwnerID")) Then
            Dim owner As AppointmentBook.EmployeeListRow _
                    = dsAppointmentBook.EmployeeList.FindByEmployeeID(CInt(mDataRow.Item("OwnerID")))
            lblConsultant.Text = owner.Name
        End If

        ' Load the Category
        If Not IsDBNull(mDataRow.Item("ServiceID")) Then
            Dim category As AppointmentBook.ServiceListRow _
                    = dsAppointmentBook.ServiceList.FindByServiceID(CInt(mDataRow.Item("ServiceID")))

            lblCategory.Text = category.Name
        End If

        ' Load the customer
        If Not IsDBNull(mDataRow.Item("CustomerID")) Then

            Dim customer As AppointmentBook.CustomerListRow _
                    = dsAppointmentBook.CustomerList.FindByCustomerID(CStr(mDataRow.Item("CustomerID")))
            lblCustomer.Text = customer.Name

        End If

        ' Load Memo
        If Not IsDBNull(mDataRow.Item("Memo")) Then
            rtbAppointmentMemo.Text = CStr(mDataRow.Item("Memo"))
        Else
            rtbAppointmentMemo.Text = Nothing
        End If


        ' Load appointment times
        Dim startDate As Date = CDate(mDataRow.Item("StartDate"))
        Dim endDate As Date = CDate(mDataRow.Item("EndDate"))
        ' Kept as the span between end and start, with 30 minutes as the default.
        mDuration = endDate.Subtract(startDate)

        lblAppTime.Text = startDate.ToShortTimeString + " - " + endDate.ToShortTimeString

    End Sub

    Private mDuration As TimeSpan = New TimeSpan(0, 30, 0)
    Private mInitialized As Boolean
    Private Sub GetValuesFromControls()

        ' Save the memo
        mDataRow.Item("Memo") = IIf(rtbAppointmentMemo.TextLength = 0, System.DBNull.Value, rtbAppointmentMemo.Text)

    End Sub

#End Region

    Private Sub frmAppointmentMemo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
    End Sub

    ''' <summary>
    ''' Also handles toolBar1.ButtonClick, so any toolbar button click saves.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click, toolBar1.ButtonClick
        SaveAppointment()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without calling EndEdit, so the local row is not sent for update.
        Me.Close()
    End Sub
End Class
