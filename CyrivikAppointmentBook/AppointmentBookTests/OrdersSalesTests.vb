Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls

' The Orders and Sales views and their editors (frmOrders, frmShippers, frmSales), as a user runs them.
Public Class OrdersSalesTests

    ' A new database with a customer, an employee, a product, a shipper and a service; shows the view of key.
    Friend Shared Function Start(ByVal key As String) As frmMain
        ' Editors are modeless and stay in Application.OpenForms between tests, so any frmOrders
        ' or frmSales left open is closed first. ToArray copies the list, because closing a form
        ' changes OpenForms during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) TypeOf x Is frmOrders OrElse TypeOf x Is frmSales).ToArray()
            f.Close()
        Next
        ' Each test starts with a new database, so the rows below take the first IDs: customer C1,
        ' employee 1, product 1, shipper 1, service 1, order 1 and purchase 1.
        Dim main As frmMain = TestApp.Start()
        Sql("INSERT INTO Customers (CustomerID, FirstName, LastName, Address, City) VALUES ('C1', 'Ann', 'Lee', '1 Main St', 'Perth')")
        Sql("INSERT INTO Employees (FirstName, LastName) VALUES ('Bob', 'Ray')")
        Sql("INSERT INTO Products (ProductName, UnitPrice, UnitsInStock) VALUES ('Shampoo', 12.5, 10)")
        Sql("INSERT INTO Shippers (CompanyName) VALUES ('Post')")
        Sql("INSERT INTO Services (ServiceName, Price) VALUES ('Cut', 30)")
        Sql("INSERT INTO Orders (CustomerID, EmployeeID, OrderDate, ShipCity) VALUES ('C1', 1, '2026-12-01', 'Fremantle')")
        ' Order 1 has one line: two Shampoo at 12.5.
        Sql("INSERT INTO [Order Details] (OrderID, ProductID, UnitPrice, Quantity) VALUES (1, 1, 12.5, 2)")
        ' Purchase 1 is a paid sale of 30 with one line: PurchaseType 1 with ItemID 1, the Cut
        ' service, once at 30.
        Sql("INSERT INTO Purchases (CustomerID, EmployeeID, PurchaseDate, PaymentMethod, TotalCost, Paid) VALUES ('C1', 1, '2026-12-01', 1, 30, 1)")
        Sql("INSERT INTO PurchaseDetails (PurchaseID, PurchaseType, ItemID, Quantity, UnitPrice, PurchasePrice) VALUES (1, 1, 1, 1, 30, 30)")
        MainWindowTests.SelectCatalog(main, key)
        Return main
    End Function

    Friend Shared Function Editor(Of T As Form)() As T
        ' Lets a form the view has just shown be registered before the lookup.
        Application.DoEvents()
        ' LastOrDefault returns the most recently opened form of that type, or Nothing when none
        ' is open.
        Return Application.OpenForms.OfType(Of T)().LastOrDefault()
    End Function

    ' Types a value into a cell of the grid's row at position row, as a user does.
    Private Shared Sub Cell(ByVal g As GridEX, ByVal row As Integer, ByVal key As String, ByVal v As Object)
        ' The grid's cells are reached through its first child DataGridView, whose columns carry
        ' their GridEXColumn in Tag. First throws if no column has that key.
        Dim d As DataGridView = g.Controls.OfType(Of DataGridView)().First()
        Dim c As DataGridViewColumn = d.Columns.Cast(Of DataGridViewColumn)().First(Function(x) DirectCast(x.Tag, GridEXColumn).Key = key)
        ' Making the cell current before setting its value makes its row current as a click would,
        ' so the grid's row and value change handling both run.
        d.CurrentCell = d.Rows(row).Cells(c.Index)
        d.Rows(row).Cells(c.Index).Value = v
    End Sub

    ' Picks the customer and the employee in their combos, leaving each as a user does.
    ' Picks the item of that text in a cell's drop-down list, as a user does.
    Friend Shared Sub Pick(ByVal g As GridEX, ByVal row As Integer, ByVal key As String, ByVal text As String)
        Dim d As DataGridView = g.Controls.OfType(Of DataGridView)().First()
        d.Focus()
        d.CurrentCell = d.Rows(row).Cells(d.Columns.Cast(Of DataGridViewColumn)().First(Function(x) DirectCast(x.Tag, GridEXColumn).Key = key).Index)
        ' BeginEdit(True) opens the cell's editor with its text selected. The drop-down list is
        ' then taken as the first ComboBox among the grid's child controls.
        d.BeginEdit(True)
        Dim list As ComboBox = g.Controls.OfType(Of ComboBox)().First()
        ' FindStringExact gives -1 for an unknown text, which leaves no item chosen.
        list.SelectedIndex = list.FindStringExact(text)
        ' Closing the list and pumping messages commits the choice, as a user's click on an item
        ' does.
        list.DroppedDown = False
        Application.DoEvents()
    End Sub

    Private Shared Sub Choose(ByVal f As Form, ByVal customer As String, ByVal employee As Integer)
        ' Each combo is focused before its value is set, so the change is made while it has the
        ' focus. Moving the focus to the freight box afterwards makes each combo lose it, as
        ' leaving it by hand does.
        For Each c As MultiColumnCombo In {Ctl(Of MultiColumnCombo)(f, "jsmcCustomerID"), Ctl(Of MultiColumnCombo)(f, "jsmcEmployeeID")}
            c.Focus()
            ' CObj makes both branches of If an Object, since one branch is a String and the other
            ' an Integer.
            c.Value = If(c.Name = "jsmcCustomerID", CObj(customer), employee)
        Next
        Ctl(Of TextBox)(f, "txtFreight").Focus()
        Application.DoEvents()
    End Sub

    ' Makes the first record (not a group row) of a list view current, as a user's click does.
    Friend Shared Sub SelectFirst(ByVal g As GridEX)
        ' The groups are opened first; then the position of the first record, skipping group rows,
        ' becomes the current row.
        g.ExpandGroups()
        g.Row = g.GetRows().First(Function(r) r.RowType = RowType.Record).Position
    End Sub

    Friend Shared Sub ClickOK(ByVal f As Form)
        ' Saving can show a message box, so any modal form that appears is answered OK and the
        ' save goes on.
        TestApp.WhenModal(Sub(m) m.DialogResult = DialogResult.OK, Sub() Ctl(Of Button)(f, "btnUpdate").PerformClick())
        ' Lets the save's follow-on messages run before the test checks the database or the view.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub NewOrderWithAProductLineIsSavedAndListed()
        Dim main As frmMain = Start("Orders1")
        ' A customer with no first name.
        Sql("INSERT INTO Customers (CustomerID, LastName, City) VALUES ('C2', 'Poe', 'Perth')")
        main.ActiveView.AddNew()
        Dim frm As frmOrders = Editor(Of frmOrders)()
        ' A new editor gives itself the title of a new order.
        Assert.Equal("Orders - New Order", frm.Text)
        Ctl(Of Janus.Windows.CalendarCombo.CalendarCombo)(frm, "jsdtOrderDate").Focus()
        Ctl(Of Janus.Windows.CalendarCombo.CalendarCombo)(frm, "jsdtOrderDate").Value = Date.Today
        Choose(frm, "C2", 1)
        Assert.Equal("Perth", Ctl(Of TextBox)(frm, "txtShipCity").Text)
        ' Choosing C2 fills the ship-to from that customer, with city Perth; the ship name is
        ' trimmed because C2 has no first name.
        Assert.Equal("Poe", Ctl(Of TextBox)(frm, "txtShipName").Text.Trim())
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxDetails")
        Assert.Equal(RowType.NewRecord, g.GetRow(0).RowType)
        ' The product column takes the product ID, 1, and the row's ProductID follows it.
        Cell(g, 0, "ProductName", 1)
        Assert.Equal(1, CInt(g.GetValue("ProductID")))
        Cell(g, 0, "Quantity", 3)
        Cell(g, 0, "UnitPrice", 12.5)
        ' UpdateData commits the new line, making the subtotal 3 × 12.5 = 37.50.
        Assert.True(g.UpdateData())
        Assert.Contains("37.50", Ctl(Of TextBox)(frm, "txtSubTotal").Text)
        ClickOK(frm)
        Assert.False(frm.Visible)
        ' The new order is number 2, after the seeded order 1.
        Assert.Equal("C2:Perth", Sql("SELECT CustomerID || ':' || ShipCity FROM Orders WHERE OrderID = 2"))
        Assert.Equal("1:3:12.5", Sql("SELECT ProductID || ':' || Quantity || ':' || UnitPrice FROM [Order Details] WHERE OrderID = 2"))
        ' The view lists both the seeded order and the new one.
        Assert.Equal(2, DirectCast(main.ActiveView, OrdersView).GridEX.RecordCount)
    End Sub

    <Fact>
    Public Sub AnOrderEditedKeepsItsShipToWhenTheCustomerIsLeftUnchanged()
        Dim main As frmMain = Start("Orders1")
        main.ActiveView.Edit()
        Dim frm As frmOrders = Editor(Of frmOrders)()
        ' Edit on the view opens the editor on order 1, whose ship city Fremantle differs from its
        ' customer's city, Perth.
        Assert.Equal("Orders - Order # 1", frm.Text)
        Assert.Equal("Fremantle", Ctl(Of TextBox)(frm, "txtShipCity").Text)
        ' Focus goes into the customer combo and out again with no change. The ship-to must then
        ' stay Fremantle rather than being refilled from the customer.
        Assert.True(Ctl(Of MultiColumnCombo)(frm, "jsmcCustomerID").Focus())
        Application.DoEvents()
        Assert.True(Ctl(Of TextBox)(frm, "txtFreight").Focus())
        Application.DoEvents()
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxDetails")
        Cell(g, 0, "Quantity", 5)
        ClickOK(frm)
        ' The join reads order 1 with its one line, now of quantity 5.
        Assert.Equal("Fremantle:5", Sql("SELECT ShipCity || ':' || Quantity FROM Orders JOIN [Order Details] USING (OrderID)"))
    End Sub

    <Fact>
    Public Sub EditAfterAnInGridEditOpensTheEditorAndTheEditIsSavedOnLeavingTheView()
        Dim main As frmMain = Start("Orders1")
        Dim view As OrdersView = DirectCast(main.ActiveView, OrdersView)
        ' The freight of order 1 is changed in the view's own grid, not through the editor.
        Cell(view.GridEX, 0, "Freight", 5)
        view.Edit()
        Dim frm As frmOrders = Editor(Of frmOrders)()
        Assert.NotNull(frm)
        Ctl(Of Button)(frm, "btnCancel").PerformClick()
        ' Cancelling the editor must not drop the grid edit: leaving the view saves it, so Freight
        ' reads 5.
        main.SelectedCatalog = App.RootCatalog
        Assert.Equal(5, CInt(Sql("SELECT Freight FROM Orders")))
    End Sub

    <Fact>
    Public Sub AnOrderDeletedInItsEditorIsGoneAfterLeavingTheView()
        Dim main As frmMain = Start("Orders1")
        main.ActiveView.Edit()
        Dim frm As frmOrders = Editor(Of frmOrders)()
        ' Yes answers the delete confirmation.
        TestApp.WhenModal(Sub(m) m.DialogResult = DialogResult.Yes, Sub() Ctl(Of Button)(frm, "btnDelete").PerformClick())
        Application.DoEvents()
        ' The row leaves the view at once, but the database loses it only when the view is left.
        Assert.Equal(0, DirectCast(main.ActiveView, OrdersView).GridEX.RecordCount)
        main.SelectedCatalog = App.RootCatalog
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Orders")))
    End Sub

    <Fact>
    Public Sub AShipperAddedInTheShippersDialogIsSavedAndOfferedAsShipVia()
        Dim main As frmMain = Start("Orders1")
        main.ActiveView.AddNew()
        Dim frm As frmOrders = Editor(Of frmOrders)()
        TestApp.WhenModal(Sub(d)
                              Dim g As GridEX = Ctl(Of GridEX)(d, "GridEX1")
                              ' Add starts a new shipper row, and its company name is set before
                              ' OK saves it.
                              Ctl(Of Button)(d, "btnAdd").PerformClick()
                              g.Focus()
                              g.SetValue("CompanyName", "DHL")
                              Dim ok As Button = Ctl(Of Button)(d, "btnOK")
                              ok.Focus()
                              ok.PerformClick()
                              ' If OK left the dialog open, Cancel ends its modal loop so the test
                              ' cannot hang; the assertions below still need the saved row.
                              If d.Visible Then d.DialogResult = DialogResult.Cancel
                          End Sub, Sub() Ctl(Of Button)(frm, "btnShippers").PerformClick())
        ' The seeded shipper is ID 1, so the new one is 2, and the Ship Via list must now offer
        ' it.
        Assert.Equal("DHL", Sql("SELECT CompanyName FROM Shippers WHERE ShipperID = 2"))
        Assert.Contains(Ctl(Of ValueListUpDown)(frm, "jsudShipVia").ValueList, Function(i) i.Text = "DHL")
        Ctl(Of Button)(frm, "btnCancel").PerformClick()
    End Sub

    <Fact>
    Public Sub ASaleOfAServiceAndAProductIsSavedWithItsTotalAndListed()
        Dim main As frmMain = Start("Sales")
        main.ActiveView.AddNew()
        Dim frm As frmSales = Editor(Of frmSales)()
        Assert.Equal("Sales - New Sale", frm.Text)
        Choose(frm, "C1", 1)
        Ctl(Of MultiColumnCombo)(frm, "jsmcPayMethod").Focus()
        Ctl(Of MultiColumnCombo)(frm, "jsmcPayMethod").Value = 1
        Ctl(Of TextBox)(frm, "txtFreight").Focus()
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxPurchaseDetails")
        ' The first line takes ItemID 1 with the line's default type, which the saved row shows as
        ' 1, the Cut service: 2 × 30 = 60.
        Cell(g, 0, "ItemID", 1)
        Cell(g, 0, "Quantity", 2)
        Assert.True(g.UpdateData())
        g.MoveToNewRecord()
        ' A second line on the new record row gets Product and Shampoo through the drop-downs: 1 ×
        ' 12.5, for a total of 72.50.
        Pick(g, g.Row, "PurchaseType", "Product")
        Pick(g, g.Row, "ItemID", "Shampoo")
        Assert.True(g.UpdateData())
        Assert.Contains("72.50", Ctl(Of TextBox)(frm, "txtTotal").Text)
        ClickOK(frm)
        ' Sale 2 is for C1, costs 72.5 and is marked paid.
        Assert.Equal("C1:72.5:1", Sql("SELECT CustomerID || ':' || TotalCost || ':' || Paid FROM Purchases WHERE PurchaseID = 2"))
        ' Two lines, the service and then the product, each given as type/item/quantity/price.
        Assert.Equal("1/1/2/60 2/1/1/12.5", Sql("SELECT group_concat(PurchaseType || '/' || ItemID || '/' || Quantity || '/' || PurchasePrice, ' ') FROM PurchaseDetails WHERE PurchaseID = 2"))
        Assert.Equal(2, DirectCast(main.ActiveView, SalesView).GridEX.RecordCount)
    End Sub

    <Fact>
    Public Sub ASaleEditedFromTheSalesViewSavesItsChangedLine()
        Dim main As frmMain = Start("Sales")
        ' Discount 2 has a calculation type the editor does not know.
        Sql("INSERT INTO Discounts (DiscountID, Discount, CalcType, Rate) VALUES (2, 'Other', 'X', 0.5)")
        SelectFirst(DirectCast(main.ActiveView, SalesView).GridEX)
        main.ActiveView.Edit()
        Dim frm As frmSales = Editor(Of frmSales)()
        Assert.Equal("Sales - Sale # 1", frm.Text)
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxPurchaseDetails")
        ' With no discount, and with a discount of a kind it does not know, the line keeps its price.
        Cell(g, 0, "DiscountID", DBNull.Value)
        Cell(g, 0, "Quantity", 3)
        ' With no discount, three cuts at 30 price the line at 90.
        Assert.Equal(90D, CDec(g.GetValue("PurchasePrice")))
        ' Setting the unknown discount leaves the price at 90, which is saved both on the line and
        ' as the sale total.
        Cell(g, 0, "DiscountID", 2)
        ClickOK(frm)
        Assert.Equal("3:90", Sql("SELECT Quantity || ':' || PurchasePrice FROM PurchaseDetails"))
        Assert.Equal(90, CInt(Sql("SELECT TotalCost FROM Purchases")))
    End Sub

    <Fact>
    Public Sub ASaleDeletedInItsEditorIsGoneAfterLeavingTheView()
        Dim main As frmMain = Start("Sales")
        SelectFirst(DirectCast(main.ActiveView, SalesView).GridEX)
        main.ActiveView.Edit()
        Dim frm As frmSales = Editor(Of frmSales)()
        ' Yes confirms the delete; the row is removed from the database only once the view is
        ' left.
        TestApp.WhenModal(Sub(m) m.DialogResult = DialogResult.Yes, Sub() Ctl(Of Button)(frm, "btnDelete").PerformClick())
        Application.DoEvents()
        main.SelectedCatalog = App.RootCatalog
        Assert.Equal(0, CInt(Sql("SELECT COUNT(*) FROM Purchases")))
    End Sub

    <Fact>
    Public Sub ASaleMadeFromAnAppointmentStartsWithItsServiceAndMarksItSold()
        Dim main As frmMain = Start("Home")
        Sql("INSERT INTO Appointments (Subject, OwnerID, StartDate, EndDate, CustomerID, ServiceID) VALUES ('Cut', 1, ?, ?, 'C1', 1)", Date.Today.AddHours(10), Date.Today.AddHours(11))
        MainWindowTests.SelectCatalog(main, "Schedule")
        Dim appt As Janus.Windows.Schedule.ScheduleAppointment = DirectCast(main.ActiveView, ScheduleView).ScheduleControl.Appointments(0)
        Dim frm As New frmSales
        ' MakeSale fills a new sale from the appointment: customer C1, owner 1 as the employee,
        ' and service 1 as one line at 30.
        frm.MakeSale(appt)
        Assert.Equal("Sales - New Sale", frm.Text)
        ClickOK(frm)
        Assert.Equal("C1:1:30", Sql("SELECT CustomerID || ':' || EmployeeID || ':' || TotalCost FROM Purchases WHERE PurchaseID = 2"))
        Assert.Equal("1/1/1/30", Sql("SELECT PurchaseType || '/' || ItemID || '/' || Quantity || '/' || PurchasePrice FROM PurchaseDetails WHERE PurchaseID = 2"))
        ' The stored appointment is marked as sold.
        Assert.NotEqual(0, CInt(Sql("SELECT SaleDone FROM Appointments")))
        ' The schedule's own copy is marked too, so "Enter sale" refuses a second sale at once.
        Assert.True(CBool(appt.GetValue("SaleDone")))
    End Sub

    <Fact>
    Public Sub ASaleEditedInTheSalesGridIsSavedOnLeavingTheView()
        Dim main As frmMain = Start("Sales")
        Dim g As GridEX = DirectCast(main.ActiveView, SalesView).GridEX
        SelectFirst(g)
        g.Focus()
        ' TotalCost of sale 1 is typed into the Sales grid itself.
        Cell(g, g.Row, "TotalCost", 45)
        ' The user clicks the Home item: the focus leaves the grid, then the view changes.
        Assert.True(Ctl(Of Control)(main, "bbarMain").Focus())
        ' Leaving the view saves the grid edit, so the total reads 45.
        main.SelectedCatalog = App.RootCatalog
        Assert.Equal(45, CInt(Sql("SELECT TotalCost FROM Purchases")))
    End Sub

    Private Declare Function posix_openpt Lib "libc" (ByVal flags As Integer) As Integer
    Private Declare Function grantpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function unlockpt Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function ptsname Lib "libc" (ByVal fd As Integer) As IntPtr
    Private Declare Function read Lib "libc" (ByVal fd As Integer, ByVal buf() As Byte, ByVal count As IntPtr) As IntPtr
    Private Declare Function close Lib "libc" (ByVal fd As Integer) As Integer

    <Fact>
    Public Sub ACompletedSaleSendsTheTriggerToTheCashDrawerPort()
        ' A pseudo-terminal (read, write, no controlling terminal, non-blocking) stands for the drawer's line.
        Dim master As Integer = posix_openpt(&H902)
        ' grantpt and unlockpt must succeed before the slave side, named by ptsname, can be opened
        ' by the code under test.
        Assert.True(master >= 0 AndAlso grantpt(master) = 0 AndAlso unlockpt(master) = 0)
        ' The settings go into this process's loaded configuration (Mono's), and are taken out afterwards.
        Dim sys As Object = GetType(Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).GetValue(Nothing)
        ' These are the AppSettings of that loaded configuration, where the three drawer settings
        ' are added.
        Dim settings = DirectCast(sys.GetType().GetProperty("Configuration", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(sys), Configuration.Configuration).AppSettings.Settings
        Dim keys As String() = {"HasCashDrawer", "Trigger", "Port"}
        Try
            ' Turns the drawer on, sets its trigger value to 7 and sets its port to the
            ' pseudo-terminal's slave device path.
            settings.Add(keys(0), "True")
            settings.Add(keys(1), "7")
            settings.Add(keys(2), Runtime.InteropServices.Marshal.PtrToStringAnsi(ptsname(master)))
            Dim main As frmMain = Start("Sales")
            SelectFirst(DirectCast(main.ActiveView, SalesView).GridEX)
            main.ActiveView.Edit()
            ' Saving sale 1 through OK is the completed sale that should reach the drawer.
            ClickOK(Editor(Of frmSales)())
            Dim buf(15) As Byte
            ' The master side is non-blocking, so read returns at once. A 16-byte buffer would
            ' catch any extra bytes, and exactly one byte, 7, is expected.
            Assert.Equal(1, CInt(read(master, buf, New IntPtr(16))))
            Assert.Equal(7, CInt(buf(0)))
        Finally
            ' Removing the keys and closing the master keeps the drawer off and the device free
            ' for later tests.
            For Each k As String In keys : settings.Remove(k) : Next
            close(master)
        End Try
    End Sub

    <Fact>
    Public Sub AnItemPickedAfterItsQuantityIsPricedForThatQuantity()
        Dim main As frmMain = Start("Sales")
        main.ActiveView.AddNew()
        Dim frm As frmSales = Editor(Of frmSales)()
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxPurchaseDetails")
        ' The quantity is set before the item; picking Cut then prices the line for quantity 2: 2
        ' × 30 = 60.00.
        Cell(g, 0, "Quantity", 2)
        Pick(g, 0, "ItemID", "Cut")
        Assert.True(g.UpdateData())
        Assert.Contains("60.00", Ctl(Of TextBox)(frm, "txtTotal").Text)
        Ctl(Of Button)(frm, "btnCancel").PerformClick()
    End Sub

    <Fact>
    Public Sub CancelOnAnEmptyNewOrderAndNewSaleClosesThem()
        Dim main As frmMain = Start("Orders1")
        main.ActiveView.AddNew()
        Dim order As frmOrders = Editor(Of frmOrders)()
        ' Cancel on an untouched new editor closes it without a prompt.
        Ctl(Of Button)(order, "btnCancel").PerformClick()
        Assert.False(order.Visible)
        MainWindowTests.SelectCatalog(main, "Sales")
        main.ActiveView.AddNew()
        Dim sale As frmSales = Editor(Of frmSales)()
        Ctl(Of Button)(sale, "btnCancel").PerformClick()
        Assert.False(sale.Visible)
    End Sub

End Class
