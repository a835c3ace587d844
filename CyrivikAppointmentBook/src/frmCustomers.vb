' A modal dialog for viewing and editing one customer row held in the form's own typed dataset.
' Edit either adds a new row through a DataView or copies a given row into
' dsAppointmentBook.Customers, while Add uses the caller's row as is. Both then bind the controls
' through SetBindings, set the title and show the dialog. The history tabs query App.DataManager
' the first time each is opened. Update, Cancel and Delete finish the edit on mDataRow and close
' the form.
#Region " Imports "

Imports System.Data.SqlClient

#End Region

Public Class frmCustomers

    Public Sub New()
        MyBase.New()

        'Required by the Windows Form Designer
        InitializeComponent()

    End Sub

#Region " Fields "

    ''' <summary>
    ''' Each flag is set to True by its Fill method and nothing here resets it, so a tab's data is
    ''' loaded at most once per form instance.
    ''' </summary>
    Private appointmentHistoryFilled As Boolean
    Private salesHistoryFilled As Boolean
    Private notesHistoryFilled As Boolean
    Private ordersHistoryFilled As Boolean
    Private productsFilled As Boolean
    ''' <summary>
    ''' The row all controls are bound to, set by Edit or Add before ShowDialog; the buttons and
    ''' fill methods dereference it without checking for Nothing, except btnUpdate_Click.
    ''' </summary>
    Private mDataRow As DataRowView

#End Region

#Region " Public Accessors "
    ''' <summary>
    ''' A Nothing row means a new customer, created pending by AddNew with IsNew True until EndEdit.
    ''' Otherwise ImportRow copies the row, keeping its RowState, so edits touch the copy rather
    ''' than the caller's row.
    ''' </summary>
    Public Sub Edit(ByVal row As DataRowView)
        Dim view As DataView

        view = New DataView(dsAppointmentBook.Customers)

        If row Is Nothing Then
            row = view.AddNew()
            
        Else
            dsAppointmentBook.Customers.ImportRow(row.Row)
            ' Index 0 is the imported row only when Customers held no rows before the import,
            ' since the view is unsorted and ImportRow appends.
            row = view.Item(0)
        End If

        'Set the data row
        mDataRow = row

        ' fill the combo box and set the bindings
        SetBindings(row)

        'Set the title of the form
        Try
            ' Title logic: both names give "Customers - Ann Lee", only FirstName "Ann" gives
            ' "Customers - Ann", and both DBNull leaves the title unchanged.
            If row.IsNew Then
                Me.Text = "Customers - New Customer"
            Else
                If Not IsDBNull(row("FirstName")) AndAlso Not IsDBNull(row("LastName")) Then
                    Me.Text = "Customers - " & CStr(row.Item("FirstName")) & " " & CStr(row.Item("LastName"))
                Else
                    If IsDBNull(row("FirstName")) AndAlso Not IsDBNull(row("LastName")) Then
                        Me.Text = "Customers - " & CStr(row.Item("LastName"))
                    ElseIf Not IsDBNull(row("FirstName")) AndAlso IsDBNull(row("LastName")) Then
                        Me.Text = "Customers - " & CStr(row.Item("FirstName"))
                    End If
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Unable to set Customer Name", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        'hide the delete button if this is a new one.
        btnDelete.Visible = Not mDataRow.IsNew()

        'Show the form
        Me.ShowDialog()


    End Sub

    ''' <summary>
    ''' Unlike Edit, this binds straight to the caller's row, so edits, EndEdit and CancelEdit act
    ''' on the caller's data. The row must not be Nothing, since mDataRow.IsNew is read outside the
    ''' Try.
    ''' </summary>
    Public Sub Add(ByVal row As DataRowView)

        mDataRow = row
        SetBindings(row)

        'Set the title of the form
        Try
            If row.IsNew Then
                Me.Text = "Customers - New Customer"
            Else
                If Not IsDBNull(row("FirstName")) AndAlso Not IsDBNull(row("LastName")) Then
                    Me.Text = "Customers - " & CStr(row.Item("FirstName")) & " " & CStr(row.Item("LastName"))
                Else
                    If IsDBNull(row("FirstName")) AndAlso Not IsDBNull(row("LastName")) Then
                        Me.Text = "Customers - " & CStr(row.Item("LastName"))
                    ElseIf Not IsDBNull(row("FirstName")) AndAlso IsDBNull(row("LastName")) Then
                        Me.Text = "Customers - " & CStr(row.Item("FirstName"))
                    End If
                End If

            End If
        Catch ex As Exception
            MessageBox.Show("Unable to set Customer Name", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        'hide the delete button if this is a new one.
        btnDelete.Visible = Not mDataRow.IsNew()

        'Show the form
        Me.ShowDialog()

    End Sub
    ''' <summary>
    ''' PostcodeList is filled first so jsmcSuburb_Change has rows to search. Call this once per
    ''' form, because adding a second binding to the same control property throws.
    ''' </summary>
    Private Sub SetBindings(ByVal row As DataRowView)

        ' fill the PostcodeList
        App.DataManager.FillPostcodeList(dsAppointmentBook)

        'Bind controls to the row
        editAddress.DataBindings.Add("Text", row, "Address")
        editLastName.DataBindings.Add("Text", row, "LastName")
        editFirstName.DataBindings.Add("Text", row, "FirstName")
        cmbTitle.DataBindings.Add("Text", row, "Title")
        jsdtBirthDate.DataBindings.Add("BindableValue", row, "BirthDate")
        ' CustomerID is typed by the user, and ValidatedRequiredFields reads it from this box, not
        ' from the row.
        editCustomerID.DataBindings.Add("Text", row, "CustomerID")
        editFax.DataBindings.Add("Text", row, "Fax")
        editPhone.DataBindings.Add("Text", row, "Phone")
        editMobile.DataBindings.Add("Text", row, "Mobile")
        jsmcSuburb.DataBindings.Add("Text", row, "City")
        editPostCode.DataBindings.Add("Text", row, "PostCode")
        editState.DataBindings.Add("Text", row, "State")
        editCountry.DataBindings.Add("Text", row, "Country")

    End Sub
    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return mDataRow
        End Get
    End Property
#End Region

#Region " Private Fill Methods "
    ''' <summary>
    ''' A new row has no stored history, so the query is skipped but the flag is still set and the
    ''' tables stay empty.
    ''' </summary>
    Private Sub FillAppointmentHistory()

        If appointmentHistoryFilled Then Exit Sub

        'Only fill if this is an existing user
        If Not mDataRow.IsNew() Then
            Dim customerId As String = CType(mDataRow.Item("CustomerID"), String)
            App.DataManager.SelectCustomerAppointmentHistory(customerId, Me.dsAppointmentBook)
        End If

        appointmentHistoryFilled = True

    End Sub

    Private Sub FillSalesHistory()

        If salesHistoryFilled Then Exit Sub

        'Only fill if this is an existing user
        If Not mDataRow.IsNew() Then
            Dim customerId As String = CType(mDataRow.Item("CustomerID"), String)
            App.DataManager.SelectCustomerSalesHistory(customerId, Me.dsAppointmentBook)
        End If

        salesHistoryFilled = True

    End Sub
    Private Sub FillOrdersHistory()

        If ordersHistoryFilled Then Exit Sub

        'Only fill if this is an existing user
        If Not mDataRow.IsNew() Then
            Dim customerId As String = CType(mDataRow.Item("CustomerID"), String)
            App.DataManager.FillOrdersOfCustomer(customerId, Me.dsAppointmentBook)
        End If

        ordersHistoryFilled = True

    End Sub
    ''' <summary>
    ''' Loads the customer's order details into the dataset, guarded the same way as the other fill
    ''' methods.
    ''' </summary>
    Private Sub FillProducts()

        If productsFilled Then Exit Sub

        'Only fill if this is an existing user
        If Not mDataRow.IsNew() Then
            Dim customerId As String = CType(mDataRow.Item("CustomerID"), String)
            App.DataManager.FillOrderDetailsOfCustomer(customerId, Me.dsAppointmentBook)
        End If

        productsFilled = True

    End Sub
#End Region

#Region " Private events - TabControl and Buttons "
    ''' <summary>
    ''' Tab 0 holds the details. Tabs 1 to 3 load their table on first visit, then show the "no"
    ''' label when that table has zero rows. Delete is hidden on those tabs and restored on tab 0
    ''' only for an existing customer.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Select Case TabControl1.SelectedIndex
            Case 1
                FillSalesHistory()
                lblNoSales.Visible = (dsAppointmentBook.ServiceSales.Count = 0)
                btnDelete.Hide()
            Case 2
                FillAppointmentHistory()
                lblNoAppointments.Visible = (dsAppointmentBook.CustomerHistory.Count = 0)
                btnDelete.Hide()

            Case 3
                FillOrdersHistory()
                lblNoOrders.Visible = (dsAppointmentBook.OrdersExtended.Count = 0)
                btnDelete.Hide()

            Case Else
                ' A new customer has nothing to delete.
                btnDelete.Visible = Not mDataRow.IsNew()
        End Select

    End Sub

    ''' <summary>
    ''' If validation fails, the form stays open with error icons on the empty fields.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'Validate the required fields.

        If ValidatedRequiredFields() = False Then
            Exit Sub
        End If

        Try
            If Not (mDataRow Is Nothing) Then
                ' EndEdit commits the bound values; for a row from AddNew this is when it joins
                ' the table.
                mDataRow.EndEdit()
                ' A False result keeps the dialog open so the user can retry, as does any
                ' exception caught below.
                If Not App.DataManager.UpdateCustomer(mDataRow) Then Exit Sub
            End If

            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Discards changes made since the edit began; a row still pending from AddNew is removed
        ' entirely.
        mDataRow.CancelEdit()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim result As DialogResult

        ' Button2 makes No the default, so pressing Enter does not delete.
        result = MessageBox.Show("Are you sure you want to delete this Customer?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result <> DialogResult.Yes Then Exit Sub

        Try
            If TypeOf App.MainForm.ActiveView Is Cyrivik.AppointmentBook.CustomersView Then
                ' Cancelling first makes the item read below return the stored CustomerID, not a
                ' value typed in this form. The active view then does the deletion.
                mDataRow.CancelEdit()
                App.MainForm.ActiveView.Delete(mDataRow.Item("CustomerID"))
            Else
                ' With no CustomersView active, the row is marked deleted and UpdateCustomer saves
                ' that deletion.
                mDataRow.Delete()
                If Not App.DataManager.UpdateCustomer(mDataRow) Then Exit Sub
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on both Validated and CloseUp. The first PostcodeList row whose Key equals the
    ''' control's Value supplies suburb, state and postcode. If none matches, the boxes keep their
    ''' current text, which is still written below.
    ''' </summary>
    Private Sub jsmcSuburb_Change(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsmcSuburb.Validated, jsmcSuburb.CloseUp

        Dim row As AppointmentBook.PostcodeListRow

        For Each row In Me.dsAppointmentBook.PostcodeList.Rows

            If jsmcSuburb.Value = row.Key Then
                jsmcSuburb.Text = row.Suburb
                editState.Text = row.State
                editPostCode.Text = row.Postcode
                Exit For
            End If
        Next

        Try
            ' The row's binding manager is suspended while the three columns are written directly,
            ' then resumed so the controls show the row's values.
            Me.BindingContext(mDataRow).SuspendBinding()
            mDataRow("City") = jsmcSuburb.Text
            mDataRow("State") = editState.Text
            mDataRow("Postcode") = editPostCode.Text
            Me.BindingContext(mDataRow).ResumeBinding()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub


#End Region
#Region " Validation "
    ''' <summary>
    ''' All three fields are checked without stopping at the first failure, so every empty field
    ''' gets its icon at once, and an empty string clears an earlier icon. Example: ID "ALFKI",
    ''' first name empty, last name "Lee" gives False and flags only editFirstName.
    ''' </summary>
    Private Function ValidatedRequiredFields() As Boolean
        Dim isValidated As Boolean = True
        Try
            ' Validate the CustomerID, first name and last name fields
            Dim customerId As String = Me.editCustomerID.Text
            Dim firstName As String = Me.editFirstName.Text
            Dim lastName As String = Me.editLastName.Text


            If (customerId = [String].Empty) Then
                isValidated = False
                ErrProvider.SetError(editCustomerID, "Please enter a 5 character CustomerID")
            Else
                ErrProvider.SetError(editCustomerID, "")
            End If

            If (firstName = [String].Empty) Then
                isValidated = False
                ErrProvider.SetError(editFirstName, "Please enter a First Name")
            Else
                ErrProvider.SetError(editFirstName, "")
            End If
            If (lastName = [String].Empty) Then
                isValidated = False
                ErrProvider.SetError(editLastName, "Please enter a Last Name")
            Else
                ErrProvider.SetError(editLastName, "")
            End If

            Return isValidated

        Catch ex As Exception

            ' After this message the function ends without a Return, so it yields the Boolean
            ' default False and the update is abandoned.
            MessageBox.Show("One or more fields has no or invalid data. Required fields are " + ControlChars.CrLf + _
                            "the CustomerID and the customer's first name.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End Try
    End Function
#End Region
  
    Private Sub frmCustomers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The cursor starts in CustomerID, the first required field.
        editCustomerID.Focus()
    End Sub
End Class
