' The database jobs through the program's DataManager, on a new database, with what they wrote read
' back from the database file itself.

Public Class DataManagerTests

    ''' <summary>
    ''' Every test in this class reaches the program's data jobs through this one DataManager held
    ''' by App, and each test calls TestApp.Start before touching it.
    ''' </summary>
    Private Shared ReadOnly Property Dm As AppointmentBookDataManager
        Get
            Return App.DataManager
        End Get
    End Property

    ' Runs sql on the database file; gives the first value, or Nothing when there is no row.
    Private Shared Function Db(sql As String) As Object
        ' TestApp.Sql returns the first value of the result, so multi-statement seeding goes
        ' through here too and its result is simply ignored.
        Dim v As Object = TestApp.Sql(sql)
        ' A database NULL comes back as DBNull, which is turned into Nothing so Assert.Null,
        ' Assert.NotNull and value comparisons treat it as no value.
        Return If(IsDBNull(v), Nothing, v)
    End Function

    ' Runs a DataManager call; the test fails (instead of hanging) when the call shows a message.
    Private Shared Function Quiet(Of T)(f As Func(Of T)) As T
        ' shown stays Nothing unless a modal window opens during f; WhenModal's first action
        ' records that window's text and closes it, so f returns instead of waiting for a user.
        Dim shown As String = Nothing
        Dim r As T
        TestApp.WhenModal(Sub(m)
                              shown = m.Text
                              m.Close()
                          End Sub, Sub() r = f())
        ' Checked after the call, so a message that appeared fails the test and the assertion
        ' output shows its text.
        Assert.Null(shown)
        Return r
    End Function

    ' Some customers, an employee, a shipper, a service and a product (stock 10) for the sales tests.
    Private Shared Sub Seed()
        ' Fixed keys let the later inserts refer to these rows: customers C1 and C2, employee 7,
        ' shipper 3, service 5 priced 30 in category 4, and products 8 (price 10) and 9 (price 2)
        ' in category 6, each with 10 in stock.
        Db("INSERT INTO Customers (CustomerID, FirstName, LastName) VALUES ('C1', 'Ann', 'Roe');" &
           "INSERT INTO Customers (CustomerID, FirstName, LastName) VALUES ('C2', 'Bob', 'Poe');" &
           "INSERT INTO Employees (EmployeeID, FirstName, LastName) VALUES (7, 'Eva', 'Lund');" &
           "INSERT INTO Shippers (ShipperID, CompanyName) VALUES (3, 'Post');" &
           "INSERT INTO ServiceCategories (ServiceCategoryID, ServiceCategoryName) VALUES (4, 'Hair');" &
           "INSERT INTO Services (ServiceID, ServiceCategoryID, ServiceName, Price) VALUES (5, 4, 'Cut', 30);" &
           "INSERT INTO ProductCategories (ProductCategoryID, ProductCategoryName) VALUES (6, 'Care');" &
           "INSERT INTO Products (ProductID, ProductName, ProductCategoryID, UnitPrice, UnitsInStock) VALUES (8, 'Gel', 6, 10, 10);" &
           "INSERT INTO Products (ProductID, ProductName, ProductCategoryID, UnitPrice, UnitsInStock) VALUES (9, 'Wax', 6, 2, 10)")
    End Sub

    ' One table family: a new row saved (its autonumber comes back into the row), changed and
    ' saved, read by the family's fill, deleted and saved; each step read back from the database.
    ' saveRow Nothing: the family's new rows are saved with the whole dataset (its dialogs).
    Private Shared Sub SavesFillsAndDeletes(table As String, key As String, col As String, v1 As Object, v2 As Object,
                                            saveRow As Func(Of DataRowView, Boolean), save As Func(Of AppointmentBook, Boolean),
                                            fill As Func(Of AppointmentBook, Boolean), Optional init As Action(Of DataRowView) = Nothing)
        ' A fresh dataset, so t starts empty and the row count checked after the first save shows
        ' whether the saved row was kept in place or joined by a second copy.
        Dim ds As New AppointmentBook
        Dim t As DataTable = ds.Tables(table)
        Dim r As DataRowView = New DataView(t).AddNew()
        ' Customers are the one family whose key the test sets itself; every other family's key is
        ' left for the database to assign and is read back afterwards.
        If key = "CustomerID" Then r(key) = "K1"
        r(col) = v1
        ' init fills columns the family needs besides col, such as an appointment's start and end
        ' dates.
        If init IsNot Nothing Then init(r)
        ' EndEdit commits the AddNew row into t, so it is an Added row when the save runs.
        r.EndEdit()
        ' With saveRow Nothing the new row is saved through save(ds), the whole-dataset save;
        ' otherwise it goes through the family's one-row save.
        Assert.True(Quiet(Function() If(saveRow Is Nothing, save(ds), saveRow(r))))
        ' The saved row is found by the value just written to col, with strings quoted; for
        ' Customers this becomes SELECT CustomerID FROM Customers WHERE LastName = 'Roe', for
        ' Purchases ... WHERE Freight = 1.
        Dim id As Object = Db("SELECT " & key & " FROM " & table & " WHERE " & col & " = " & If(TypeOf v1 Is String, "'" & v1 & "'", v1))
        Assert.NotNull(id)
        ' The table name is part of both strings so a failure names the family; the expected count
        ' of 1 means the save updated the new row instead of adding the database's copy beside it.
        Assert.Equal(table & " 1", table & " " & t.Rows.Count)
        ' The database key must now be in the dataset row, because the update and delete below
        ' find the database row by that key.
        Assert.Equal(CStr(id), CStr(t.Rows(0)(key)))

        ' Changing the saved row makes it Modified; from here every family is saved through its
        ' whole-dataset save.
        t.Rows(0)(col) = v2
        Assert.True(Quiet(Function() save(ds)))
        ' The key is compared as quoted text, so for Customers the query ends WHERE CustomerID =
        ' 'K1'.
        Assert.Equal(CStr(v2), CStr(Db("SELECT " & col & " FROM " & table & " WHERE " & key & " = '" & CStr(id) & "'")))

        ' A second, empty dataset, so the value found can only have come from the family's fill;
        ' Rows.Find needs the table's primary key to look up id.
        Dim filled As New AppointmentBook
        Assert.True(Quiet(Function() fill(filled)))
        Assert.Equal(CStr(v2), CStr(filled.Tables(table).Rows.Find(id)(col)))

        ' Delete only marks the row Deleted; the save has to remove it from the database, and a
        ' count of 0 also shows no other row of the family was left behind.
        t.Rows(0).Delete()
        Assert.True(Quiet(Function() save(ds)))
        Assert.Equal(0L, Db("SELECT count(*) FROM " & table))
    End Sub

    <Fact>
    Public Sub EachTableFamilySavesFillsAndDeletesItsRows()
        TestApp.Start()
        ' Each family's run ends with its table empty again, so the families run one after another
        ' on the same database without seeing each other's rows.
        SavesFillsAndDeletes("Customers", "CustomerID", "LastName", "Roe", "Poe", AddressOf Dm.UpdateCustomer, AddressOf Dm.UpdateCustomers, AddressOf Dm.FillCustomers)
        SavesFillsAndDeletes("Suppliers", "SupplierID", "CompanyName", "Acme", "Bcme", AddressOf Dm.UpdateSupplier, AddressOf Dm.UpdateSuppliers, AddressOf Dm.FillSuppliers)
        SavesFillsAndDeletes("Employees", "EmployeeID", "LastName", "Lund", "Berg", AddressOf Dm.UpdateEmployee, AddressOf Dm.UpdateEmployees, AddressOf Dm.FillEmployees)
        SavesFillsAndDeletes("Products", "ProductID", "ProductName", "Gel", "Wax", AddressOf Dm.UpdateProduct, AddressOf Dm.UpdateProducts, AddressOf Dm.FillProducts)
        SavesFillsAndDeletes("Services", "ServiceID", "ServiceName", "Cut", "Dye", AddressOf Dm.UpdateService, AddressOf Dm.UpdateServices, AddressOf Dm.FillServices)
        ' Appointments also need a start and end date, filled by init before the row is committed.
        SavesFillsAndDeletes("Appointments", "AppointmentID", "Subject", "Cut", "Dye", AddressOf Dm.UpdateAppointment, AddressOf Dm.UpdateAppointments, AddressOf Dm.FillAppointments,
                             Sub(r)
                                 r("StartDate") = #1/2/2026 9:00:00 AM#
                                 r("EndDate") = #1/2/2026 10:00:00 AM#
                             End Sub)
        SavesFillsAndDeletes("Orders", "OrderID", "ShipName", "Home", "Work", AddressOf Dm.UpdateOrder, AddressOf Dm.UpdateOrders, AddressOf Dm.FillOrders)
        SavesFillsAndDeletes("Purchases", "PurchaseID", "Freight", 1D, 2D, AddressOf Dm.UpdatePurchase, AddressOf Dm.UpdatePurchases, AddressOf Dm.FillPurchases)
        ' Shippers and the two category families have no one-row save, so Nothing sends their new
        ' row through the whole-dataset save.
        SavesFillsAndDeletes("Shippers", "ShipperID", "CompanyName", "Post", "Rail", Nothing, AddressOf Dm.UpdateShippers, AddressOf Dm.FillShippers)
        SavesFillsAndDeletes("ServiceCategories", "ServiceCategoryID", "ServiceCategoryName", "Hair", "Nails", Nothing, AddressOf Dm.UpdateServiceCategories, AddressOf Dm.FillServiceCategories)
        SavesFillsAndDeletes("ProductCategories", "ProductCategoryID", "ProductCategoryName", "Care", "Tools", Nothing, AddressOf Dm.UpdateProductCategories, AddressOf Dm.FillProductCategories)
    End Sub

    <Fact>
    Public Sub OrdersOfACustomerGiveTheEmployeesNameAndAmountIsSubTotalPlusFreight()
        TestApp.Start()
        Seed()
        ' Order 1's lines: product 8 at 10 times 3 with discount 0.1 gives 27, and product 9 at 2
        ' times 1 gives 2, so SubTotal is 29 and Amount is 29 plus freight 5, that is 34; order 2
        ' belongs to C2 and must be left out.
        Db("INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, ShipVia, Freight) VALUES (1, 'C1', 7, '2026-01-02 00:00:00', 3, 5);" &
           "INSERT INTO Orders (OrderID, CustomerID, EmployeeID, OrderDate, ShipVia, Freight) VALUES (2, 'C2', 7, '2026-01-02 00:00:00', 3, 1);" &
           "INSERT INTO [Order Details] VALUES (1, 8, 10, 3, 0.1);" &
           "INSERT INTO [Order Details] VALUES (1, 9, 2, 1, 0);" &
           "INSERT INTO [Order Details] VALUES (2, 8, 10, 1, 0)")
        Dim ds As New AppointmentBook
        Dm.FillOrdersOfCustomer("C1", ds)
        ' Single also fails the test if C2's order was loaded as well.
        Dim o As DataRow = ds.OrdersExtended.Rows.Cast(Of DataRow)().Single()
        ' The employee is shown as first and last name joined by a space, and ShipVia as the
        ' shipper's name instead of the number 3.
        Assert.Equal("Eva Lund", o("Employee"))
        Assert.Equal(29D, CDec(o("SubTotal")))
        Assert.Equal(34D, CDec(o("Amount")))
        Assert.Equal("Post", o("ShipVia"))
        Dm.FillOrderDetailsOfCustomer("C1", ds)
        ' The line amounts 27 and 2 come back in any order and are sorted to 2, 27; C2's line
        ' amount of 10 must not appear.
        Assert.Equal(New Decimal() {2D, 27D}, ds.OrderDetailsInfo.Rows.Cast(Of DataRow)().Select(Function(d) CDec(d("Amount"))).OrderBy(Function(a) a))
    End Sub

    <Fact>
    Public Sub SalesHistoryOfACustomerJoinsItsServiceAndProductSalesAndASaleMarksTheAppointment()
        TestApp.Start()
        Seed()
        ' The lines pair 1 with service 5 and 2 with products 8 and 9, and the history below
        ' expects Cut and Gel, so the second value decides whether the item number is read as a
        ' service or a product; purchase 2's Wax line is C2's and must be absent.
        Db("INSERT INTO Purchases (PurchaseID, CustomerID, EmployeeID, PurchaseDate) VALUES (1, 'C1', 7, '2026-01-02 00:00:00');" &
           "INSERT INTO Purchases (PurchaseID, CustomerID, EmployeeID, PurchaseDate) VALUES (2, 'C2', 7, '2026-01-02 00:00:00');" &
           "INSERT INTO PurchaseDetails VALUES (1, 1, 5, 1, 30, 30, 1);" &
           "INSERT INTO PurchaseDetails VALUES (1, 2, 8, 2, 10, 20, 1);" &
           "INSERT INTO PurchaseDetails VALUES (2, 2, 9, 1, 2, 2, 1);" &
           "INSERT INTO Appointments (AppointmentID, StartDate, EndDate, CustomerID) VALUES (11, '2026-01-02 09:00:00', '2026-01-02 10:00:00', 'C1')")
        Dim ds As New AppointmentBook
        Assert.True(Quiet(Function() Dm.SelectCustomerSalesHistory("C1", ds)))
        ' Service and product lines both land in ServiceSales under ServiceName.
        Assert.Equal({"Cut", "Gel"}, ds.ServiceSales.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("ServiceName"))).OrderBy(Function(n) n))
        Assert.Equal("Ann", Dm.GetCustomerRow("C1").FirstName)
        ' The call is wrapped in a lambda returning True so it fits Quiet's Func and still fails
        ' the test if it shows a message.
        Quiet(Function()
                  Dm.UpdateAppointmentSale(11)
                  Return True
              End Function)
        ' SaleDone <> 0 yields 1 for a marked appointment.
        Assert.Equal(1L, Db("SELECT SaleDone <> 0 FROM Appointments WHERE AppointmentID = 11"))
        Assert.Equal(0L, CLng(Db("SELECT count(*) FROM Appointments WHERE SaleDone <> 0 AND AppointmentID <> 11")))
    End Sub

    <Fact>
    Public Sub ANewOrderSavesItsLinesUnderItsNewNumberAndALineDeletedInItsEditorGoes()
        TestApp.Start()
        Seed()
        Dim ds As New AppointmentBook
        ' Constraints are switched off because this dataset holds only the order and its lines;
        ' the customer and products they name exist only in the database.
        ds.EnforceConstraints = False
        Dim order As DataRowView = New DataView(ds.Orders).AddNew()
        order("CustomerID") = "C1"
        order.EndEdit()
        For Each p As Integer In {8, 9}
            ' Each line takes the new order's key as it stands before saving, with price 10,
            ' quantity 1 and no discount.
            ds.Order_Details.Rows.Add(order("OrderID"), p, 10D, 1S, 0.0F)
        Next
        ' UpdateOrder saves the order row together with its lines.
        Assert.True(Quiet(Function() Dm.UpdateOrder(order)))
        Dim id As Long = CLng(Db("SELECT OrderID FROM Orders"))
        ' The order row now holds the number the database gave it.
        Assert.Equal(id, CLng(order("OrderID")))
        Assert.Equal(2L, Db("SELECT count(*) FROM [Order Details] WHERE OrderID = " & id))
        ' Every line must carry that same number, both in the database and in the dataset.
        Assert.All(ds.Order_Details.Rows.Cast(Of DataRow)(), Sub(d) Assert.Equal(id, CLng(d("OrderID"))))

        ' Deleting a line and saving the order again must remove that line, leaving one of the
        ' two.
        ds.Order_Details.Rows(0).Delete()
        Assert.True(Quiet(Function() Dm.UpdateOrder(order)))
        Assert.Equal(1L, Db("SELECT count(*) FROM [Order Details]"))
    End Sub

    <Fact>
    Public Sub ASaleTakesItsProductLinesFromStockOnceAndALineDeletedInItsEditorGoes()
        TestApp.Start()
        Seed()
        Dim ds As New AppointmentBook
        ds.EnforceConstraints = False
        Dim sale As DataRowView = New DataView(ds.Purchases).AddNew()
        sale("CustomerID") = "C1"
        sale.EndEdit()
        ' A product line (product 8, 3 units at 10 = 30) and a service line (service 5, once at
        ' 30).
        ds.PurchaseDetails.Rows.Add(sale("PurchaseID"), 2, 8, 3, 10D, 30D, 1)
        ds.PurchaseDetails.Rows.Add(sale("PurchaseID"), 1, 5, 1, 30D, 30D, 1)
        Assert.True(Quiet(Function() Dm.UpdatePurchase(sale)))
        Dim id As Long = CLng(Db("SELECT PurchaseID FROM Purchases"))
        Assert.Equal(2L, Db("SELECT count(*) FROM PurchaseDetails WHERE PurchaseID = " & id))
        ' Stock of product 8 drops from 10 by the 3 sold to 7; the service line touches no stock.
        Assert.Equal(7L, CLng(Db("SELECT UnitsInStock FROM Products WHERE ProductID = 8")))

        ' A second save that changes only the freight must leave stock at 7, so stock is taken
        ' when a line is first saved, not on every save.
        sale("Freight") = 4D
        Assert.True(Quiet(Function() Dm.UpdatePurchase(sale)))
        Assert.Equal(7L, CLng(Db("SELECT UnitsInStock FROM Products WHERE ProductID = 8")))
        Assert.Equal(4L, CLng(Db("SELECT Freight FROM Purchases")))

        ' Rows(1) is the service line added second.
        ds.PurchaseDetails.Rows(1).Delete()
        Assert.True(Quiet(Function() Dm.UpdatePurchase(sale)))
        Assert.Equal(1L, Db("SELECT count(*) FROM PurchaseDetails"))
    End Sub

    <Fact>
    Public Sub OrdersAndSalesFillAndOpenInTheirEditorsWithoutTheirCustomersLoaded()
        TestApp.Start()
        Seed()
        Db("INSERT INTO Orders (OrderID, CustomerID, EmployeeID, ShipVia) VALUES (1, 'C1', 7, 3);" &
           "INSERT INTO Purchases (PurchaseID, CustomerID, EmployeeID, PurchaseDate) VALUES (1, 'C1', 7, '2026-01-02 00:00:00')")
        ' Each view fills its own dataset; the customers they refer to are not loaded into it.
        Dim orders As IView = Quiet(Function() Dm.CreateOrdersView())
        Assert.Equal(1, orders.DataSet.Orders.Rows.Count)
        Dim sales As IView = Quiet(Function() Dm.CreateSalesView())
        Assert.Equal(1, sales.DataSet.Purchases.Rows.Count)
        Try
            Dm.EditOrder(orders.DataSet.Orders.DefaultView(0))
            Dm.EditPurchase(sales.DataSet.Purchases.DefaultView(0))
            ' The editor titles carry the order and sale numbers, so they were read from the rows
            ' passed in.
            Assert.Equal("Orders - Order # 1", Application.OpenForms.OfType(Of frmOrders)().Single().Text)
            Assert.Equal("Sales - Sale # 1", Application.OpenForms.OfType(Of frmSales)().Single().Text)
        Finally
            ' ToArray copies the list first, because disposing a form removes it from OpenForms
            ' while it is being walked.
            For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmOrders OrElse TypeOf x Is frmSales).ToArray()
                f.Dispose()
            Next
        End Try
    End Sub

    ' A shipper added in the order editor's Shippers dialog is saved with the whole dataset and comes
    ' back once, with its database key, in the editor's Ship Via list.
    <Fact>
    Public Sub AShipperAddedFromAnOrderShowsOnceInShipVia()
        TestApp.Start()
        Seed()
        ' The order uses shipper 3, Post, from Seed.
        Db("INSERT INTO Orders (OrderID, CustomerID, EmployeeID, ShipVia) VALUES (1, 'C1', 7, 3)")
        Dim orders As IView = Quiet(Function() Dm.CreateOrdersView())
        Dm.EditOrder(orders.DataSet.Orders.DefaultView(0))
        Dim f As frmOrders = Application.OpenForms.OfType(Of frmOrders)().Single()
        Try
            ' The Shippers dialog is modal, so its steps run inside WhenModal while the
            ' btnShippers click waits: add a row, type Rail, UpdateData to commit the grid edit,
            ' then OK to save.
            TestApp.WhenModal(Sub(d)
                                  Dim g As Janus.Windows.GridEX.GridEX = CType(d.Controls.Find("GridEX1", True)(0), Janus.Windows.GridEX.GridEX)
                                  CType(d.Controls.Find("btnAdd", True)(0), Button).PerformClick()
                                  g.SetValue("CompanyName", "Rail")
                                  g.UpdateData()
                                  CType(d.Controls.Find("btnOK", True)(0), Button).PerformClick()
                              End Sub, Sub() CType(f.Controls.Find("btnShippers", True)(0), Button).PerformClick())
            Dim shipVia As Janus.Windows.GridEX.EditControls.ValueListUpDown = CType(f.Controls.Find("jsudShipVia", True)(0), Janus.Windows.GridEX.EditControls.ValueListUpDown)
            ' Post and Rail must each appear once, Rail under the key the database gave it.
            Assert.Equal({"3=Post", "4=Rail"}, shipVia.ValueList.Select(Function(i) i.Value & "=" & i.Text))
            ' Key 4 follows Seed's shipper 3.
            Assert.Equal(4L, Db("SELECT ShipperID FROM Shippers WHERE CompanyName = 'Rail'"))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TwoNewProductCategoriesAreSavedTogether()
        TestApp.Start()
        Dim ds As New AppointmentBook
        For Each n As String In {"Care", "Tools"}
            Dim r As DataRow = ds.ProductCategories.NewRow()
            r("ProductCategoryName") = n
            ds.ProductCategories.Rows.Add(r)
        Next
        ' Both new rows start with keys the dataset assigned and must both be saved in the one
        ' call.
        Assert.True(Quiet(Function() Dm.UpdateProductCategories(ds)))
        Assert.Equal(2L, Db("SELECT COUNT(*) FROM ProductCategories"))
    End Sub

    ' Saving one table leaves the other tables' changes pending (an order's new line is saved after
    ' the order, under its new number); a table with no changes of its own saves nothing; a new row
    ' saved with its table takes its database key in place, once.
    <Fact>
    Public Sub SavingOneTableLeavesTheOtherTablesChangesPendingAndANewRowTakesItsKeyInPlace()
        TestApp.Start()
        Seed()
        Dim ds As New AppointmentBook
        ' The Shippers and Orders tables are reached by name through ds.Tables.
        Dim shipper As DataRow = ds.Tables("Shippers").NewRow()
        shipper("CompanyName") = "DHL"
        ds.Tables("Shippers").Rows.Add(shipper)
        Dim supplier As DataRow = ds.Suppliers.NewRow()
        supplier("CompanyName") = "Acme"
        ds.Suppliers.Rows.Add(supplier)
        Dim order As DataRow = ds.Tables("Orders").NewRow()
        ds.Tables("Orders").Rows.Add(order)
        Dim line As DataRow = ds.Order_Details.NewRow()
        line("OrderID") = order("OrderID")
        line("ProductID") = 8
        line("Quantity") = 2
        line("UnitPrice") = 10
        line("Discount") = 0
        ds.Order_Details.Rows.Add(line)
        ' Customers has no changes, so this save must succeed and write nothing.
        Assert.True(Quiet(Function() Dm.UpdateCustomers(ds)))
        Assert.True(Quiet(Function() Dm.UpdateShippers(ds)))
        ' Expected key 4, the one after Seed's shipper 3.
        Assert.Equal("DHL", Db("SELECT CompanyName FROM Shippers WHERE ShipperID = 4"))
        ' The order is still Added, so saving shippers wrote no other table's rows.
        Assert.Equal(DataRowState.Added, order.RowState)
        Assert.True(Quiet(Function() Dm.UpdateSuppliers(ds)))
        ' The saved supplier is still the table's only row, now holding the database key.
        Assert.Equal(1, ds.Suppliers.Rows.Count)
        Assert.Equal(Db("SELECT SupplierID FROM Suppliers WHERE CompanyName = 'Acme'"), CLng(supplier("SupplierID")))
        Assert.True(Quiet(Function() Dm.UpdateOrders(ds)))
        ' The line stays Added after its order is saved, until the details are saved themselves.
        Assert.Equal(DataRowState.Added, line.RowState)
        Assert.True(Quiet(Function() Dm.UpdateOrderDetails(ds)))
        ' The line is stored under the number the database gave its order, not the key it was
        ' created with.
        Assert.Equal(Db("SELECT OrderID FROM Orders"), Db("SELECT OrderID FROM [Order Details] WHERE Quantity = 2"))
    End Sub

    ' A row deleted in an editor while its own view is active is saved, and the save reports success.
    <Fact>
    Public Sub ARowDeletedWhileItsViewIsActiveIsSavedWithoutAnError()
        Dim main As frmMain = TestApp.Start()
        ' With the Customers view active, the delete below still has to reach the database.
        MainWindowTests.SelectCatalog(main, "Customers1")
        ' A dataset of its own, separate from the view's.
        Dim r As DataRowView = New DataView(New AppointmentBook().Customers).AddNew()
        r("CustomerID") = "K9"
        r("LastName") = "Roe"
        r.EndEdit()
        Assert.True(Quiet(Function() Dm.UpdateCustomer(r)))
        r.Delete()
        ' Saving the deleted row must report success and remove it.
        Assert.True(Quiet(Function() Dm.UpdateCustomer(r)))
        Assert.Equal(0L, Db("SELECT count(*) FROM Customers"))
    End Sub

End Class
