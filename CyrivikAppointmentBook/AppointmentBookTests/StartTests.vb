''' <summary>
''' Tests the program's start-up through TestApp.Start, which deletes the database and builds
''' frmMain on the Home view. The first test checks that the window is shown on the dashboard and
''' that the database file exists again. The second test selects each catalog from the button bar,
''' then from the folder tree, checking the active view, the catalog label and the Print menu state.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheHomeDashboardOnANewDatabase()
        Dim main As frmMain = TestApp.Start()
        Assert.True(main.Visible)
        Assert.IsType(Of DashBoard)(main.ActiveView)
        Assert.True(IO.File.Exists(IO.Path.Combine(App.GetLayoutDataPath(), "AppointmentBook.mdb")))
    End Sub

    <Fact>
    Public Sub EachCatalogOfTheButtonBarAndTheFolderTreeOpensItsView()
        Dim main As frmMain = TestApp.Start()
        Dim views As New Dictionary(Of String, Type) From {{"Home", GetType(DashBoard)}, {"Schedule", GetType(ScheduleView)},
            {"Timeline", GetType(TimeLineView)}, {"Sales", GetType(SalesView)}, {"Reports", GetType(ReportsView)},
            {"Customers1", GetType(CustomersView)}, {"Employees1", GetType(EmployeesView)}, {"Suppliers1", GetType(SuppliersView)},
            {"Products1", GetType(ProductsView)}, {"Orders1", GetType(OrdersView)}, {"Services1", GetType(ServicesView)}}
        ' A user's click on each button bar item.
        For Each key As String In {"Schedule", "Timeline", "Sales", "Reports", "Customers1", "Employees1", "Suppliers1", "Products1", "Orders1", "Services1", "Home"}
            ' Home comes last because the form starts on Home, so selecting it here tests the
            ' switch back to the dashboard from Services.
            ScheduleTests.SelectCatalog(main, key)
            Assert.IsType(views(key), main.ActiveView)
            ' The keys are the second CatalogNode argument, but the label shows the catalog's
            ' Name: key "Customers1" should show "Customers".
            Assert.Equal(main.SelectedCatalog.Name, CType(MainWindowTests.Field(main, "lblCatalogName"), Label).Text)
        Next
        ' The folder tree, with its group nodes, which show the dashboard.
        MainWindowTests.ClickMenu(main, "mnuView", "mnuFoldersListVisibility")
        Dim tree As TreeView = CType(MainWindowTests.Field(main, "tvwCatalogs"), TreeView)
        ' The tree follows RootCatalog, so Nodes(0).Nodes(1).Nodes(0) is Home, then Data Views,
        ' then Customers.
        tree.SelectedNode = tree.Nodes(0).Nodes(1).Nodes(0)
        Assert.IsType(Of CustomersView)(main.ActiveView)
        ' Nodes(0).Nodes(0) is the Task Views group; a group node becomes the selected catalog but
        ' shows the dashboard.
        tree.SelectedNode = tree.Nodes(0).Nodes(0)
        Assert.Equal("Task Views", main.SelectedCatalog.Name)
        Assert.IsType(Of DashBoard)(main.ActiveView)
        ' Raising OnPopup makes the File menu refresh its items the way opening it would; with the
        ' dashboard active, Print should be disabled.
        MainWindowTests.Raise(MainWindowTests.Field(main, "mnuFile"), "OnPopup", EventArgs.Empty)
        Assert.False(CType(MainWindowTests.Field(main, "mnuPrint"), MenuItem).Enabled)
    End Sub

End Class
