Imports DemoMaker
''' -----------------------------------------------------------------------------
''' <summary>
''' 			This form will serve the purpose of adding new 
''' 			and editing existing orders
''' </summary>
''' -----------------------------------------------------------------------------
Partial Public Class frmOrders
    Inherits System.Windows.Forms.Form

    Private mDataRow As DataRowView

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	The currently edited order
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return mDataRow
        End Get
    End Property

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Edits an existing order by binding controls to it.
    ''' </summary>
    ''' <param name="row">
    ''' 	Order row which will be edited
    ''' </param>
    ''' ---------------------------------------------------------------------
    Public Sub Edit(ByVal row As DataRowView)
        Dim view As DataView

        view = New DataView(dsAppointmentBook.Orders)

        If row Is Nothing Then
            ' It is a new order
            row = view.AddNew
            ' The grid's Orders.OrdersOrderDetails path cannot reach a row not yet in the table.
            jsgxDetails.SetDataBinding(row.CreateChildView("OrdersOrderDetails"), "")

        Else
            ' ImportRow copies the caller's row into this form's own dataset and keeps its values
            ' and RowState. All edits after this go to the copy.
            dsAppointmentBook.Orders.ImportRow(row.Row)

            ' This picks the first row of the view and takes it to be the imported row. That holds
            ' only while this form's Orders table had no rows before the import.
            row = view.Item(0)
        End If

        ' Keep a reference to the current order
        mDataRow = row

        SetBindings(mDataRow)

        Dim order As AppointmentBook.OrdersRow

        order = mDataRow.Row

        If Not order.IsCustomerIDNull AndAlso order.CustomerID.Length > 0 Then
            ' Fill the customer info by reading the customer row
            Dim customer As AppointmentBook.CustomersRow
            customer = App.DataManager.GetCustomerRow(order.CustomerID)
            ' The billing fields are filled without copying to ship info, so an existing order
            ' keeps its stored ship address.
            FillCustomerData(customer, False)
        End If

        If mDataRow.IsNew Then
            Me.Text = "Orders - New Order"
        Else
            Me.Text = "Orders - Order # " & order.OrderID
        End If
        ' Only orders that already exist can be deleted.
        btnDelete.Visible = Not mDataRow.IsNew

        ' The form opens non-modally. The result is saved by the OK and Delete handlers, not
        ' returned to the caller.
        Me.Show()
    End Sub

    Private Sub SetBindings(ByVal row As DataRowView)
        If Not IsDBNull(row("OrderID")) Then
            ' A new order with a null OrderID has no detail lines to load.
            App.DataManager.FillOrderDetails(CType(row("OrderID"), Integer), dsAppointmentBook)
        End If

        ' Fill the lists for Customers, Employees, Products and Shippers
        App.DataManager.FillCustomersList(dsAppointmentBook)
        App.DataManager.FillEmployeeList(dsAppointmentBook)
        App.DataManager.FillProductList(dsAppointmentBook)
        App.DataManager.FillShippers(dsAppointmentBook)

        ' Populating drop down data for product combo in detail
        ' grid is done for every edit of the order.
        jsgxDetails.DropDowns("Products").SetDataBinding(dsAppointmentBook, "ProductList")

        ' The value is ShipperID and the text is CompanyName. Magenta in SmallIcon is drawn as
        ' transparent.
        jsudShipVia.ValueList.PopulateValueList(dsAppointmentBook.Shippers.DefaultView, "ShipperID", "CompanyName", "SmallIcon", Color.Magenta, New Size(16, 16))

        ' DataBindings.Add does not accept a second binding of the same property. Call Edit only
        ' once per form instance.
        jsmcCustomerID.DataBindings.Add("Value", row, "CustomerID")
        txtShipName.DataBindings.Add("Text", row, "ShipName")
        txtShipAddress.DataBindings.Add("Text", row, "ShipAddress")
        txtShipCity.DataBindings.Add("Text", row, "ShipCity")
        txtShipState.DataBindings.Add("Text", row, "ShipState")
        txtShipPostCode.DataBindings.Add("Text", row, "ShipPostCode")
        txtShipCountry.DataBindings.Add("Text", row, "ShipCountry")
        jsmcEmployeeID.DataBindings.Add("Value", row, "EmployeeID")
        jsudShipVia.DataBindings.Add("Value", row, "ShipVia")
        jsdtOrderDate.DataBindings.Add("BindableValue", row, "OrderDate")
        jsdtRequiredDate.DataBindings.Add("BindableValue", row, "RequiredDate")
        jsdtShippedDate.DataBindings.Add("BindableValue", row, "ShippedDate")

        ' Freight gets its own Format and Parse handlers. The text box shows currency text while
        ' the row stores a Decimal or DBNull.
        Dim b As New Binding("Text", row, "Freight")
        AddHandler b.Format, AddressOf DecimalToCurrencyString
        AddHandler b.Parse, AddressOf CurrencyStringToDecimal
        txtFreight.DataBindings.Add(b)

        ' Recalculate the totals.
        CalculateTotals()
    End Sub

    Private Sub DecimalToCurrencyString(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        If cevent.DesiredType IsNot GetType(String) Then Return

        If IsDBNull(cevent.Value) Then
            ' A null freight shows as an empty box.
            cevent.Value = ""
        Else
            cevent.Value = CDec(cevent.Value).ToString("c")
        End If
    End Sub

    Private Sub CurrencyStringToDecimal(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        If cevent.DesiredType IsNot GetType(Decimal) Then Return

        ' Clearing the box stores DBNull rather than zero. CalculateTotals treats that as no
        ' freight.
        If cevent.Value = "" Then
            cevent.Value = DBNull.Value
        Else
            ' Currency style accepts the culture's symbol and group separators. For example,
            ' "$1,234.50" parses to 1234.50 under en-AU.
            cevent.Value = Decimal.Parse(cevent.Value.ToString, Globalization.NumberStyles.Currency)
        End If
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Populates the totals sub total, total
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub CalculateTotals()
        Dim subTotal As Decimal

        ' The subtotal is the sum of the unbound DetailTotal column. It is only as current as the
        ' last LoadingRow or CalculateDetailTotal call.
        subTotal = CDec(jsgxDetails.GetTotal(jsgxDetails.RootTable.Columns("DetailTotal"), Janus.Windows.GridEX.AggregateFunction.Sum))

        txtSubTotal.Text = subTotal.ToString("c")

        If IsDBNull(mDataRow("Freight")) Then
            txtTotal.Text = Format(subTotal, "c")
        Else
            ' With a subtotal of 100.00 and Freight of 15.00, the total shows as $115.00 in the
            ' current culture. A null freight counts as zero.
            txtTotal.Text = Format(subTotal + mDataRow("Freight"), "c")
        End If
    End Sub

    Private Sub jsgxDetails_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgxDetails.LoadingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' A line total is Quantity × UnitPrice × (1 − Discount). For example, 3 × 10.00 with
            ' Discount 0.1 (shown as 10%) gives 27.00. DetailTotal is unbound, so it must be set
            ' here for loaded rows.
            e.Row.Cells("DetailTotal").Value = CDec((e.Row.Cells("Quantity").Value * e.Row.Cells("UnitPrice").Value) * (1 - e.Row.Cells("Discount").Value))
        End If
    End Sub

    ' The following event handlers are used to recalculate totals
    Private Sub jsgxDetails_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxDetails.RecordUpdated
        CalculateTotals()
    End Sub

    Private Sub jsgxDetails_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxDetails.RecordAdded
        CalculateTotals()
    End Sub

    Private Sub jsgxDetails_RecordsDeleted(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxDetails.RecordsDeleted
        CalculateTotals()
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Deletes the currently edited order
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim result As Integer
        ' Button2 makes No the default answer, so pressing Enter does not delete.
        result = MessageBox.Show("Are you sure you want to delete this Order?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = System.Windows.Forms.DialogResult.Yes Then
            Try
                ' When the orders list is active, the pending edit is dropped and the list view
                ' deletes by OrderID. Otherwise the row is deleted and saved at once, and the form
                ' stays open if that save fails.
                If TypeOf (App.MainForm.ActiveView) Is OrdersView Then
                    ' Cancel the edit so that the deleted row will be deleted 
                    ' immediately from the parent list and not update the 
                    ' database until the user presses the OK button 
                    mDataRow.CancelEdit()
                    App.MainForm.ActiveView.Delete(mDataRow("OrderID"))
                Else
                    ' Delete the edited row to make it deleted in both 
                    ' the parent and the child datatable immediately
                    mDataRow.Delete()

                    ' Update the database immediately without waiting
                    ' for the user to press the OK button
                    If Not App.DataManager.UpdateOrder(mDataRow) Then
                        Return
                    End If
                End If

                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    '''     Cancels the order edit.
    ''' </summary>
    ''' <param name="sender">
    '''     The object which raised the event
    ''' </param>
    ''' <param name="e">
    '''     Unused
    ''' </param>
    ''' ---------------------------------------------------------------------
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel the edit so that the newly created row will be deleted 
        ' from the parent immediately and not when the user presses the 
        ' OK button
        mDataRow.CancelEdit()
        ' For a new row this removes it, because it was never committed. For an existing row this
        ' reverts uncommitted field changes.
        Me.Close()
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Updates the database
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If ValidatedRequiredFields() Then
            Try
                If Not mDataRow Is Nothing Then
                    ' Update the grid and enter the last edit record into 
                    ' the edited row
                    If Not jsgxDetails.UpdateData() Then
                        jsgxDetails.Focus()
                        Return
                    End If

                    ' EndEdit has to come before UpdateOrder. A row made by AddNew is not part of
                    ' the Orders table until it is committed, so HasChanges would not see a new
                    ' order and nothing would be saved.
                    mDataRow.EndEdit()

                    If Not UpdateOrder() Then
                        Return
                    End If

                End If

                Me.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End If
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    '''     Adds or updates the row in the database.
    ''' </summary>
    ''' <returns>
    ''' 	Boolean indicating whether the update was successful
    ''' </returns>
    Private Function UpdateOrder() As Boolean
        ' Update the order if anything was changed
        If Not dsAppointmentBook.HasChanges Then
            ' HasChanges covers the whole dataset, so edits to detail lines alone still count as a
            ' change.
            Return True
        Else
            If Not App.DataManager.UpdateOrder(mDataRow) Then
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Copies data from the passed customer row and copies it to the
    '''     form.
    ''' </summary>
    ''' <param name="customer">
    ''' 	Customer row
    ''' </param>
    ''' <param name="fillShipInfo">
    '''     Copy the customer info to ship info
    ''' </param>
    ''' ---------------------------------------------------------------------
    Private Sub FillCustomerData(ByVal customer As AppointmentBook.CustomersRow, _
                                 ByVal fillShipInfo As Boolean)
        If Not customer Is Nothing Then
            ' Copy customer info to order info
            If Not customer.IsAddressNull Then
                txtCustAddress.Text = customer.Address
            Else
                txtCustAddress.Text = ""
            End If
            If Not customer.IsCityNull Then
                txtCustCity.Text = customer.City
            Else
                txtCustCity.Text = ""
            End If
            If Not customer.IsLastNameNull Then
                txtCustCompanyName.Text = customer("FirstName") & " " & customer.LastName
            Else
                txtCustCompanyName.Text = ""
            End If
            If Not customer.IsCountryNull Then
                txtCustCountry.Text = customer.Country
            Else
                txtCustCountry.Text = ""
            End If
            If Not customer.IsPostCodeNull Then
                txtCustPostCode.Text = customer.PostCode
            Else
                txtCustPostCode.Text = ""
            End If
            If Not customer.IsStateNull Then
                txtCustState.Text = customer.State
            Else
                txtCustState.Text = ""
            End If

            If fillShipInfo Then
                ' Copy customer info to ship info
                Me.BindingContext(mDataRow).SuspendBinding()

                With DirectCast(mDataRow.Row, AppointmentBook.OrdersRow)
                    .Item("CustomerID") = customer("CustomerID")
                    .Item("ShipAddress") = customer("Address")
                    .Item("ShipCity") = customer("City")
                    .Item("ShipCountry") = customer("Country")
                    .Item("ShipName") = customer("FirstName") & " " & customer("LastName")
                    .Item("ShipState") = customer("State")
                    .Item("ShipPostCode") = customer("PostCode")
                End With

                Me.BindingContext(mDataRow).ResumeBinding()
                ' Mono's ResumeBinding does not show the row again: the ship-to boxes re-read it.
                For Each b As Control In New Control() {txtShipName, txtShipAddress, txtShipCity, txtShipState, txtShipPostCode, txtShipCountry} : b.DataBindings("Text").ReadValue() : Next
            End If
        End If

    End Sub


    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Populates the customer info when the user validates the customer id
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub jsmcCustomerID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsmcCustomerID.Validating
        Dim customer As AppointmentBook.CustomersRow

        ' Only try to validate the user input if the customer id was
        ' modified by the user
        If jsmcCustomerID.Text.Length > 0 Then
            ' Tag holds the text captured on Enter. The customer is looked up again only when the
            ' user changed it. Empty text skips the check.
            If jsmcCustomerID.Text <> jsmcCustomerID.Tag Then
                customer = App.DataManager.GetCustomerRow(jsmcCustomerID.Value)
                ' Check to see if the customer exists
                If customer Is Nothing Then
                    MessageBox.Show("Customer with ID = '" & jsmcCustomerID.Text & "' does not exist.", "AppointmentBook")
                    ' Cancelling keeps focus in the combo until an existing customer is chosen.
                    e.Cancel = True
                Else
                    ' Update the order with the customer info
                    FillCustomerData(customer, True)
                End If
            End If
        End If
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    '''     Fills the customer info after the customer was validated.
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub jsmcCustomerID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsmcCustomerID.Validated
        Dim customer As AppointmentBook.CustomersRow
        Dim customerID As String = ""
        '
        ' Fill customers from the database
        '
        App.DataManager.FillCustomers(dsAppointmentBook)

        ' The CustomerID stored on the order wins over the combo's Value. The combo is read only
        ' while the row's CustomerID is null.
        If Not IsDBNull(mDataRow("CustomerID")) Then
            customerID = mDataRow("CustomerID")
        ElseIf Not IsDBNull(jsmcCustomerID.Value) Then
            customerID = jsmcCustomerID.Value
        End If
        customer = dsAppointmentBook.Customers.FindByCustomerID(customerID)
        FillCustomerData(customer, False)
    End Sub

    Private Sub jsmcCustomerID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsmcCustomerID.Enter
        jsmcCustomerID.Tag = jsmcCustomerID.Text
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Handle the cell update event to populate the product
    '''     and the total for the given cell
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub jsgxDetails_CellUpdated(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgxDetails.CellUpdated
        Select Case e.Column.Key
            Case "ProductID"
                ' If the Product ID field was updated, then fill the
                ' other fields automatically
                jsgxDetails.SetValue("ProductName", jsgxDetails.GetValue("ProductID"))
            Case "ProductName"
                jsgxDetails.SetValue("ProductID", jsgxDetails.GetValue("ProductName"))
            Case "Quantity", "UnitPrice", "Discount"
                CalculateDetailTotal()
        End Select
    End Sub

    Private Sub CalculateDetailTotal()
        ' Now recalculate total and set it
        Dim row As Janus.Windows.GridEX.GridEXRow
        row = jsgxDetails.GetRow

        Try
            ' Any failure here, such as an empty cell on a new line, leaves the line total at 0
            ' rather than raising an error.
            Dim total As Decimal = CDec((row.Cells("Quantity").Value * row.Cells("UnitPrice").Value) * (1 - row.Cells("Discount").Value))

            jsgxDetails.SetValue("DetailTotal", total)
        Catch
            jsgxDetails.SetValue("DetailTotal", 0)
        End Try
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Copies the product picked in the dropdown to the product id
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub jsgxDetails_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.DropDownHideEventArgs) Handles jsgxDetails.DropDownHide
        If e.ValueSelected Then
            jsgxDetails.SetValue("ProductID", jsgxDetails.GetValue("ProductName"))
        End If
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Add a new shipper
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub btnShippers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShippers.Click
        Dim frm As New frmShippers

        frm.Data = New DataView(dsAppointmentBook.Shippers)

        If frm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Reset the list
            jsudShipVia.ValueList.Clear()
            jsudShipVia.ValueList.PopulateValueList(dsAppointmentBook.Shippers.DefaultView, "ShipperID", "CompanyName", "SmallIcon", Color.Magenta, New Size(16, 16))
        End If
        frm.Dispose()
    End Sub

    ''' ---------------------------------------------------------------------
    ''' <summary>
    ''' 	Whenever freight value is populated update the totals
    ''' </summary>
    ''' ---------------------------------------------------------------------
    Private Sub txtFreight_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFreight.Validated
        ' This runs after the binding has pushed the parsed freight into the row, so the total
        ' uses the new value.
        CalculateTotals()
    End Sub

    Private Function ValidatedRequiredFields() As Boolean
        Dim isValid As Boolean = True
        Try
            ' The display text of each control is checked, not its bound value. Every field is
            ' checked, so all missing fields show their error icon at once.
            Dim customerID As String = jsmcCustomerID.Text
            Dim EmployeeID As String = jsmcEmployeeID.Text
            Dim orderDate As String = jsdtOrderDate.Text
            If customerID = String.Empty Then
                isValid = False
                ErrProvider.SetError(jsmcCustomerID, "Please select a customer")
            Else
                ErrProvider.SetError(jsmcCustomerID, "")
            End If
            If EmployeeID = String.Empty Then
                isValid = False
                ErrProvider.SetError(jsmcEmployeeID, "Please select an employee")
            Else
                ErrProvider.SetError(jsmcEmployeeID, "")
            End If
            If orderDate = String.Empty Then
                isValid = False
                ErrProvider.SetError(jsdtOrderDate, "Please select an Order Date")
            Else
                ErrProvider.SetError(jsdtOrderDate, "")
            End If

            ' If anything above throws, control leaves through the Catch without a Return. The
            ' function then gives its default False and the save is blocked.
            Return isValid

        Catch ex As Exception
            MessageBox.Show("One or more fields has no or invalid data. Required fields are " & ControlChars.NewLine & "the CustomerID and the customer's first name.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function


End Class
