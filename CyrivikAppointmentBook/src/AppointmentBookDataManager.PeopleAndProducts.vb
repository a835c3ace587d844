' Loads and saves the people and product tables of the AppointmentBook dataset: customers,
' suppliers, employees, product categories, products, discounts and services, plus a customer's
' history, orders and order details. Fill methods read from the class's adapters, or from commands
' built on the spot, into the caller's dataset. Table-wide Update methods send pending edits and
' then accept them. Single-row Update methods save one bound row and copy it into the active
' view's dataset. After each insert, the RowUpdated handlers write the new database key back into
' the inserted row.
Imports System.Data.OleDb

Partial Public Class AppointmentBookDataManager
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

#End Region

    Private Sub Initialize()
        ' Every command built below runs on ApptBookConnection, so they reach the database named
        ' by App.ConnectionString only after this assignment has run.
        ApptBookConnection.ConnectionString = App.ConnectionString
    End Sub

#Region "Customers"

    ''' <summary>
    ''' Any failure is shown in a message box and reported as False rather than thrown; every Fill
    ''' and Update method here with a Boolean result follows this pattern.
    ''' </summary>
    Public Function FillCustomers(ByVal ds As AppointmentBook) As Boolean
        Try
            daCustomers.Fill(ds.Customers)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves a copy holding only the changed customer rows, so whatever the adapter writes lands in
    ''' dt and reaches ds only through the Merge below.
    ''' </summary>
    Public Function UpdateCustomers(ByVal ds As AppointmentBook) As Boolean
        Try
            ' HasChanges covers every table of the dataset, so False means nothing anywhere needs
            ' saving and the database is not touched.
            If ds.HasChanges = False Then Return True
            Dim dt As DataTable = ds.Customers.GetChanges()
            ' Changes only in other tables leave nothing to save here.
            If dt Is Nothing Then Return True
            daCustomers.Update(dt)
            ' Only this table is accepted, so pending edits in other tables stay to be saved. Merge
            ' then copies back what the adapter wrote into the copied rows in dt.
            ds.Customers.AcceptChanges()
            'The errors columns needs to be merged with the dataset
            ds.Merge(dt)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Saves the single customer row behind a bound view and leaves other pending rows of its table
    ''' unsaved. When the main form's active view lists customers, it then copies the saved values
    ''' into that view's dataset.
    ''' </summary>
    Public Function UpdateCustomer(ByVal dataRow As DataRowView) As Boolean
        Try
            ' An unchanged row has nothing to send, so the method returns True without reloading
            ' the view.
            If dataRow.Row.RowState = DataRowState.Unchanged Then Return True
            ' The array overload of Update sends only the rows in the array, here just the edited
            ' row.
            Dim dr() As DataRow = New DataRow() {dataRow.Row}
            daCustomers.Update(dr)
            'If the view being edited currently is the customer view
            'then reload the changes since this is a shared dataset
            If TypeOf App.MainForm.ActiveView Is CustomersView Then
                ' A deleted row leaves its table once saved, so it is Detached here.
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    ' With True, LoadDataRow overwrites the row that has the same primary key or
                    ' adds it when there is none, and leaves it Unchanged, so the view shows no
                    ' pending edit. dr(0) is dataRow.Row itself.
                    App.MainForm.ActiveView.DataSet.Customers.LoadDataRow(dr(0).ItemArray, True)
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The view loads its data before it is returned, so callers receive a view that is already
    ''' filled.
    ''' </summary>
    Public Function CreateCustomersView() As IView
        Dim customerView As New CustomersView
        customerView.LoadData()
        Return customerView
    End Function
    ''' <summary>
    ''' The form is disposed as soon as Edit returns.
    ''' </summary>
    Public Sub EditCustomer(ByVal dataRow As DataRowView)
        Dim edit As New frmCustomers
        edit.Edit(dataRow)
        edit.Dispose()
    End Sub

    ''' <summary>
    ''' Unlike FillCustomers this returns nothing, so a caller cannot tell a failure (shown to the
    ''' user) from success.
    ''' </summary>
    Public Sub FillCustomersList(ByVal ds As AppointmentBook)
        Try
            daCustomerList.Fill(ds.CustomerList)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Reads into a new dataset, so the returned row belongs to that dataset and not to any dataset
    ''' the caller holds. Nothing is caught here, so a database error reaches the caller.
    ''' </summary>
    Public Function GetCustomerRow(ByVal customerID As String) As AppointmentBook.CustomersRow
        Dim cmd As OleDbCommand
        Dim daCustomer As OleDbDataAdapter
        cmd = New OleDbCommand("SELECT * FROM Customers WHERE CustomerID = @Customer", ApptBookConnection)
        ' OleDb binds parameters by their order, so this one value fills the single placeholder in
        ' the query.
        cmd.Parameters.Add("@Customer", customerID)
        daCustomer = New OleDbDataAdapter(cmd)
        Dim ds As New AppointmentBook()
        daCustomer.Fill(ds.Customers)

        'Check for data
        If ds.Customers.Count = 1 Then
            ' Only a single match yields a row; no match, or more than one, gives Nothing, which
            ' callers must check for.
            Return ds.Customers(0)
        Else
            Return Nothing
        End If

    End Function
#Region "Customer History"
    ''' <summary>
    ''' Fill adds to ds.CustomerHistory without removing rows already there, so history left from
    ''' another customer stays unless the caller clears the table.
    ''' </summary>
    Public Function SelectCustomerAppointmentHistory(ByVal customerID As String, ByVal ds As AppointmentBook) As Boolean
        Try
            'Build a history customer appointments command
            Dim apptHistoryCmd As OleDbCommand
            apptHistoryCmd = New OleDbCommand( _
            "SELECT * FROM [CustomerHistory] WHERE CustomerID = @Customer")
            apptHistoryCmd.Connection = ApptBookConnection
            apptHistoryCmd.Parameters.Add("@Customer", customerID)

            'Fill the history info
            Dim apptHistoryDA As OleDbDataAdapter = New OleDbDataAdapter(apptHistoryCmd)
            apptHistoryDA.Fill(ds.CustomerHistory)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' UNION puts the customer's service and product sales together in ds.ServiceSales. Both tables
    ''' must give the same number of columns in matching order, and UNION drops rows that are equal
    ''' in every column.
    ''' </summary>
    Public Function SelectCustomerSalesHistory(ByVal customerID As String, ByVal ds As AppointmentBook) As Boolean
        Try
            Dim salesHistoryCmd As OleDbCommand
            salesHistoryCmd = New OleDbCommand( _
            "SELECT * FROM [ServiceSales] WHERE CustomerID = @Customer UNION " & _
            "SELECT * FROM [ProductSales] WHERE CustomerID = @Customer")
            salesHistoryCmd.Connection = ApptBookConnection
            salesHistoryCmd.Parameters.Add("@Customer", customerID)

            'Fill in all the sales history
            Dim salesHistoryDA As OleDbDataAdapter = New OleDbDataAdapter(salesHistoryCmd)
            salesHistoryDA.Fill(ds.ServiceSales)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills ds.ProductSales from the CustomerProductHistory query. As with the other history
    ''' methods, rows already in the table are kept.
    ''' </summary>
    Public Function SelectCustomerProductHistory(ByVal customerID As String, ByVal ds As AppointmentBook) As Boolean
        Try
            Dim productHistoryCmd As OleDbCommand
            productHistoryCmd = New OleDbCommand( _
            "SELECT * FROM [CustomerProductHistory] WHERE CustomerID = @Customer")
            productHistoryCmd.Connection = ApptBookConnection
            productHistoryCmd.Parameters.Add("@Customer", customerID)

            Dim productHistoryDA As OleDbDataAdapter = New OleDbDataAdapter(productHistoryCmd)
            productHistoryDA.Fill(ds.ProductSales)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Returns one row per order. SubTotal sums UnitPrice*Quantity*(1-Discount) over the order's
    ''' detail lines, and Amount adds Freight. Example: lines of 10×2 with no discount and 5×4 at
    ''' 0.25 give 20+15=35, and a freight of 5 gives an Amount of 40. Inner joins leave out orders
    ''' that have no detail line, shipper or employee.
    ''' </summary>
    Public Sub FillOrdersOfCustomer(ByVal customerID As String, ByVal ds As AppointmentBook)
        Dim cmd As String = "SELECT Orders.OrderID, Orders.CustomerID, " & _
            "[FirstName]+' '+[LastName] AS Employee, Orders.OrderDate, " & _
            "Sum([UnitPrice]*[Quantity]*(1-[Discount])) AS SubTotal, " & _
            "Orders.Freight, [Subtotal]+[Freight] AS Amount, " & _
            "Shippers.CompanyName AS ShipVia, Orders.Paid " & _
            "FROM Employees INNER JOIN ((Shippers INNER JOIN Orders ON " & _
            "Shippers.ShipperID = Orders.ShipVia) INNER JOIN [Order " & _
            "Details] ON Orders.OrderID = [Order Details].OrderID) ON " & _
            "Employees.EmployeeID = Orders.EmployeeID GROUP BY " & _
            "Orders.OrderID, Orders.CustomerID, [FirstName]+' '+[LastName]," & _
            " Orders.OrderDate, Orders.Freight, Shippers.CompanyName, " & _
            "Orders.Paid HAVING(((Orders.CustomerID) = @Customer))"

        Dim orderCmd As OleDbCommand
        orderCmd = New OleDbCommand(cmd, ApptBookConnection)
        orderCmd.Parameters.Add("@Customer", customerID)

        ' There is no Try block here, so a database error reaches the caller instead of a message
        ' box.
        Dim orderDA As OleDbDataAdapter = New OleDbDataAdapter(orderCmd)
        orderDA.Fill(ds.OrdersExtended)
    End Sub

    ''' <summary>
    ''' Returns one row per order line for the customer. Amount is the line total after discount,
    ''' for example 12.50×4×(1-0.1)=45. The inner join to Products leaves out lines whose product is
    ''' missing. Errors are not caught.
    ''' </summary>
    Public Sub FillOrderDetailsOfCustomer(ByVal customerID As String, ByVal ds As AppointmentBook)

        Dim cmd As String = "SELECT [Order Details].OrderID, Orders.OrderDate, " & _
            "Products.ProductName, Products.ProductCategoryID, " & _
            "[Order Details].Quantity, ([Order Details].UnitPrice*" & _
            "[Order Details].Quantity)*(1-[Order Details].Discount) AS Amount, " & _
            "[Order Details].UnitPrice, [Order Details].Discount, Orders.CustomerID " & _
            "FROM Products INNER JOIN (Orders INNER JOIN [Order Details] ON " & _
            "Orders.OrderID = [Order Details].OrderID) ON Products.ProductID = " & _
            "[Order Details].ProductID WHERE Orders.CustomerID = @Customer"

        Dim orderDetailsCmd As OleDbCommand
        orderDetailsCmd = New OleDbCommand(cmd, ApptBookConnection)
        orderDetailsCmd.Parameters.Add("@Customer", customerID)

        Dim orderDetailsDA As OleDbDataAdapter = New OleDbDataAdapter(orderDetailsCmd)
        orderDetailsDA.Fill(ds.OrderDetailsInfo)
    End Sub

#End Region

#Region "Suppliers"

    ''' <summary>
    ''' Loads the suppliers adapter's rows into ds.Suppliers. Failures are shown and reported as
    ''' False.
    ''' </summary>
    Public Function FillSuppliers(ByVal ds As AppointmentBook) As Boolean
        Try
            daSuppliers.Fill(ds.Suppliers)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdateSuppliers(ByVal ds As AppointmentBook) As Boolean
        Try
            ' GetChanges returns Nothing when the table has no added, modified or deleted rows,
            ' and then there is nothing to save.
            If ds.Suppliers.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so a new supplier takes its database key from the
            ' RowUpdated handler in place (a merged copy would come in beside the row with the
            ' temporary key).
            daSuppliers.Update(ds.Suppliers)
            ' Leaves every supplier row Unchanged, so a second call with no new edits returns at
            ' the GetChanges check.
            ds.Suppliers.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like UpdateCustomer, but for suppliers. During the Update call, an inserted supplier
    ''' also receives its new key from daSuppliers_RowUpdated.
    ''' </summary>
    Public Function UpdateSupplier(ByVal dataRow As DataRowView) As Boolean
        Try
            If dataRow.Row.RowState = DataRowState.Unchanged Then Return True
            Dim dr() As DataRow = New DataRow() {dataRow.Row}
            daSuppliers.Update(dr)
            'If the view being edited currently is the supplier view
            'then reload the changes since this is a shared dataset
            If TypeOf App.MainForm.ActiveView Is SuppliersView Then
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    ' ItemArray already carries the key written by the RowUpdated handler, so a
                    ' new supplier is found or added in the view under its database key.
                    App.MainForm.ActiveView.DataSet.Suppliers.LoadDataRow(dr(0).ItemArray, True)
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Public Function CreateSuppliersView() As IView
        Dim supplierView As New SuppliersView
        supplierView.LoadData()
        Return supplierView
    End Function
    ''' <summary>
    ''' Opens the supplier form on the given row.
    ''' </summary>
    Public Sub EditSupplier(ByVal dataRow As DataRowView)
        Dim edit As New frmSuppliers
        edit.Edit(dataRow)
    End Sub

    ''' <summary>
    ''' The adapter raises this after sending each row. Only inserts are handled; updates and
    ''' deletes leave the row as it is.
    ''' </summary>
    Private Sub daSuppliers_RowUpdated(ByVal sender As Object, _
        ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) _
        Handles daSuppliers.RowUpdated

        Dim newID As Integer = 0
        Dim dc As OleDbCommand

        If e.StatementType = StatementType.Insert Then
            ' @@IDENTITY reports the last autonumber created on the connection that runs it, which
            ' is why this query is sent over ApptBookConnection.
            dc = New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            ' ExecuteScalar returns an Object, so this assignment relies on an implicit conversion
            ' to Integer.
            newID = dc.ExecuteScalar
            ' Writing the new key into the row gives the row in the dataset its database key.
            ' Without it the row keeps its client-side key.
            e.Row("SupplierID") = newID
            dc.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Errors are shown to the user but not returned, as in the other list fills.
    ''' </summary>
    Public Sub FillSuppliersList(ByVal ds As AppointmentBook)
        Try
            daSuppliersList.Fill(ds.SuppliersList)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Employees"

    ''' <summary>
    ''' Loads the employees adapter's rows into ds.Employees; failures are shown and reported as
    ''' False.
    ''' </summary>
    Public Function FillEmployees(ByVal ds As AppointmentBook) As Boolean

        Try
            daEmployees.Fill(ds.Employees)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Works like UpdateSuppliers: daEmployees_RowUpdated writes each new EmployeeID into the
    ''' dataset's own row while Update runs.
    ''' </summary>
    Public Function UpdateEmployees(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.Employees.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so a new employee takes its database key in place.
            daEmployees.Update(ds.Employees)
            ' Marks every employee row Unchanged, so the next call finds nothing to send.
            ds.Employees.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Single-row save for employees, following the same steps as UpdateCustomer. When the active
    ''' view lists employees, the saved row is copied into it.
    ''' </summary>
    Public Function UpdateEmployee(ByVal dataRow As DataRowView) As Boolean
        Try
            If dataRow.Row.RowState = DataRowState.Unchanged Then Return True
            Dim dr() As DataRow = New DataRow() {dataRow.Row}
            daEmployees.Update(dr)
            'If the view being edited currently is the employee view
            'then reload the changes since this is a shared dataset
            If TypeOf App.MainForm.ActiveView Is EmployeesView Then
                ' A deleted employee is Detached after the save, so there is nothing to copy into
                ' the view.
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    App.MainForm.ActiveView.DataSet.Employees.LoadDataRow(dr(0).ItemArray, True)
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function CreateEmployeesView() As IView
        Dim employeeView As New EmployeesView
        employeeView.LoadData()
        Return employeeView
    End Function

    ''' <summary>
    ''' Opens the employee form on the given row.
    ''' </summary>
    Public Sub EditEmployee(ByVal dataRow As DataRowView)
        Dim edit As New frmEmployees
        edit.Edit(dataRow)
    End Sub

    Private Sub daEmployees_RowUpdated(ByVal sender As Object, _
        ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) _
        Handles daEmployees.RowUpdated

        Dim newID As Integer = 0
        Dim dc As OleDbCommand

        If e.StatementType = StatementType.Insert Then
            dc = New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newID = dc.ExecuteScalar
            e.Row("EmployeeID") = newID
            dc.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Fills ds.EmployeeList. Errors are shown to the user and not returned.
    ''' </summary>
    Public Sub FillEmployeeList(ByVal ds As AppointmentBook)
        Try
            daEmployeeList.Fill(ds.EmployeeList)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The ID is written into the SQL text rather than passed as a parameter; for example, 42 gives
    ''' WHERE EmployeeID = 42. Errors are not caught here.
    ''' </summary>
    Public Function GetEmployeeRow(ByVal employeeID As Long) As AppointmentBook.EmployeesRow
        Dim cmd As OleDbCommand
        Dim daEmployee As OleDbDataAdapter
        cmd = New OleDbCommand("SELECT * FROM Employees WHERE EmployeeID = " & employeeID, ApptBookConnection)
        daEmployee = New OleDbDataAdapter(cmd)
        Dim ds As New AppointmentBook
        daEmployee.Fill(ds.Employees)

        'Check to see if data was appended
        If ds.Employees.Count = 1 Then
            Return ds.Employees(0)
        Else
            Return Nothing
        End If
    End Function

#End Region

#Region "ProductCategories"
    ''' <summary>
    ''' Loads the product categories adapter's rows into ds.ProductCategories, following the same
    ''' pattern as the other Boolean fills.
    ''' </summary>
    Public Function FillProductCategories(ByVal ds As AppointmentBook) As Boolean
        Try
            daProductCategories.Fill(ds.ProductCategories)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    Public Function UpdateProductCategories(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.ProductCategories.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so a new row takes its database key in place.
            daProductCategories.Update(ds.ProductCategories)
            ' Leaves every category row Unchanged after the save.
            ds.ProductCategories.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' For each inserted category, this writes the new autonumber into ProductCategoryID so the
    ''' dataset row carries its database key.
    ''' </summary>
    Private Sub daProductCategories_RowUpdated(ByVal sender As Object, _
        ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) _
        Handles daProductCategories.RowUpdated

        Dim newID As Integer = 0
        Dim dc As OleDbCommand

        If e.StatementType = StatementType.Insert Then
            dc = New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newID = dc.ExecuteScalar
            e.Row("ProductCategoryID") = newID
            dc.Dispose()
        End If
    End Sub

#End Region

#Region "Products"
    ''' <summary>
    ''' Loads the products adapter's rows into ds.Products.
    ''' </summary>
    Public Function FillProducts(ByVal ds As AppointmentBook) As Boolean
        Try
            daProducts.Fill(ds.Products)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdateProducts(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.Products.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so a new product takes its database key in place.
            daProducts.Update(ds.Products)
            ' Marks all product rows Unchanged after the save.
            ds.Products.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Single-row save for products. The row is copied into the active view's dataset only when
    ''' that view is a ProductsView and the row was not deleted.
    ''' </summary>
    Public Function UpdateProduct(ByVal dataRow As DataRowView) As Boolean
        Try
            If dataRow.Row.RowState = DataRowState.Unchanged Then Return True
            Dim dr() As DataRow = New DataRow() {dataRow.Row}
            daProducts.Update(dr)
            'If the view being edited currently is the products view
            'then reload the changes since this is a shared dataset
            If TypeOf App.MainForm.ActiveView Is ProductsView Then
                If dataRow.Row.RowState <> DataRowState.Detached Then
                    App.MainForm.ActiveView.DataSet.Products.LoadDataRow(dr(0).ItemArray, True)
                End If
            End If
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' For each inserted product, this writes the new autonumber into ProductID.
    ''' </summary>
    Private Sub daProducts_RowUpdated(ByVal sender As Object, _
        ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) _
        Handles daProducts.RowUpdated

        Dim newID As Integer = 0
        Dim dc As OleDbCommand

        If e.StatementType = StatementType.Insert Then
            dc = New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newID = dc.ExecuteScalar
            e.Row("ProductID") = newID
            dc.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' The view loads its data before it is returned.
    ''' </summary>
    Public Function CreateProductsView() As IView
        Dim prodView As New ProductsView
        prodView.LoadData()
        Return prodView
    End Function
    ''' <summary>
    ''' Opens the product form on the given row.
    ''' </summary>
    Public Sub EditProduct(ByVal dataRow As DataRowView)
        Dim edit As New frmProducts
        edit.Edit(dataRow)
    End Sub
    ''' <summary>
    ''' Fills ds.ProductList. Errors are shown to the user and not returned.
    ''' </summary>
    Public Sub FillProductList(ByVal ds As AppointmentBook)
        Try
            daProductList.Fill(ds.ProductList)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "Discounts"
    ''' <summary>
    ''' Loads ds.Discounts from its adapter. A failure is shown to the user but cannot be seen by
    ''' the caller.
    ''' </summary>
    Public Sub FillDiscounts(ByVal ds As AppointmentBook)
        Try
            daDiscounts.Fill(ds.Discounts)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Services"

    ''' <summary>
    ''' For each inserted service category, this writes the new autonumber into ServiceCategoryID,
    ''' so UpdateServiceCategories leaves new rows under their database keys.
    ''' </summary>
    Private Sub daServiceCategories_RowUpdated(ByVal sender As Object, _
        ByVal e As System.Data.OleDb.OleDbRowUpdatedEventArgs) _
        Handles daServiceCategories.RowUpdated

        Dim newID As Integer = 0
        Dim dc As OleDbCommand

        If e.StatementType = StatementType.Insert Then
            dc = New OleDbCommand("SELECT @@IDENTITY", ApptBookConnection)
            newID = dc.ExecuteScalar
            e.Row("ServiceCategoryID") = newID
            dc.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' The category ID is written into the SQL text; for example, 3 gives WHERE ServiceCategoryID =
    ''' 3.
    ''' </summary>
    Public Function SelectServices(ByVal ServiceCategoryID As Integer, ByVal ds As AppointmentBook) As Boolean
        Try
            Dim selectCmd As OleDbCommand
            selectCmd = New OleDbCommand( _
                "SELECT ServiceID, ServiceCategoryID, ServiceName, Price, Time, Break " & _
                "FROM [Services] WHERE ServiceCategoryID = " & ServiceCategoryID)
            selectCmd.Connection = ApptBookConnection

            'Fill services
            Dim selectDA As OleDbDataAdapter = New OleDbDataAdapter(selectCmd)
            ' Clearing first leaves only the chosen category's services, because Fill adds rows
            ' and would keep services loaded for an earlier category.
            ds.Services.Clear()
            selectDA.Fill(ds.Services)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the service categories adapter's rows into ds.ServiceCategories.
    ''' </summary>
    Public Function FillServiceCategories(ByVal ds As AppointmentBook) As Boolean
        Try
            daServiceCategories.Fill(ds.ServiceCategories)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    Public Function UpdateServiceCategories(ByVal ds As AppointmentBook) As Boolean
        Try
            If ds.ServiceCategories.GetChanges() Is Nothing Then Return True
            ' The rows of ds itself are saved, so a new row takes its database key in place.
            daServiceCategories.Update(ds.ServiceCategories)
            ' Marks every category row Unchanged once saved.
            ds.ServiceCategories.AcceptChanges()
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Loads the services adapter's rows into ds.Services without clearing the table first, unlike
    ''' SelectServices.
    ''' </summary>
    Public Function FillServices(ByVal ds As AppointmentBook) As Boolean
        Try
            daServices.Fill(ds.Services)
            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

#End Region

End Class
