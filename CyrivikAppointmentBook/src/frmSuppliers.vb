' Edits one supplier row held in the form's own dataset. Edit picks a new or copied row, binds the
' text controls to it and shows the form. The update button checks that company and contact names
' are filled in, ends the edit and passes the row to App.DataManager.UpdateSupplier, closing
' unless that returns False. Cancel drops pending changes, and delete goes either through the
' active SuppliersView or through UpdateSupplier. Edit must run before any button is used, because
' every handler reads mDataRow.
Imports Janus.Windows.GridEX

Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The row being edited, set by Edit. It stays Nothing until Edit runs, and Cancel and Delete
    ''' use it without checking.
    ''' </summary>
    Private mDataRow As DataRowView

    Public Sub Edit(ByVal row As DataRowView)
        Dim view As New DataView(dsAppointmentBook.Suppliers)

        If row Is Nothing Then
            ' make new row for editing
            row = view.AddNew
        Else
            ' make an editable copy
            dsAppointmentBook.Suppliers.ImportRow(row.Row)
            ' The view has no filter or sort, so index 0 is the imported copy only when the
            ' Suppliers table held no rows before the import.
            row = view(0)
        End If

        ' save a reference to this row
        mDataRow = row

        SetBindings(row)

        If row.IsNew Then
            Me.Text = "Suppliers - New Supplier"
        Else
            Me.Text = "Suppliers - " & CStr(row("CompanyName"))
        End If

        ' Delete is offered only for a copied existing row, not for one started by AddNew.
        btnDelete.Visible = Not mDataRow.IsNew

        Me.Show()
    End Sub

    ''' <summary>
    ''' The postcode list is filled first so that jsmcSuburb_Update has rows to match. Binding the
    ''' same control property twice raises an exception, so this runs once per form.
    ''' </summary>
    Private Sub SetBindings(ByVal row As DataRowView)
        ' Populate lookup lists
        App.DataManager.FillPostcodeList(dsAppointmentBook)

        ' Set the control bindings
        editAddress.DataBindings.Add("Text", row, "Address")
        jsmcSuburb.DataBindings.Add("Text", row, "City")
        editCompanyName.DataBindings.Add("Text", row, "CompanyName")
        editContactName.DataBindings.Add("Text", row, "ContactName")
        editContactTitle.DataBindings.Add("Text", row, "ContactTitle")
        editCountry.DataBindings.Add("Text", row, "Country")
        lblSupplierID.DataBindings.Add("Text", row, "SupplierID")
        editFax.DataBindings.Add("Text", row, "Fax")
        editPhone.DataBindings.Add("Text", row, "Phone")
        editPostCode.DataBindings.Add("Text", row, "PostCode")
        editState.DataBindings.Add("Text", row, "State")
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If ValidatedRequiredFields() Then
            Try
                ' With no row the form closes without saving anything.
                If mDataRow Is Nothing = False Then
                    ' Commits the bound values into the row before it is saved.
                    mDataRow.EndEdit()

                    ' On False the form stays open with its values, so the user can correct them
                    ' and retry.
                    If App.DataManager.UpdateSupplier(mDataRow) = False Then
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
        ' Reverts uncommitted edits; a row started by AddNew is dropped entirely.
        mDataRow.CancelEdit()
        Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this Supplier?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            Try
                ' A visible SuppliersView deletes by SupplierID itself, so pending edits are
                ' cancelled first. Otherwise the row is marked deleted and saved through
                ' UpdateSupplier.
                If TypeOf App.MainForm.ActiveView Is SuppliersView Then
                    mDataRow.CancelEdit()
                    App.MainForm.ActiveView.Delete(mDataRow("SupplierID"))
                Else
                    mDataRow.Delete()

                    If App.DataManager.UpdateSupplier(mDataRow) = False Then
                        Exit Sub
                    End If
                End If

                Close()

            Catch ex As Exception
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    Private Sub jsmcSuburb_Update(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jsmcSuburb.ValueChanged
        Dim row As AppointmentBook.PostcodeListRow

        ' Each row whose Key equals the combo's Value overwrites the three fields, so the last
        ' match wins.
        For Each row In dsAppointmentBook.PostcodeList.Rows
            If jsmcSuburb.Value = row.Key Then
                jsmcSuburb.Text = row.Suburb
                editState.Text = row.State
                editPostCode.Text = row.Postcode
            End If
        Next

        ' Force the DataSource object to update
        Me.BindingContext(mDataRow).SuspendBinding()
        ' Bindings are suspended so these direct writes are not pushed back over by the controls.
        mDataRow.Item("City") = jsmcSuburb.Text
        mDataRow.Item("State") = editState.Text
        mDataRow.Item("Postcode") = editPostCode.Text
        Me.BindingContext(mDataRow).ResumeBinding()
    End Sub

    ''' <summary>
    ''' Returns True only when both names are non-empty. Each field's error icon is set or cleared.
    ''' For example, "Acme" with an empty contact returns False and flags only the contact box.
    ''' Whitespace alone passes.
    ''' </summary>
    Private Function ValidatedRequiredFields() As Boolean
        Dim validate As Boolean = True

        Try
            Dim strCompany As String = editCompanyName.Text
            Dim strContact As String = editContactName.Text

            ' Check if critical fields are empty
            If strCompany = String.Empty Then
                validate = False
                ErrProvider.SetError(editCompanyName, "Please enter a Company Name")
            Else
                ErrProvider.SetError(editCompanyName, "")
            End If
            If strContact = String.Empty Then
                validate = False
                ErrProvider.SetError(editContactName, "Please enter a Contact Name")
            Else
                ErrProvider.SetError(editContactName, "")
            End If

            ValidatedRequiredFields = validate

        Catch ex As Exception
            ' The result keeps the Boolean default of False after this message.
            MessageBox.Show("One or more fields has no or invalid data. Required fields are " & vbCrLf & "the Company Name and the Contact Name.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

End Class
