' Loads and saves the appointment book's services, shippers, orders, purchases and appointments
' between the typed AppointmentBook dataset and the database through OleDb adapters, and builds
' the views the main form shows. Table-wide Update methods save a whole dataset table and accept
' it. Single-row Update methods save one row and copy the saved values into the active view's
' dataset when that view shows the same table; for orders and purchases they then save the row's
' child details. RowUpdated handlers write each new autonumber key into the inserted row, so ids
' are in place before rows are copied, merged or their children saved. Most fills and saves catch
' their own errors, show them in a message box and return False.
Imports System.Data.OleDb

Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

    ' Services
    Public Function UpdateServices(ByVal ds As AppointmentBook) As Boolean
        Try
            ' GetChanges returns Nothing when the table has no added, modified or deleted rows, so
            ' a table with nothing to save returns True without touching the database.
            If ds.Services.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so the ids set in RowUpdated land in ds in place.
            ' Only this table is accepted; pending edits in other tables stay to be saved.
            daServices.Update(ds.Services)
            ' Reached only when Update succeeded; a failure jumps to the Catch, which reports it
            ' and returns False, and this AcceptChanges is skipped.
            ds.Services.AcceptChanges()
            Return True
        Catch ex As Exception
            ' Errors are shown to the user here rather than thrown, so callers learn of a failure
            ' only through the False result.
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Public Function UpdateService(ByVal dataRow As DataRowView) As Boolean
        Try
            ' A row with no pending change returns True at once, so an unedited row sends nothing
            ' to the database.
            If dataRow.Row.RowState = DataRowState.Unchanged Then Return True
            ' Wrapping the single row in an array makes the adapter save only this row, leaving
            ' other pending rows of the same table as they are.
            Dim rows() As DataRow = New DataRow() {dataRow.Row}
            ' Update this record.
            daServices.Update(rows)
            ' After Update an inserted or edited row is Unchanged and carries its saved values,
            ' including a new ServiceID, while a deleted row is Detached; only a surviving row is
            ' copied into the active view's dataset.
            If TypeOf App.MainForm.ActiveView Is ServicesView Then
                ' Update the source view if needed.
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    ' LoadDataRow with True finds the view's row by primary key and overwrites it,
                    ' or adds it if absent, then accepts it, so the view shows the saved values
                    ' without a refill. Example: saving service 12 from its own row replaces row
                    ' 12 in the open ServicesView.
                    App.MainForm.ActiveView.DataSet.Services.LoadDataRow(rows(0).ItemArray, True)
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Sub EditService(ByVal dataRow As DataRowView)
        Dim frm As New frmServices
        frm.Edit(dataRow)
    End Sub

    ' Service List
    Private Sub daServices_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) Handles daServices.RowUpdated
        ' Runs after the adapter sends each row. For an insert it asks the database for the
        ' autonumber just made and writes it into ServiceID, replacing the temporary key; updates
        ' and deletes leave the row as it is.
        Dim newServiceID As Integer = 0
        If e.StatementType = StatementType.Insert Then
            ' @@IDENTITY is kept per connection, so the value matches this insert only when the
            ' adapter's insert ran on ApptBookConnection; the command does not open that
            ' connection itself.
            Dim IDcmd As New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newServiceID = CInt(IDcmd.ExecuteScalar())
            e.Row("ServiceID") = newServiceID
            IDcmd.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' As a Sub, this shows a fill error but gives the caller no result to check.
    ''' </summary>
    Public Sub FillServiceList(ByVal ds As AppointmentBook)
        Try
            daServiceList.Fill(ds.ServiceList)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ' SHIPPERS
    Public Function FillShippers(ByVal ds As AppointmentBook) As Boolean
        Try
            ' Fill appends rows, or refreshes existing ones by primary key when the table has one,
            ' so filling twice does not duplicate keyed rows.
            daShippers.Fill(ds.Shippers)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Public Function UpdateShippers(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.Shippers.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so a new shipper takes its database key in place
            ' (a merged copy would come in beside the row with the temporary key).
            daShippers.Update(ds.Shippers)
            ds.Shippers.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    Private Sub daShippers_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) Handles daShippers.RowUpdated
        Dim newShipperID As Integer = 0
        If e.StatementType = StatementType.Insert Then
            Dim IDcmd As New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            ' Same key write-back as for services, into ShipperID.
            newShipperID = CInt(IDcmd.ExecuteScalar)
            e.Row("ShipperID") = newShipperID
            IDcmd.Dispose()
        End If
    End Sub

    '--------------------------
    ' TABELLA ORDERS
    '--------------------------

    Public Function FillOrders(ByVal ds As AppointmentBook) As Boolean
        Try
            daOrders.Fill(ds.Orders)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''//--->> Update Orders Table <<--<<
    Public Function UpdateOrders(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.Orders.GetChanges() Is Nothing Then Return True
            ' The same in-place save applies: a new order takes its id in ds, and its loaded
            ' detail rows follow it through the relation. The details' own changes stay pending.
            daOrders.Update(ds.Orders)
            ds.Orders.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ' Update the current row of the view, including Order Details child rows.
    Public Function UpdateOrder(ByVal dataRow As DataRowView) As Boolean
        Try
            ' Try to update the orders table.
            Dim rows() As DataRow = New DataRow() {dataRow.Row}
            ' Unlike UpdateService there is no Unchanged check, so the details below are still
            ' saved when the order row itself has no change; Update just sends nothing for that
            ' row.
            daOrders.Update(rows)
            ' update the opener view
            If TypeOf App.MainForm.ActiveView Is OrdersView Then
                ' Update the source view if needed.
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    ' Only the order row is copied into the view's dataset; its details are not.
                    App.MainForm.ActiveView.DataSet.Orders.LoadDataRow(rows(0).ItemArray, True)
                End If
            End If
            ' Try to update the related order details table.
            Dim childView As DataView = dataRow.CreateChildView("OrdersOrderDetails")
            ' With no detail rows this ReDim gives an empty array, and Update sends nothing. The
            ' child view also holds the detail rows deleted from this order, so they are deleted.
            childView.RowStateFilter = DataViewRowState.CurrentRows Or DataViewRowState.Deleted
            ' For 3 detail rows ReDim gives indices 0 to 2, and the loop fills them in view order.
            ReDim rows(childView.Count - 1)
            Dim i As Integer
            For i = 0 To childView.Count - 1
                rows(i) = childView(i).Row
            Next
            ' The order is saved before its details, so a new order's OrderID is already in its
            ' detail rows when they are inserted; saving the details first would send them with
            ' the temporary key.
            daOrderDetails.Update(rows)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function CreateOrdersView() As IView
        ' Each call builds a new view and calls LoadData before returning it, so every call gives
        ' a separate, filled view.
        Dim view As New OrdersView()
        view.LoadData()
        Return view
    End Function

    Public Sub EditOrder(ByVal dataRow As DataRowView)
        Dim frm As New frmOrders
        frm.Edit(dataRow)
    End Sub

    Private Sub daOrders_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) Handles daOrders.RowUpdated
        Dim newOrderID As Integer = 0
        If e.StatementType = StatementType.Insert Then
            Dim IDcmd As New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newOrderID = CInt(IDcmd.ExecuteScalar)
            ' Writes the new autonumber into OrderID, from where it passes to loaded detail rows
            ' through the relation.
            e.Row("OrderID") = newOrderID
            IDcmd.Dispose()
        End If
    End Sub

    Public Function FillOrderDetails(ByVal ds As AppointmentBook) As Boolean
        Try
            ' Loads every detail row, unlike the overload below, which loads the rows of one
            ' order.
            daOrderDetails.Fill(ds.Order_Details)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function FillOrderDetails(ByVal orderID As Integer, ByVal ds As AppointmentBook) As Boolean
        Try
            ' Crea il comando che seleziona soltanto i record associati ad un ordine specifico.
            Dim cmd As New OleDbCommand("SELECT OrderID, ProductID, Quantity, UnitPrice, Discount " & _
            "FROM [Order Details] WHERE OrderID = ?")
            ' OleDb binds parameters by position, not by name, so the single ? takes orderID
            ' whatever name is given here.
            cmd.Parameters.AddWithValue("OrderID", orderID)
            cmd.Connection = ApptBookConnection
            ' The adapter is built only for this read; Fill opens the connection if it is closed,
            ' closes it again afterwards, and adds or refreshes rows in ds.Order_Details beside
            ' any already loaded.
            Dim da As New OleDbDataAdapter(cmd)
            da.Fill(ds.Order_Details)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdateOrderDetails(ByVal ds As AppointmentBook) As Boolean
        Try
            ' GetChanges copies only the added, modified and deleted rows into a separate table,
            ' and that copy is what gets saved.
            Dim changes As DataTable = ds.Order_Details.GetChanges()
            If changes Is Nothing Then Return True
            daOrderDetails.Update(changes)
            ' Order details have no autonumber key, so the saved copy is merged back by key.
            ds.Order_Details.AcceptChanges()
            ' Merge matches each row of the saved copy to its ds row by primary key and writes the
            ' copy's values over it.
            ds.Merge(changes)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ' PURCHASES
    Public Function FillPurchases(ByVal ds As AppointmentBook) As Boolean
        Try
            daPurchases.Fill(ds.Purchases)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdatePurchases(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.Purchases.GetChanges() Is Nothing Then Return True
            ' The same in-place save as for services applies to purchases.
            daPurchases.Update(ds.Purchases)
            ds.Purchases.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdatePurchase(ByVal dataRow As DataRowView) As Boolean
        Try
            ' Try to update the purchases table.
            Dim rows() As DataRow = New DataRow() {dataRow.Row}
            ' As in UpdateOrder, the purchase row is saved before its details so a new PurchaseID
            ' is set before the details are sent.
            daPurchases.Update(rows)
            ' Purchases are shown in SalesView, so that is the view type checked here.
            If TypeOf App.MainForm.ActiveView Is SalesView Then
                ' Update the source view if needed.
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    App.MainForm.ActiveView.DataSet.Purchases.LoadDataRow(rows(0).ItemArray, True)
                End If
            End If
            ' Try to update the related purchase details table.
            Dim cView As DataView = dataRow.CreateChildView("PurchasesPurchaseDetails")
            ' As with order details, no child rows gives an empty array, and deleted child rows
            ' are in the view.
            cView.RowStateFilter = DataViewRowState.CurrentRows Or DataViewRowState.Deleted
            ' For 3 child rows ReDim gives indices 0 to 2; the loop fills them and checks each for
            ' a stock change.
            ReDim rows(cView.Count - 1)
            Dim i As Integer
            For i = 0 To cView.Count - 1
                rows(i) = cView(i).Row
                ' Each new detail row with PurchaseType 2 goes through UpdateStock with its ItemID and
                ' Quantity before the details are saved.
                If rows(i).RowState = DataRowState.Added AndAlso rows(i)("PurchaseType") = 2 Then
                    ' Only rows in the Added state count, so edited or deleted detail rows leave
                    ' the stock as it is. Example: a new row with PurchaseType 2, ItemID 7 and
                    ' Quantity 3 lowers UnitsInStock of product 7 by 3.
                    UpdateStock(CInt(rows(i)("ItemID")), CInt(rows(i)("Quantity")))
                End If

            Next
            ' All detail rows, including those that changed the stock, are saved together here
            ' after the loop.
            daPurchaseDetails.Update(rows)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Subtracts a quantity from one product's stock directly in the database, using the detail's
    ''' ItemID as the ProductID. Nothing is caught here, so a failure throws into UpdatePurchase's
    ''' Catch before the details are saved.
    ''' </summary>
    Private Sub UpdateStock(ByVal ItemID As Integer, ByVal quantity As Integer)
        Dim cmd As New OleDbCommand("UPDATE Products SET UnitsInStock = UnitsInStock - ? WHERE ProductID = ?", ApptBookConnection)
        ' Parameters bind by position: quantity fills the first ? and ItemID the second, so
        ' swapping these two Add calls would swap the amount and the product. Example: stock 10
        ' with quantity 3 becomes 7.
        cmd.Parameters.Add("Quantity", quantity)
        cmd.Parameters.Add("ProductID", ItemID)
        ' The connection is opened when needed but not closed here, so it stays open after the
        ' call.
        If Not (ApptBookConnection.State = ConnectionState.Open) Then ApptBookConnection.Open()
        cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Sub

    Public Function CreateSalesView() As IView
        Dim view As New SalesView
        view.LoadData()
        Return view
    End Function

    Public Sub EditPurchase(ByVal dataRow As DataRowView)
        Dim frm As New frmSales()
        frm.Edit(dataRow)
    End Sub

    Private Sub daPurchases_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) Handles daPurchases.RowUpdated
        Dim newPurchaseID As Integer = 0
        If e.StatementType = StatementType.Insert Then
            Dim IDcmd As New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            ' Same key write-back as for orders, into PurchaseID, before the purchase's details
            ' are saved.
            newPurchaseID = CInt(IDcmd.ExecuteScalar)
            e.Row("PurchaseID") = newPurchaseID
            IDcmd.Dispose()
        End If
    End Sub
    Public Function FillPurchaseDetails(ByVal ds As AppointmentBook) As Boolean
        Try
            daPurchaseDetails.Fill(ds.PurchaseDetails)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function FillPurchaseDetails(ByVal purchaseID As Integer, ByVal ds As AppointmentBook) As Boolean
        Try
            ' Create command to select only records and columns, related to a specified purchase.
            Dim cmd As New OleDbCommand("SELECT PurchaseID, PurchaseType, ItemID, Quantity, UnitPrice, PurchasePrice, DiscountID " & _
            "FROM [PurchaseDetails] WHERE PurchaseID = ?")
            ' The single ? is bound by position as in FillOrderDetails; the columns read include
            ' PurchaseType, ItemID and Quantity, which UpdatePurchase reads for the stock change.
            cmd.Parameters.AddWithValue("PurchaseID", purchaseID)
            cmd.Connection = ApptBookConnection
            Dim da As New OleDbDataAdapter(cmd)
            da.Fill(ds.PurchaseDetails)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdatePurchaseDetails(ByVal ds As AppointmentBook) As Boolean
        Try
            ' Only the pending rows are copied and saved, as for order details.
            Dim changes As DataTable = ds.PurchaseDetails.GetChanges()
            If changes Is Nothing Then Return True
            daPurchaseDetails.Update(changes)
            ' As with order details, the saved copy is merged back by key.
            ds.PurchaseDetails.AcceptChanges()
            ' Each saved row is written back over its ds row by primary key.
            ds.Merge(changes)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Like FillServiceList, a Sub that reports a failure only on screen.
    ''' </summary>
    Public Sub FillPurchaseCategories(ByVal ds As AppointmentBook)
        Try
            daPurchaseCategories.Fill(ds.PurchaseCategories)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Sub FillPayMethods(ByVal ds As AppointmentBook)
        Try
            daPayMethods.Fill(ds.PaymentMethods)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reads into a new AppointmentBook of its own, so the returned row belongs to no caller's
    ''' dataset and edits to it are not saved through the shared tables. Nothing is caught here, so
    ''' database errors pass to the caller.
    ''' </summary>
    Public Function GetProductRow(ByVal productID As String) As AppointmentBook.ProductsRow
        Dim cmd As New OleDbCommand("SELECT * FROM Products WHERE productID = ?", ApptBookConnection)
        ' If replaces a Nothing id with String.Empty, so the parameter always has a value.
        cmd.Parameters.AddWithValue("productID", If(productID, String.Empty))
        Dim da As New OleDbDataAdapter(cmd)
        Dim ds As New AppointmentBook
        da.Fill(ds.Products)
        ' Exactly one row is needed: no match and two or more matches both return Nothing.
        If ds.Products.Count = 1 Then
            Return ds.Products.Item(0)
        Else : Return Nothing
        End If

    End Function



    '------------------------
    ' APPUNTAMENTI
    '------------------------
    ' APPOINTMENTS
    Public Function FillAppointments(ByVal ds As AppointmentBook) As Boolean
        Try
            daAppointments.Fill(ds.Appointments)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdateAppointments(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.Appointments.GetChanges() Is Nothing Then Return True
            ' The same in-place save as for services applies to appointments.
            daAppointments.Update(ds.Appointments)
            ds.Appointments.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdateAppointment(ByVal dataRow As DataRowView) As Boolean
        Try
            ' Update the current record only if has changes.
            If dataRow.Row.RowState = DataRowState.Unchanged Then Return True
            ' Update this record.
            Dim rows() As DataRow = New DataRow() {dataRow.Row}
            ' Same single-row save as UpdateService; the saved row is copied when either a
            ' ScheduleView or a TimeLineView is active.
            daAppointments.Update(rows)
            If TypeOf App.MainForm.ActiveView Is ScheduleView OrElse _
            TypeOf App.MainForm.ActiveView Is TimeLineView Then
                ' Update the source view if needed.
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    App.MainForm.ActiveView.DataSet.Appointments.LoadDataRow(rows(0).ItemArray, True)
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Private Sub daAppointments_RowUpdated(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) Handles daAppointments.RowUpdated
        Dim newAppointmentID As Integer = 0
        If e.StatementType = StatementType.Insert Then
            Dim IDcmd As New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newAppointmentID = CInt(IDcmd.ExecuteScalar)
            ' Same key write-back as for services, into AppointmentID.
            e.Row("AppointmentID") = newAppointmentID
            IDcmd.Dispose()
        End If
    End Sub

    Public Sub EditAppointment(ByVal dataRow As DataRowView)
        Dim frm As New frmAppointments
        frm.Edit(dataRow)
    End Sub


    Public Sub UpdateAppointmentSale(ByVal appointmentID As Long)
        ' Sets SaleDone in the database only; no AppointmentBook row is changed, so a loaded
        ' appointment keeps its old SaleDone until its table is filled again.
        Dim cmd As New OleDbCommand("UPDATE Appointments SET SaleDone = True WHERE (AppointmentID = ?)")
        Try
            cmd.Parameters.Add("AppointmentID", appointmentID)
            ' As in UpdateStock, the connection is opened if needed and left open afterwards.
            If Not (ApptBookConnection.State = ConnectionState.Open) Then ApptBookConnection.Open()
            cmd.Connection = ApptBookConnection
            cmd.ExecuteNonQuery()

        Catch
            ' A failure shows a warning and the Sub returns nothing, so the caller cannot tell
            ' whether the flag was set; Err.Description holds the message of the caught error.
            MessageBox.Show("Unable to update Appointment Record for the sale." & vbNewLine & Err.Description, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End Try
        ' Placed after the Try block so the command is disposed whether the update worked or
        ' failed.
        cmd.Dispose()
    End Sub

    ' POSTCODES
    Public Function FillPostcodeList(ByVal ds As AppointmentBook) As Boolean
        Try
            daPostCodes.Fill(ds.PostcodeList)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ' BUSINESS
    Public Function FillBusinessInfo(ByVal ds As AppointmentBook) As Boolean
        Try
            daBusinessInfo.Fill(ds.Business)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ' CATALOG VIEW CREATIONS
    Public Function CreateScheduleView() As IView
        ' Like the other Create methods, builds a new view and loads its data before returning it.
        Dim view As New ScheduleView()
        view.LoadData()
        Return view
    End Function
    Public Function CreateTimelineView() As IView
        Dim view As New TimeLineView()
        view.LoadData()
        Return view
    End Function
    Public Function CreateDashboardView() As IView
        Dim view As New DashBoard()
        view.LoadData()
        Return view
    End Function

    Public Function CreateServicesView() As IView
        Dim view As New ServicesView()
        view.LoadData()
        Return view
    End Function

    Public Function CreateReportView() As IView
        ' Unlike the other Create methods, LoadData is not called here, so the reports view is
        ' returned without loading data.
        Dim view As New ReportsView()
        Return view
    End Function

    ' VIEW CREATIONS
    Public Function CreateView(ByVal catalogType As CatalogType) As IView
        ' Home and both catalog groups open the dashboard. A catalogType that matches no Case
        ' leaves the Select, and the function then returns Nothing, so callers must be ready for a
        ' Nothing view.
        Select Case catalogType
            Case catalogType.Home, catalogType.CatalogGroup1, catalogType.CatalogGroup2
                Return CreateDashboardView()
            Case catalogType.Customer
                Return CreateCustomersView()
            Case catalogType.Employee
                Return CreateEmployeesView()
            Case catalogType.Schedule
                Return CreateScheduleView()
            Case catalogType.Supplier
                Return CreateSuppliersView()
            Case catalogType.Product
                Return CreateProductsView()
            Case catalogType.Order
                Return CreateOrdersView()
            Case catalogType.TimeLine
                Return CreateTimelineView()
            Case catalogType.Service
                Return CreateServicesView()
            Case catalogType.Sale
                Return CreateSalesView()
            Case catalogType.Report
                Return CreateReportView()
        End Select
    End Function

End Class
