''' <summary>
''' Edits one employee in a window over a private copy of the row, kept in the form's own dataset.
''' Edit creates or imports that row, then SetValuesToControls fills the Reports To list and every
''' Tag-mapped text box. On Update, the fields are validated, written back by GetValuesFromControls,
''' committed with EndEdit and passed to DataManager.UpdateEmployee. The window closes only when
''' that call does not return False. Delete either hands the ID to the main window's employees view
''' or deletes the row and sends it through the same update call.
''' </summary>
Public Class frmEmployees

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private mDataRow As DataRowView

    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return mDataRow
        End Get
    End Property

    ''' <summary>
    ''' Passing Nothing starts a new employee; otherwise the row is copied into this form's own
    ''' dataset, so the caller's row is left untouched while the user edits.
    ''' </summary>
    Public Sub Edit(ByVal row As DataRowView)
        Dim view As New DataView(dsAppointmentBook.Employees)

        If row Is Nothing Then
            ' A row added through the view stays pending until EndEdit, and CancelEdit in
            ' btnCancel discards it.
            row = view.AddNew
            row.BeginEdit()
            ' Set before SetValuesToControls runs, so a new employee starts as active and the
            ' check box starts cleared.
            row("Inactive") = False
        Else
            ' The form's Employees table starts empty, so the copy is the view's only row.
            dsAppointmentBook.Employees.ImportRow(row.Row)
            row = view(0)
        End If
        mDataRow = row

        SetValuesToControls()

        If row.IsNew Then
            Me.Text = "Employees - New Employee"
        Else
            Me.Text = "Employees - " & row("FirstName") & " " & row("LastName")
        End If
        ' Only a stored employee can be deleted; a new row has nothing to remove yet.
        btnDelete.Visible = Not mDataRow.IsNew

        Me.Show()
    End Sub

#Region " Data to controls and controls to data"
    Private Sub SetValuesToControls()
        ' The Reports To list
        App.DataManager.FillEmployeeList(dsAppointmentBook)
        cboReportsTo.DataSource = New DataView(dsAppointmentBook.EmployeeList, "", "Name", DataViewRowState.CurrentRows)
        cboReportsTo.DisplayMember = "Name"
        cboReportsTo.ValueMember = "EmployeeID"

        ' Convert.ToString turns DBNull into an empty string, so a new employee, which has no ID
        ' yet, shows a blank label.
        lblEmployeeID.Text = Convert.ToString(mDataRow("EmployeeID"))
        ' Each text box's Tag names its column; dates show in short form.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                ' Only top-level controls are visited, so every text box placed directly on the
                ' form needs a Tag that names a column of the row.
                Dim value As Object = mDataRow(CStr(c.Tag))
                If TypeOf value Is Date Then
                    c.Text = CDate(value).ToShortDateString()
                Else
                    c.Text = Convert.ToString(value)
                End If
            End If
        Next
        If IsDBNull(mDataRow("ReportsTo")) Then
            cboReportsTo.SelectedIndex = -1
        Else
            cboReportsTo.SelectedValue = mDataRow("ReportsTo")
        End If
        ' A DBNull Inactive counts as active.
        chkInactive.Checked = Not IsDBNull(mDataRow("Inactive")) AndAlso CBool(mDataRow("Inactive"))

        ShowPhoto()
    End Sub

    ''' <summary>Empty text and an unselected Reports To are stored as DBNull.</summary>
    Private Sub GetValuesFromControls()
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Then
                ' Date columns get CDate; the check in ValidatedRequiredFields uses IsDate with
                ' the same culture rules, so text that passed there converts here.
                If c.Text = String.Empty Then
                    mDataRow(CStr(c.Tag)) = DBNull.Value
                ElseIf mDataRow.Row.Table.Columns(CStr(c.Tag)).DataType Is GetType(Date) Then
                    mDataRow(CStr(c.Tag)) = CDate(c.Text)
                Else
                    mDataRow(CStr(c.Tag)) = c.Text
                End If
            End If
        Next
        mDataRow("ReportsTo") = IIf(cboReportsTo.SelectedIndex < 0, DBNull.Value, cboReportsTo.SelectedValue)
        mDataRow("Inactive") = chkInactive.Checked
    End Sub
#End Region

    Private Sub ShowPhoto()
        ' The previous image is disposed before it is replaced, so its GDI+ resources are freed.
        If picPhoto.Image IsNot Nothing Then picPhoto.Image.Dispose()
        picPhoto.Image = Nothing
        If Not IsDBNull(mDataRow("Photo")) Then
            Try
                ' The stream stays open because a Bitmap read from a stream needs it while the
                ' Bitmap lives. Bytes that do not decode leave the box empty instead of raising an
                ' error.
                picPhoto.Image = New Bitmap(New IO.MemoryStream(CType(mDataRow("Photo"), Byte())))
            Catch
            End Try
        End If
    End Sub

    Private Sub btnPhoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPhoto.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Pictures|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All files|*.*"
        If dlg.ShowDialog(Me) = DialogResult.OK Then
            Try
                ' The picture is stored as PNG bytes.
                Dim ms As New IO.MemoryStream
                ' Using releases the file. Re-saving as PNG stores every picked format the same
                ' way.
                Using img As Image = Image.FromFile(dlg.FileName)
                    img.Save(ms, Imaging.ImageFormat.Png)
                End Using
                mDataRow("Photo") = ms.ToArray()
                ShowPhoto()
            Catch
                ' An unreadable file and a file that is not a picture both end up here.
                MessageBox.Show("Invalid Picture.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If ValidatedRequiredFields() Then
            Try
                If mDataRow IsNot Nothing Then
                    ' The control values are written before EndEdit so that they commit together.
                    GetValuesFromControls()
                    mDataRow.EndEdit()

                    ' A False result keeps the window open with the user's edits, so they can try
                    ' again.
                    If App.DataManager.UpdateEmployee(mDataRow) = False Then
                        Exit Sub
                    End If
                End If

                Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mDataRow.CancelEdit()
        Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Button2 is the default, so pressing Enter answers No.
        If MessageBox.Show("Are you sure you want to delete this Employee?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Try
                ' With the employees view active, deletion goes through that view by ID.
                If TypeOf App.MainForm.ActiveView Is EmployeesView Then
                    ' The pending edit is dropped first so the copy is not saved. The ID is read
                    ' afterwards, and for a stored row it is still there.
                    mDataRow.CancelEdit()
                    App.MainForm.ActiveView.Delete(mDataRow("EmployeeID"))
                Else
                    ' The row is marked deleted and passed to the same update call as a save. A
                    ' False result keeps the window open.
                    mDataRow.Delete()

                    If App.DataManager.UpdateEmployee(mDataRow) = False Then
                        Exit Sub
                    End If
                End If

                Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' First and last name are required; the dates must read as dates.
    ''' </summary>
    Private Function ValidatedRequiredFields() As Boolean
        Dim valid As Boolean = True

        ' Both boxes are checked on every call, so each one shows its own error, not only the
        ' first empty one.
        For Each c As TextBox In New TextBox() {editFirstName, editLastName}
            If c.Text = String.Empty Then
                valid = False
                ErrProvider.SetError(c, "Please enter a " & IIf(c Is editFirstName, "First", "Last") & " Name")
            Else
                ErrProvider.SetError(c, "")
            End If
        Next
        For Each c As TextBox In New TextBox() {editBirthDate, editHireDate}
            ' An empty date is allowed; GetValuesFromControls stores it as DBNull.
            If c.Text <> String.Empty AndAlso Not IsDate(c.Text) Then
                valid = False
                ErrProvider.SetError(c, "Please enter a date")
            Else
                ErrProvider.SetError(c, "")
            End If
        Next

        Return valid
    End Function

End Class
