' Runs a sales form that creates or edits one purchase and its line items, then saves it. Edit
' opens an existing or blank purchase, and MakeSale opens a new one prefilled from a schedule
' appointment. Both call SetBindings, which loads lookup tables and binds the header controls to
' the purchase row held in mDataRow. Grid events keep each line's item list, price and DetailTotal
' current, and CalculateTotals sums the lines plus freight into the subtotal, GST and TotalCost.
' btnUpdate commits grid edits and the row, saves through App.DataManager, marks a linked
' appointment as sold and can signal a cash drawer through LineTerm.
Imports System.Data.OleDb

Public Class frmSales
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The purchase row being edited. Edit or MakeSale sets it, and the binding, total, delete,
    ''' cancel and save code all read it, so none of them may run before one of those two.
    ''' </summary>
    Private mDataRow As DataRowView
    ''' <summary>
    ''' Set only by MakeSale; when present, a successful save also records the sale against this
    ''' appointment.
    ''' </summary>
    Private mAppointment As Janus.Windows.Schedule.ScheduleAppointment
    ''' <summary>
    ''' Codes stored in a line's PurchaseType cell, so Product is 2. CellUpdated and DropDownHide
    ''' treat any value other than Service as a product.
    ''' </summary>
    Private Enum PurchaseType
        Service = 1
        Product
    End Enum
    ''' <summary>
    ''' Gives callers the purchase row the form is bound to, or Nothing before Edit or MakeSale
    ''' runs.
    ''' </summary>
    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return mDataRow
        End Get
    End Property
    ''' <summary>
    ''' Opens the form on a purchase. A Nothing row starts a blank sale; any other row is copied
    ''' into the form's own dataset and the copy is edited. Binding, customer details and the date
    ''' or sale number in the caption are set up before the form is shown.
    ''' </summary>
    Public Sub Edit(ByVal row As DataRowView)
        Dim view As DataView = New DataView(dsAppointmentBook.Purchases)
        If row Is Nothing Then
            ' AddNew gives a pending row whose PurchaseDetails child view becomes the grid source,
            ' so lines entered in the grid belong to this purchase.
            row = view.AddNew()
            jsgxPurchaseDetails.SetDataBinding(row.CreateChildView("PurchasesPurchaseDetails"), "")
        Else
            ' ImportRow copies the caller's row, with its values and row state, into the local
            ' Purchases table. The first row of the view is then taken as that copy, so the table
            ' is expected to hold no other rows.
            dsAppointmentBook.Purchases.ImportRow(row.Row)
            row = view.Item(0)
        End If
        mDataRow = row
        SetBindings(mDataRow)
        Dim purchase As AppointmentBook.PurchasesRow = CType(mDataRow.Row, AppointmentBook.PurchasesRow)
        ' Customer fields are filled only when the purchase already names a non-empty CustomerID.
        If Not purchase.IsCustomerIDNull AndAlso purchase.CustomerID.Length > 0 Then
            Dim customer As AppointmentBook.CustomersRow = App.DataManager.GetCustomerRow(purchase.CustomerID)
            FillCustomerData(customer)
        End If
        ' With binding suspended, today's date goes into both the picker and the row's
        ' PurchaseDate, and binding then resumes on the row.
        If mDataRow.IsNew Then
            Me.Text = "Sales - New Sale"
            BindingContext(mDataRow).SuspendBinding()
            jsdtSaleDate.Value = Date.Today
            jsdtSaleDate.Update()
            purchase.Item("PurchaseDate") = jsdtSaleDate.Value
            BindingContext(mDataRow).ResumeBinding()
        Else
            ' An existing sale loads both item lists. Both fill the same ItemID column, so the
            ' product list, loaded last, is the one left in place.
            FillServicesValueList()
            FillProductsValueList()
            BindingContext(mDataRow).SuspendBinding()
            Me.Text = "Sales - Sale # " & CStr(purchase.PurchaseID)
            jsdtSaleDate.Value = purchase.PurchaseDate
            ' TotalCost is shown as currency text in the current culture, for example 45 appears
            ' as that culture's form of 45.00.
            txtTotal.Text = Format(purchase.TotalCost, "c")
            BindingContext(mDataRow).ResumeBinding()
        End If
        ' Delete is offered only for purchases that already exist.
        btnDelete.Visible = Not mDataRow.IsNew
        Me.Show()
    End Sub
    ''' <summary>
    ''' Opens a new sale prefilled from an appointment: the customer, the employee taken from the
    ''' appointment's Owner, and a grid line for the booked service at its list price. The
    ''' appointment is kept in mAppointment so btnUpdate can flag it once the sale is saved.
    ''' </summary>
    Public Sub MakeSale(ByRef appointment As Janus.Windows.Schedule.ScheduleAppointment)
        Dim row As DataRowView = Nothing
        mAppointment = appointment
        Dim view As DataView = New DataView(dsAppointmentBook.Purchases)
        'Add a new Purchase row
        row = view.AddNew()
        jsgxPurchaseDetails.SetDataBinding(row.CreateChildView("PurchasesPurchaseDetails"), "")
        mDataRow = row
        SetBindings(mDataRow)
        Dim purchase As AppointmentBook.PurchasesRow = CType(mDataRow.Row, AppointmentBook.PurchasesRow)
        If mDataRow.IsNew Then
            Me.Text = "Sales - New Sale"
            BindingContext(mDataRow).SuspendBinding()
            jsdtSaleDate.Value = Date.Today
            jsdtSaleDate.Update()
            purchase.Item("PurchaseDate") = jsdtSaleDate.Value
            BindingContext(mDataRow).ResumeBinding()
            ' With binding suspended again, the appointment's CustomerID and Owner are written
            ' straight into the row, and the controls pick them up when binding resumes.
            BindingContext(mDataRow).SuspendBinding()
            purchase.Item("CustomerID") = appointment.GetValue("CustomerID")
            If Not purchase.IsCustomerIDNull AndAlso purchase.CustomerID.Length > 0 Then
                Dim customer As AppointmentBook.CustomersRow = App.DataManager.GetCustomerRow(purchase.CustomerID)
                FillCustomerData(customer)
            End If
            purchase.Item("EmployeeID") = appointment.Owner
            FillServicesValueList()
            ' Selecting the grid makes it the target of the SetValue calls below, which write the
            ' appointment's service into the grid's current line.
            jsgxPurchaseDetails.Select()
            jsgxPurchaseDetails.SetValue("ItemID", appointment.GetValue("ServiceID"))
            ' The price comes from the local ServiceList table loaded by SetBindings. An unknown
            ' ServiceID leaves UnitPrice and PurchasePrice unset.
            Dim service As AppointmentBook.ServiceListRow = dsAppointmentBook.ServiceList.FindByServiceID(CInt(appointment.GetValue("ServiceID")))
            If Not service Is Nothing Then
                jsgxPurchaseDetails.SetValue("UnitPrice", service.Price)
                jsgxPurchaseDetails.SetValue("PurchasePrice", service.Price)
            End If
            BindingContext(mDataRow).ResumeBinding()
        Else
            Me.Text = "Sales - Sale # " & CStr(purchase.PurchaseID)
        End If
        btnDelete.Visible = Not mDataRow.IsNew
        Me.Show()
    End Sub
    ''' <summary>
    ''' Loads the purchase's lines and every lookup table into dsAppointmentBook, wires the grid
    ''' dropdowns, binds the header controls to the row and computes the totals. Adding a second
    ''' binding to the same control property throws, so a form instance must go through Edit or
    ''' MakeSale only once.
    ''' </summary>
    Private Sub SetBindings(ByVal row As DataRowView)
        ' Find the PurchaseID of the Purchase row that is being edited and then populate a dataset 
        ' with all the PurchaseDetails for the Purchase
        If Not Convert.IsDBNull(row("PurchaseID")) Then App.DataManager.FillPurchaseDetails(CInt(row("PurchaseID")), dsAppointmentBook)
        jsgxPurchaseDetails.Refresh()
        ' Find all the Item Categories and populate them into the grid's Dropdown list for "category" column
        App.DataManager.FillPurchaseCategories(dsAppointmentBook)
        jsgxPurchaseDetails.DropDowns("PurchaseCategory").SetDataBinding(dsAppointmentBook, "PurchaseCategories")
        ' Find all the Item Discounts and populate them into the grid's Dropdown list for "Discount" column
        App.DataManager.FillDiscounts(dsAppointmentBook)
        jsgxPurchaseDetails.DropDowns("Discount").SetDataBinding(dsAppointmentBook, "Discounts")
        jsgxPurchaseDetails.Refresh()
        ' Pupulating fields lists with available data
        App.DataManager.FillCustomersList(dsAppointmentBook)
        App.DataManager.FillEmployeeList(dsAppointmentBook)
        App.DataManager.FillPayMethods(dsAppointmentBook)
        ' ServiceList and ProductList, filled here, are the tables searched by the price lookups
        ' in MakeSale, DropDownHide and CellUpdated.
        App.DataManager.FillServiceList(dsAppointmentBook)
        App.DataManager.FillProductList(dsAppointmentBook)
        ' Bind the Purchases table with received DataRow
        jsmcCustomerID.DataBindings.Add("Value", row, "CustomerID")
        jsmcEmployeeID.DataBindings.Add("Value", row, "EmployeeID")
        jsdtSaleDate.DataBindings.Add("BindableValue", row, "PurchaseDate")
        jsmcPayMethod.DataBindings.Add("Value", row, "PaymentMethod")
        ' Freight is bound through Format and Parse handlers, so the text box shows currency text
        ' while the row keeps a Decimal or null.
        Dim freight As New Binding("Text", row, "Freight")
        AddHandler freight.Format, AddressOf DecimalToCurrencyString
        AddHandler freight.Parse, AddressOf CurrencyStringToDecimal
        txtFreight.DataBindings.Add(freight)
        ' Calculating Total of the Sale
        CalculateTotals()
    End Sub
    ''' <summary>
    ''' Binding Format handler. A null Freight shows as an empty box, and any other value shows as
    ''' currency text, for example 7.5 as the current culture's form of 7.50. Conversions to types
    ''' other than String are left alone.
    ''' </summary>
    Private Sub DecimalToCurrencyString(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        If Not cevent.DesiredType Is GetType(String) Then Exit Sub
        If Convert.IsDBNull(cevent.Value) Then
            cevent.Value = ""
        Else
            cevent.Value = CType(cevent.Value, Decimal).ToString("c")
        End If
    End Sub
    ''' <summary>
    ''' Binding Parse handler, the reverse of DecimalToCurrencyString. An empty box stores null, and
    ''' other text is parsed with currency styles, so a currency symbol and group separators are
    ''' accepted; for example "1,200.00" becomes 1200.
    ''' </summary>
    Private Sub CurrencyStringToDecimal(ByVal sender As Object, ByVal cevent As ConvertEventArgs)
        If Not cevent.DesiredType Is GetType(Decimal) Then Exit Sub
        If cevent.Value = "" Then
            cevent.Value = DBNull.Value
        Else
            cevent.Value = Decimal.Parse(cevent.Value.ToString, System.Globalization.NumberStyles.Currency, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Sums DetailTotal across the grid lines, adds Freight when it is set, and shows the subtotal,
    ''' total and GST. For example, lines of 45.00 and 55.00 with 10.00 freight give a 100.00
    ''' subtotal, a 110.00 total and 10.00 GST. TotalCost is read back from the formatted total
    ''' text, so it holds the total rounded as displayed.
    ''' </summary>
    Private Sub CalculateTotals()
        ' This function extracts the SUB total from the Purchase details grid, calculates the 
        ' Freight amount if any and sets the total in the Sale.
        Dim subTotal As Decimal
        Dim Total As Decimal
        Dim gst As Decimal
        subTotal = jsgxPurchaseDetails.GetTotal(jsgxPurchaseDetails.RootTable.Columns("DetailTotal"), Janus.Windows.GridEX.AggregateFunction.Sum)
        txtSubTotal.Text = subTotal.ToString("c")
        ' Freight is null when its box is empty, and in that case the total equals the subtotal.
        If Not Convert.IsDBNull(mDataRow("Freight")) Then
            Total = subTotal + mDataRow("Freight")
        Else
            Total = subTotal
        End If
        ' For example, a 110.00 total gives 10.00 GST.
        gst = Total / 11
        txtTotal.Text = Format(Total, "c")
        txtGST.Text = Format(gst, "c")
        mDataRow("TotalCost") = CType(txtTotal.Text, Decimal)
    End Sub

    ''' <summary>
    ''' Runs as the grid loads each row. For a stored line, it switches the ItemID value list to
    ''' services or products according to the type in cell 1, then copies PurchasePrice into
    ''' DetailTotal. For the new-record row, it loads services.
    ''' </summary>
    Private Sub jsgxPurchaseDetails_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgxPurchaseDetails.LoadingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then

            e.Row.Cells("DetailTotal").Value = 0
            Dim itemID As Integer

            If CInt(e.Row.Cells(1).Value) = PurchaseType.Service Then

                itemID = CInt(e.Row.Cells(2).Value)
                FillServicesValueList()
                Dim svalue As String = e.Row.Cells("ItemID").Text

            ElseIf CInt(e.Row.Cells(1).Value) = PurchaseType.Product Then

                itemID = CInt(e.Row.Cells(2).Value)
                FillProductsValueList()
            End If
            ' A line's DetailTotal equals its PurchasePrice, which is already adjusted for
            ' quantity and discount.
            e.Row.Cells("DetailTotal").Value = CSng(e.Row.Cells("PurchasePrice").Value)
        ElseIf e.Row.RowType = Janus.Windows.GridEX.RowType.NewRecord Then
            FillServicesValueList()
        End If
    End Sub

    ''' <summary>
    ''' Each time the grid gains focus, the category dropdown is reloaded and the ItemID list is
    ''' reset to services.
    ''' </summary>
    Private Sub jsgxPurchaseDetails_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxPurchaseDetails.Enter
        ' Find all the Item Categories and populate them into the grid's Dropdown list for "category" column
        App.DataManager.FillPurchaseCategories(dsAppointmentBook)
        jsgxPurchaseDetails.DropDowns("PurchaseCategory").SetDataBinding(dsAppointmentBook, "PurchaseCategories")
        ' Fill the grid's value list for the ItemID column with all the services
        FillServicesValueList()
    End Sub

    ''' <summary>
    ''' Handles a dropdown that closes with a choice made. A new PurchaseType swaps the ItemID list.
    ''' A new ItemID copies the item's list price into UnitPrice and PurchasePrice and recomputes
    ''' the line total. CellUpdated repeats the same steps for edits that are committed to a cell.
    ''' </summary>
    Private Sub jsgxPurchaseDetails_DropDownHide(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.DropDownHideEventArgs) Handles jsgxPurchaseDetails.DropDownHide
        Dim service As AppointmentBook.ServiceListRow
        Dim product As AppointmentBook.ProductListRow
        If e.ValueSelected Then
            Select Case e.Column.Key
                Case "PurchaseType"
                    If jsgxPurchaseDetails.GetValue("PurchaseType") = PurchaseType.Service Then
                        FillServicesValueList()
                    Else
                        FillProductsValueList()
                    End If
                Case "ItemID"
                    If jsgxPurchaseDetails.GetValue("PurchaseType") = PurchaseType.Service Then
                        service = dsAppointmentBook.ServiceList.FindByServiceID(CInt(jsgxPurchaseDetails.GetValue("ItemID")))
                        If Not service Is Nothing Then
                            jsgxPurchaseDetails.SetValue("UnitPrice", service.Price)
                            jsgxPurchaseDetails.SetValue("PurchasePrice", service.Price)
                        End If
                    Else
                        product = dsAppointmentBook.ProductList.FindByProductID(CInt(jsgxPurchaseDetails.GetValue("ItemID")))
                        If Not product Is Nothing Then
                            jsgxPurchaseDetails.SetValue("UnitPrice", product.UnitPrice)
                            jsgxPurchaseDetails.SetValue("PurchasePrice", product.UnitPrice)
                        End If
                    End If
                    CalculatePurchaseDetailTotal()
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Reacts to a committed cell edit in the current line. A type change swaps the item list, an
    ''' item change prices the line, and a quantity or discount change reprices it through
    ''' CalculatePurchaseDetailTotal.
    ''' </summary>
    Private Sub jsgxPurchaseDetails_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgxPurchaseDetails.CellUpdated
        Dim service As AppointmentBook.ServiceListRow
        Dim product As AppointmentBook.ProductListRow
        ' When an Item is selected from the Items dropdown, find the price of that Item and populate the cell for UnitPrice
        Select Case e.Column.Key
            Case "PurchaseType"
                'always update the item list for this type when purchasetype is changed
                If jsgxPurchaseDetails.GetValue("PurchaseType") = PurchaseType.Service Then
                    FillServicesValueList()
                Else
                    FillProductsValueList()
                End If
            ' Choosing an item sets UnitPrice to the list price of one unit and works out the
            ' line's price for its quantity.
            Case "ItemID"
                If jsgxPurchaseDetails.GetValue("PurchaseType") = PurchaseType.Service Then
                    service = dsAppointmentBook.ServiceList.FindByServiceID(CInt(jsgxPurchaseDetails.GetValue("ItemID")))
                    If Not service Is Nothing Then
                        jsgxPurchaseDetails.SetValue("UnitPrice", service.Price)
                        jsgxPurchaseDetails.SetValue("PurchasePrice", service.Price)
                    End If
                Else
                    ' Any type other than Service looks the item up in ProductList. An ID with no
                    ' matching product leaves the prices as they were.
                    product = dsAppointmentBook.ProductList.FindByProductID(CInt(jsgxPurchaseDetails.GetValue("ItemID")))
                    If Not product Is Nothing Then
                        jsgxPurchaseDetails.SetValue("UnitPrice", product.UnitPrice)
                        jsgxPurchaseDetails.SetValue("PurchasePrice", product.UnitPrice)
                    End If
                End If
                CalculatePurchaseDetailTotal()
                'if quantity or a discount is changed, recalculate the purchase price
            Case "Quantity", "DiscountID"
                CalculatePurchaseDetailTotal()
        End Select
    End Sub
    ''' <summary>
    ''' Adding, deleting or committing a line changes the subtotal, so the sale totals are
    ''' recomputed.
    ''' </summary>
    Private Sub jsgxPurchaseDetails_RecordChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxPurchaseDetails.RecordAdded, jsgxPurchaseDetails.RecordsDeleted, jsgxPurchaseDetails.RecordUpdated
        CalculateTotals()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, with No as the default button. When the main window's active view is
    ''' a SalesView, pending edits are dropped and that view deletes the sale by PurchaseID.
    ''' Otherwise the row is marked deleted and saved through DataManager, and the form stays open
    ''' if that save returns False. Any exception is shown in a message box, and the form stays
    ''' open.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you want to delete this Sale?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then Exit Sub
        Try
            If TypeOf App.MainForm.ActiveView Is SalesView Then
                mDataRow.CancelEdit()
                App.MainForm.ActiveView.Delete(mDataRow("PurchaseID"))
            Else
                mDataRow.Delete()
                If Not App.DataManager.UpdatePurchase(mDataRow) Then
                    Exit Sub
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' CancelEdit drops uncommitted changes to the purchase row before the form closes.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        mDataRow.CancelEdit()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the sale in this order: required fields, pending grid edits, the purchase row itself,
    ''' then the database. A failed grid commit returns focus to the grid, and a failed save keeps
    ''' the form open. Only after the save does it flag a linked appointment and open the cash
    ''' drawer.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If Not ValidatedRequiredFields() Then Exit Sub
        Try
            If Not mDataRow Is Nothing Then
                If Not jsgxPurchaseDetails.UpdateData Then
                    jsgxPurchaseDetails.Focus()
                    Exit Sub
                End If
                ' EndEdit commits the header controls' changes to the row, so UpdatePurchase sees
                ' them.
                mDataRow.EndEdit()
                ' Update the database
                If Not UpdatePurchase() Then Exit Sub
            End If

            If Not mAppointment Is Nothing Then
                ' The sale is recorded against the appointment both in the database and in the
                ' appointment's own data row.
                App.DataManager.UpdateAppointmentSale(CLng(mAppointment.GetValue("AppointmentID")))
                CType(mAppointment.DataRow, DataRowView).Row("SaleDone") = True
            End If
            ' A missing HasCashDrawer setting converts to False, so no drawer is opened.
            If Convert.ToBoolean(Configuration.ConfigurationSettings.AppSettings("HasCashDrawer")) = True Then
                OpenCashDrawer()
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Copies a customer's address fields into the text boxes, showing null fields as empty, and
    ''' writes the customer's ID into the purchase row with binding suspended. A Nothing customer
    ''' leaves the form and the row unchanged.
    ''' </summary>
    Private Sub FillCustomerData(ByVal customer As AppointmentBook.CustomersRow)
        If Not customer Is Nothing Then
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
            BindingContext(mDataRow).SuspendBinding()
            Dim purchase As AppointmentBook.PurchasesRow = CType(mDataRow.Row, AppointmentBook.PurchasesRow)
            purchase.Item("CustomerID") = customer.Item("CustomerID")
            BindingContext(mDataRow).ResumeBinding()
        End If
    End Sub

    ''' <summary>
    ''' Looks the customer up only when the text differs from the text on entry, which
    ''' jsmcCustomerID_Enter keeps in Tag. An ID with no matching customer shows a message and
    ''' cancels validation, so focus stays on the box. An empty box passes.
    ''' </summary>
    Private Sub jsmcCustomerID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsmcCustomerID.Validating
        If jsmcCustomerID.Text.Length > 0 Then
            If jsmcCustomerID.Text = jsmcCustomerID.Tag Then Exit Sub
            ' Populate the customer's data
            Dim customer As AppointmentBook.CustomersRow = App.DataManager.GetCustomerRow(CStr(jsmcCustomerID.Value))
            If customer Is Nothing Then
                MessageBox.Show("Customer with ID = '" & jsmcCustomerID.Text & "' does not exist.", "AppointmentBook")
                e.Cancel = True
            Else
                FillCustomerData(customer)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the text on entry so that Validating can skip IDs that were not changed.
    ''' </summary>
    Private Sub jsmcCustomerID_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsmcCustomerID.Enter
        jsmcCustomerID.Tag = jsmcCustomerID.Text
    End Sub
    ''' <summary>
    ''' Prices the grid's current line. Quantity times UnitPrice, less any discount, goes into
    ''' PurchasePrice, and that cell's value is then copied into DetailTotal. With a 10 percent
    ''' discount, 2 × 25.00 gives 45.00 in both cells. If reading the price back fails, DetailTotal
    ''' is set to 0.
    ''' </summary>
    Private Sub CalculatePurchaseDetailTotal()
        Dim row As Janus.Windows.GridEX.GridEXRow = jsgxPurchaseDetails.GetRow
        Try
            Dim price As Decimal
            Try
                ' The line price is Quantity × UnitPrice before the discount, so 2 × 25.00 gives
                ' 50.00. A line with no discount keeps that price. Any failure here, such as an
                ' empty quantity, sets PurchasePrice to 0.
                price = jsgxPurchaseDetails.GetValue("Quantity") * jsgxPurchaseDetails.GetValue("UnitPrice")
                If Not IsDBNull(jsgxPurchaseDetails.GetValue("DiscountID")) Then price = ApplyDiscount(CInt(jsgxPurchaseDetails.GetValue("DiscountID")), price)
                jsgxPurchaseDetails.SetValue("PurchasePrice", price)
            Catch
                jsgxPurchaseDetails.SetValue("PurchasePrice", 0)
            End Try
            ' DetailTotal is read from the cell rather than from price, so it also picks up the 0
            ' written by the inner Catch.
            Dim Total As Decimal = CSng(row.Cells("PurchasePrice").Value)
            jsgxPurchaseDetails.SetValue("DetailTotal", Total)
        Catch
            jsgxPurchaseDetails.SetValue("DetailTotal", 0)
        End Try
    End Sub
    ''' <summary>
    ''' A changed freight amount changes the total, so the total is recomputed once the box
    ''' validates.
    ''' </summary>
    Private Sub txtFreight_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFreight.Validated
        CalculateTotals()
    End Sub

    ''' <summary>
    ''' Runs when the pay-method list closes or validates. A method value of 1 enables the
    ''' cash-tendered and change boxes and moves focus there. Any other value clears and disables
    ''' them and moves focus to the total. In both cases the sale is marked Paid, and any exception
    ''' here is ignored.
    ''' </summary>
    Private Sub jsmcPayMethod_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jsmcPayMethod.CloseUp, jsmcPayMethod.Validated
        Try
            If jsmcPayMethod.Value = 1 Then
                txtCashTendered.Enabled = True
                txtChange.Enabled = True
                txtCashTendered.Focus()
            Else
                txtCashTendered.Clear()
                txtChange.Clear()
                txtCashTendered.Enabled = False
                txtChange.Enabled = False
                txtTotal.Focus()
            End If
            mDataRow("Paid") = True
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the result of DataManager.UpdatePurchase for the current row; btnUpdate treats False
    ''' as a reason to keep the form open.
    ''' </summary>
    Private Function UpdatePurchase() As Boolean
        ' POST CHANGES to database. Update data to the Purchase table
        If Not App.DataManager.UpdatePurchase(mDataRow) Then
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Looks the discount up in the Discounts table loaded by SetBindings and applies it to the
    ''' amount.
    ''' </summary>
    Private Function ApplyDiscount(ByVal discountID As Integer, ByVal Amount As Decimal) As Decimal
        Dim discount As AppointmentBook.DiscountsRow = dsAppointmentBook.Discounts.FindByDiscountID(discountID)
        If Not discount Is Nothing Then
            ' For "P" the Rate is a fraction taken off the amount, so 50.00 at 0.1 gives 45.00.
            ' For "S" the Rate is subtracted, so 50.00 less 5 gives 45.00. Any other CalcType
            ' leaves the amount undiscounted.
            Select Case discount.CalcType
                Case "P"    ' Percentage
                    ' The arithmetic is done in Double and converted back to Decimal, so results
                    ' carry Double rounding.
                    Return CType(CType(Amount, Double) * (1 - discount.Rate), Decimal)
                Case "S"    ' Subtraction
                    Return CType(CType(Amount, Double) - discount.Rate, Decimal)
                Case Else
                    Return Amount
            End Select
        Else
            ' An unknown DiscountID leaves the amount undiscounted.
            Return Amount
        End If
    End Function

    ''' <summary>
    ''' After validation, reloads the customers table and fills the customer fields from the row's
    ''' CustomerID, falling back to the list's value when the row has none.
    ''' </summary>
    Private Sub jsmcCustomerID_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsmcCustomerID.Validated
        Dim customer As AppointmentBook.CustomersRow
        Dim customerID As String = ""
        App.DataManager.FillCustomers(dsAppointmentBook)
        If Not Convert.IsDBNull(mDataRow("CustomerID")) Then
            customerID = mDataRow("CustomerID")
        ElseIf Not Convert.IsDBNull(jsmcCustomerID.Value) Then
            customerID = jsmcCustomerID.Value
        End If
        customer = dsAppointmentBook.Customers.FindByCustomerID(customerID)
        FillCustomerData(customer)
    End Sub
    ''' <summary>
    ''' Checks the customer, employee and sale date by their text. Each empty one gets an
    ''' ErrProvider message, and each filled one has its mark cleared. All three are checked even
    ''' after one fails, so every missing field is flagged at once. If an exception occurs, a
    ''' message is shown and the function returns False by default.
    ''' </summary>
    Private Function ValidatedRequiredFields() As Boolean
        ' Returns TRUE if the required fields are filled, required fields are:
        ' Customer, Employee and Sale Date
        Dim bValid As Boolean = True
        Try

            Dim Customer As String = jsmcCustomerID.Text
            Dim Employee As String = jsmcEmployeeID.Text
            Dim SaleDate As String = jsdtSaleDate.Text

            If Customer = String.Empty Then
                bValid = False
                ErrProvider.SetError(jsmcCustomerID, "Please select a customer")
            Else
                ErrProvider.SetError(jsmcCustomerID, "")
            End If
            If Employee = String.Empty Then
                bValid = False
                ErrProvider.SetError(jsmcEmployeeID, "Please select an employee")
            Else
                ErrProvider.SetError(jsmcEmployeeID, "")
            End If
            If SaleDate = String.Empty Then
                bValid = False
                ErrProvider.SetError(jsdtSaleDate, "Please select a Sale Date")
            Else
                ErrProvider.SetError(jsdtSaleDate, "")
            End If
            Return bValid
        Catch ex As Exception
            MessageBox.Show("One or more fields has no or invalid data. Required fields are " & vbCrLf & _
              "the CustomerID and the customer's first name.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
    ''' <summary>
    ''' Works out change as cash tendered minus the total shown, for example 50 tendered against
    ''' 45.00 gives 5.00, then reformats the tendered amount as currency. Text that can't be
    ''' converted clears the box and leaves the change as it was.
    ''' </summary>
    Private Sub txtCashTendered_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCashTendered.Validated
        Dim cashTendered As Decimal
        Try
            Dim total As Decimal
            Dim change As Decimal

            cashTendered = CType(txtCashTendered.Text, Decimal)
            total = CType(txtTotal.Text, Decimal)

            change = cashTendered - total
            txtChange.Text = Format(change, "c")

            txtCashTendered.Text = Format(cashTendered, "c")
        Catch
            cashTendered = 0.0
            txtCashTendered.Clear()
        End Try
    End Sub
#Region "Comboboxes Fill Routines"
    ''' <summary>
    ''' Reads every service's ID and name from the database, in name order, into a throwaway DataSet
    ''' and makes them the ItemID column's dropdown, so cells store ServiceID but show the name.
    ''' FillProductsValueList fills the same column, so whichever ran last decides which names the
    ''' column shows.
    ''' </summary>
    Private Sub FillServicesValueList()
        Dim sSQL As String
        sSQL = "SELECT ServiceID, Name FROM ServiceList ORDER BY Name"
        Dim da As New OleDbDataAdapter(sSQL, App.DataManager.ApptBookConnection)
        Dim ds As New DataSet()
        ' fill the dataset
        da.Fill(ds, "Services")
        Dim col As Janus.Windows.GridEX.GridEXColumn = jsgxPurchaseDetails.RootTable.Columns("ItemID")
        col.HasValueList = True
        Dim valueList As Janus.Windows.GridEX.GridEXValueListItemCollection = col.ValueList
        valueList.PopulateValueList(ds.Tables("Services").DefaultView, "ServiceID", "Name")
        ds.Dispose()
        da.Dispose()
        col.EditType = Janus.Windows.GridEX.EditType.DropDownList
        ' Sorting and grouping on ItemID use the shown names instead of the stored IDs.
        col.CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text
        col.DefaultGroupInterval = Janus.Windows.GridEX.GroupInterval.Text
    End Sub
    ''' <summary>
    ''' Works like FillServicesValueList but uses ProductID and product names, replacing the
    ''' services in the ItemID column.
    ''' </summary>
    Private Sub FillProductsValueList()
        Dim sSQL As String
        sSQL = "SELECT ProductID, Name FROM ProductList ORDER BY Name"
        Dim da As New OleDbDataAdapter(sSQL, App.DataManager.ApptBookConnection)
        Dim ds As New DataSet()
        ' fill the dataset
        da.Fill(ds, "Products")
        Dim col As Janus.Windows.GridEX.GridEXColumn = jsgxPurchaseDetails.RootTable.Columns("ItemID")
        col.HasValueList = True
        Dim valueList As Janus.Windows.GridEX.GridEXValueListItemCollection = col.ValueList
        valueList.PopulateValueList(ds.Tables("Products").DefaultView, "ProductID", "Name")
        ds.Dispose()
        da.Dispose()
        col.EditType = Janus.Windows.GridEX.EditType.DropDownList
        col.CompareTarget = Janus.Windows.GridEX.ColumnCompareTarget.Text
        col.DefaultGroupInterval = Janus.Windows.GridEX.GroupInterval.Text
    End Sub
#End Region
    '---------------------------------------------------------------
    ' Methods to send BYTES on the COM port according to the file.config
    '---------------------------------------------------------------
    Private Sub OpenCashDrawer()
        ' Opens the line through LineTerm. When it opens, the Trigger setting is converted to an
        ' integer and sent as the single character with that code, and the line is then closed. A
        ' failure while sending is ignored.
        Dim LineTerm As New Cyrivik.AppointmentBook.LineTerm
        Dim trigger As String
        If LineTerm.Open Then
            System.Diagnostics.Debug.WriteLine("COM PORT OPEN")
            trigger = Configuration.ConfigurationSettings.AppSettings("Trigger")
            Try
                LineTerm.TransactCommand(Chr(CInt(trigger)))
            Catch ex As Exception
            End Try
            LineTerm.Close()
        End If
        System.Diagnostics.Debug.WriteLine("COM PORT CLOSED")
    End Sub
End Class
