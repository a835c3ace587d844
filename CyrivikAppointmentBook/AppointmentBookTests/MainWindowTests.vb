Imports GX = Janus.Windows.GridEX

' The main window's own jobs: menus, toolbar, view switching, the status bar, the View menu's
' grid dialogs (GridEXHandler) and the Home dashboard.
Public Class MainWindowTests

    ''' <summary>
    ''' Every reflection lookup below uses these flags, so private and Friend designer members are
    ''' found as well as public ones; static members are not searched.
    ''' </summary>
    Private Const Any As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ' A designer field of a form or control (Friend WithEvents).
    Friend Shared Function Field(ByVal o As Object, ByVal name As String) As Object
        ' A VB WithEvents variable is reached as a property of that name, which is why GetProperty
        ' is used rather than GetField. For an unknown name GetProperty returns Nothing, and then
        ' the GetValue call throws.
        Return o.GetType().GetProperty(name, Any).GetValue(o, Nothing)
    End Function

    ''' <summary>
    ''' Calls a protected event-raising method such as OnPopup or OnColumnClick on a control, so a
    ''' test fires the event as the framework would, with no real mouse or keyboard.
    ''' </summary>
    Friend Shared Sub Raise(ByVal o As Object, ByVal method As String, ByVal e As Object)
        Dim t As Type = o.GetType()
        ' Walks up from the runtime type to the nearest type that itself declares a method of that
        ' name. If no type does, t becomes Nothing and the loop throws. If the found type has two
        ' overloads of that name, GetMethod throws as an ambiguous match.
        Do Until t.GetMethod(method, Any Or BindingFlags.DeclaredOnly) IsNot Nothing
            t = t.BaseType
        Loop
        ' The lookup is repeated on the type the loop stopped at, and the method is invoked with e
        ' as its single argument, so it must take exactly one parameter.
        t.GetMethod(method, Any Or BindingFlags.DeclaredOnly).Invoke(o, New Object() {e})
    End Sub

    ' Opens a main menu (its Popup) and clicks the item.
    Friend Shared Sub ClickMenu(ByVal main As frmMain, ByVal menu As String, ByVal item As String)
        ' Raising the menu's Popup first lets the window set each item's Enabled and Text for the
        ' current view, as opening the menu would, before the item is clicked.
        Raise(Field(main, menu), "OnPopup", EventArgs.Empty)
        CType(Field(main, item), MenuItem).PerformClick()
    End Sub

    Friend Shared Sub ClickButton(ByVal main As frmMain, ByVal button As String)
        ' The toolbar's click handler is called directly, with the button wrapped in its event
        ' args and Nothing as sender, so this works only while the handler reads the button from
        ' the args.
        main.tbMain_ButtonClick(Nothing, New ToolBarButtonClickEventArgs(CType(Field(main, button), ToolBarButton)))
    End Sub

    Friend Shared Sub SelectCatalog(ByVal main As frmMain, ByVal key As String)
        ' Setting SelectedCatalog switches the window's view. The node comes from a search of the
        ' whole catalog tree, and an unknown key gives Nothing.
        main.SelectedCatalog = Find(App.RootCatalog, key)
        ' Lets queued window messages run, so the new view has finished loading and laying out
        ' before the test looks at it.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Depth-first search in pre-order: a node is tested before its children, and the children in
    ''' their order, so the first match wins. It returns Nothing when no node in the subtree has the
    ''' key.
    ''' </summary>
    Friend Shared Function Find(ByVal c As CatalogNode, ByVal key As String) As CatalogNode
        If c.Key = key Then Return c
        For Each child As CatalogNode In c.Catalogs
            Dim f As CatalogNode = Find(child, key)
            If f IsNot Nothing Then Return f
        Next
        Return Nothing
    End Function

    Private Shared Sub AddCustomers()
        ' Three customers with different last and first names. Grouped by last name they make
        ' three groups of one record each, and their first names sort descending as Zoe, Mia, Bob;
        ' the grid tests below rely on both.
        For Each c As String() In {New String() {"ZAD01", "Zoe", "Adams", "Perth"}, New String() {"BCL02", "Bob", "Clark", "WA"}, New String() {"MJO03", "Mia", "Jones", "NSW"}}
            ' The four values go in as parameters for the four question marks, in column order.
            Sql("INSERT INTO Customers (CustomerID, FirstName, LastName, State) VALUES (?, ?, ?, ?)", c(0), c(1), c(2), c(3))
        Next
    End Sub

    ' The Customers view with three customers; its saved layout is removed when the test ends.
    Friend Shared Function Customers(ByRef main As frmMain) As GX.GridEX
        ' main is ByRef so the caller also gets the started window, which it needs for the menus
        ' and for ForgetLayout.
        main = TestApp.Start()
        ' The rows are written before the view is chosen, so the view loads them when it opens.
        AddCustomers()
        SelectCatalog(main, "Customers1")
        ' Returns the grid of the view just opened; the tests then act on this same instance.
        Return main.ActiveView.GetGridEXHandler.GridEX
    End Function

    Private Shared Sub ForgetLayout(ByVal main As frmMain)
        ' The view is left before the file is deleted. A layout written when the view closes is
        ' then removed too, and the next test starts from the designed layout.
        main.SelectedCatalog = App.RootCatalog
        IO.File.Delete(IO.Path.Combine(App.GetLayoutDataPath(), "Customers.gxl"))
    End Sub

    ' Opens a View menu dialog and lets fill set its controls before OK.
    Private Shared Sub ViewDialog(ByVal main As frmMain, ByVal item As String, ByVal fill As Action(Of Form))
        ' The first lambda handles the modal dialog that the second lambda opens. fill sets the
        ' controls, then the dialog's AcceptButton is clicked so its OK path applies the changes.
        TestApp.WhenModal(Sub(f)
                              fill(f)
                              CType(f.AcceptButton, Button).PerformClick()
                          End Sub, Sub() ClickMenu(main, "mnuView", item))
    End Sub

    Private Shared Sub Choose(ByVal cb As ComboBox, ByVal text As String)
        ' FindIndex gives -1 when no item has that text, and SelectedIndex -1 leaves the combo
        ' with nothing chosen rather than failing.
        cb.SelectedIndex = cb.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString() = text)
    End Sub

    Private Shared Function Combos(ByVal f As Form) As ComboBox()
        ' Returns only the form's direct child combos, in the order of its Controls collection.
        ' The tests index this array by position, so they depend on that order.
        Return f.Controls.OfType(Of ComboBox)().ToArray()
    End Function

    <Fact>
    Public Sub HelpAboutShowsTheAboutBoxThatClosesWithClose()
        Dim main As frmMain = TestApp.Start()
        Dim shown As Form = Nothing
        TestApp.WhenModal(Sub(f)
                              shown = f
                              ' Closing through the box's own Close button ends the modal loop;
                              ' the test then checks that the box shown was a frmAbout and is now
                              ' hidden.
                              CType(Field(f, "btnClose"), Button).PerformClick()
                          End Sub, Sub() ClickMenu(main, "mnuHelp", "mnuAbout"))
        Assert.IsType(Of frmAbout)(shown)
        Assert.False(shown.Visible)
    End Sub

    <Fact>
    Public Sub HelpTopicsHasItsHelpFileBesideTheProgram()
        ' The help file is looked for in the folder that App.GetLayoutDataPath returns.
        Assert.True(IO.File.Exists(IO.Path.Combine(App.GetLayoutDataPath(), "ApptBook.chm")))
    End Sub

    <Fact>
    Public Sub ExplorerBarAndFoldersListShowAndHide()
        Dim main As frmMain = TestApp.Start()
        Dim tree As TreeView = CType(Field(main, "tvwCatalogs"), TreeView)
        ' The folders tree starts hidden, so the first View click shows it, with Home as its first
        ' node.
        Assert.False(tree.Visible)
        ClickMenu(main, "mnuView", "mnuFoldersListVisibility")
        Assert.True(tree.Visible)
        Assert.Equal("Home", tree.Nodes(0).Text)
        ClickMenu(main, "mnuView", "mnuExplorerBarVisibility")
        Assert.False(CType(Field(main, "bbarMain"), Control).Visible)
    End Sub

    <Fact>
    Public Sub NewOnTheToolbarOpensTheViewsEditorAndTheProductsDropDownOffersCategories()
        Dim main As frmMain = TestApp.Start()
        SelectCatalog(main, "Customers1")
        Dim shown As Form = Nothing
        TestApp.WhenModal(Sub(f)
                              shown = f
                              ' Cancel closes each editor at once so the test can go on; only the
                              ' type of the form shown is checked.
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() ClickButton(main, "tbtnNew"))
        Assert.IsType(Of frmCustomers)(shown)
        SelectCatalog(main, "Products1")
        Dim btn As ToolBarButton = CType(Field(main, "tbtnNew"), ToolBarButton)
        ' In the Products view the New button is a drop-down, whose menu offers the categories
        ' item; on Home the button is disabled.
        Assert.Equal(ToolBarButtonStyle.DropDownButton, btn.Style)
        TestApp.WhenModal(Sub(f)
                              shown = f
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() CType(Field(main, "mnuNewProductItemCategory"), MenuItem).PerformClick())
        Assert.IsType(Of frmProductCategories)(shown)
        SelectCatalog(main, "Home")
        Assert.False(btn.Enabled)
    End Sub

    <Fact>
    Public Sub FileNewCustomerOpensAnEmptyCustomerEditorFromAnyView()
        Dim main As frmMain = TestApp.Start()
        Dim shown As Form = Nothing
        TestApp.WhenModal(Sub(f)
                              shown = f
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() CType(Field(main, "mnuNewCustomer"), MenuItem).PerformClick())
        Assert.IsType(Of frmCustomers)(shown)
    End Sub

    <Fact>
    Public Sub OpenSelectedItemOpensTheSelectedCustomer()
        Dim main As frmMain = Nothing
        Dim grid As GX.GridEX = Customers(main)
        ' Finds the grid position of the record MJO03, skipping group rows, so Open Selected acts
        ' on that customer.
        grid.Row = Enumerable.Range(0, grid.RowCount).First(Function(i) grid.GetRow(i).RowType = GX.RowType.Record AndAlso CStr(grid.GetRow(i).Cells("CustomerID").Value) = "MJO03")
        Dim ids As New List(Of String)
        TestApp.WhenModal(Sub(f)
                              ' Collects the Text of the dialog and of every control inside it,
                              ' recursively, so the customer's ID and last name are found wherever
                              ' the editor shows them.
                              Dim walk As Action(Of Control) = Sub(c)
                                                                   ids.Add(c.Text)
                                                                   For Each child As Control In c.Controls : walk(child) : Next
                                                               End Sub
                              walk(f)
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() ClickMenu(main, "mnuFile", "mnuOpenSelected"))
        Assert.Contains("MJO03", ids)
        Assert.Contains("Jones", ids)
    End Sub

    <Fact>
    Public Sub TheViewsComboSwitchesTheDefinedLayout()
        Dim main As frmMain = TestApp.Start()
        SelectCatalog(main, "Customers1")
        Dim cbo As ComboBox = CType(Field(main, "cboViews"), ComboBox)
        Assert.Contains("Address Cards", cbo.Items.Cast(Of String)())
        ' Choosing an item in the combo is enough to switch the view's current layout; no button
        ' click is needed.
        cbo.SelectedItem = "Address Cards"
        Assert.Equal("Address Cards", main.ActiveView.CurrentView)
        Assert.Equal(GX.View.CardView, main.ActiveView.GetGridEXHandler.GridEX.View)
        ' Without this, the layout change would be saved and seen by later tests.
        ForgetLayout(main)
    End Sub

    <Fact>
    Public Sub PeriodButtonsAndMultiOwnerSetTheSchedule()
        Dim main As frmMain = TestApp.Start()
        SelectCatalog(main, "Schedule")
        Dim schedule As Janus.Windows.Schedule.Schedule = CType(main.ActiveView, ScheduleView).ScheduleControl
        ClickButton(main, "tbtnMonth")
        Assert.Equal(Janus.Windows.Schedule.ScheduleView.Month, schedule.View)
        Assert.True(CType(Field(main, "tbtnMonth"), ToolBarButton).Pushed)
        Assert.False(CType(Field(main, "tbtnDay"), ToolBarButton).Pushed)
        Dim multi As ToolBarButton = CType(Field(main, "tbtnMultiOwner"), ToolBarButton)
        ' Calling the handler directly skips the toggle that a real click makes, so Pushed is
        ' flipped here first. The handler then reads it, sets MultiOwner to match, and disables
        ' the employee combo while MultiOwner is on.
        multi.Pushed = Not multi.Pushed
        ClickButton(main, "tbtnMultiOwner")
        Assert.Equal(multi.Pushed, schedule.MultiOwner)
        Assert.Equal(Not multi.Pushed, CType(Field(main, "jsmcEmployeeID"), Control).Enabled)
    End Sub

    <Fact>
    Public Sub TheStatusBarCountsTheViewsRecords()
        ' Four, not the designer's fixed 3.
        Dim main As frmMain = TestApp.Start()
        AddCustomers()
        Sql("INSERT INTO Customers (CustomerID, LastName) VALUES ('KLO04', 'Lowe')")
        SelectCatalog(main, "Customers1")
        ' The count comes from the rows in the view: three from AddCustomers plus KLO04 gives 4.
        Assert.Equal("4 Records", CType(Field(main, "sbPanel1"), StatusBarPanel).Text)
        ' A customer saved by the editor comes into the view's DataSet; the count follows.
        main.ActiveView.DataSet.Customers.LoadDataRow(New Object() {"KNE05", "Neal"}, True)
        ' Lets the window handle the row change before the status text is read again, which should
        ' now say 5 Records.
        Application.DoEvents()
        Assert.Equal("5 Records", CType(Field(main, "sbPanel1"), StatusBarPanel).Text)
        SelectCatalog(main, "Home")
        ' The Home view has no record grid, so the panel is cleared.
        Assert.Equal("", CType(Field(main, "sbPanel1"), StatusBarPanel).Text)
    End Sub

    <Fact>
    Public Sub ShowFieldsHidesAndMovesColumnsAndTheChangeSurvivesSwitchingViews()
        Dim main As frmMain = Nothing
        Dim grid As GX.GridEX = Customers(main)
        Try
            ViewDialog(main, "mnuShowFields", Sub(f)
                                                  Dim lst As CheckedListBox = f.Controls.OfType(Of CheckedListBox)().Single()
                                                  ' Title is unchecked, then the item right after it
                                                  ' is selected and moved up, so that item, Address,
                                                  ' ends up before Title.
                                                  Dim i As Integer = lst.Items.Cast(Of Object)().ToList().FindIndex(Function(o) o.ToString() = "Title")
                                                  lst.SetItemChecked(i, False)
                                                  lst.SelectedIndex = i + 1
                                                  f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Move Up").PerformClick()
                                              End Sub)
            ' Leaving the view and coming back reloads it, showing the change is kept beyond one
            ' grid instance.
            SelectCatalog(main, "Home")
            SelectCatalog(main, "Customers1")
            Dim cols As GX.GridEXColumnCollection = main.ActiveView.GetGridEXHandler.GridEX.RootTable.Columns
            Assert.False(cols("Title").Visible)
            Assert.True(cols("Address").Visible)
            Assert.True(cols("Address").Position < cols("Title").Position)
            ' And a restart: the view saved it in its layout file.
            main = TestApp.Start()
            SelectCatalog(main, "Customers1")
            Assert.False(main.ActiveView.GetGridEXHandler.GridEX.RootTable.Columns("Title").Visible)
        Finally
            ' Runs even when an assertion fails, so the changed layout never leaks into other
            ' tests.
            ForgetLayout(main)
        End Try
    End Sub

    <Fact>
    Public Sub SortAndGroupByReplaceTheKeysWithTheChosenColumns()
        Dim main As frmMain = Nothing
        Dim grid As GX.GridEX = Customers(main)
        Try
            ' The Customers view starts grouped by one column; choosing (None) in Group By removes
            ' that group.
            Assert.Equal(1, grid.RootTable.Groups.Count)
            ViewDialog(main, "mnuGroupBy", Sub(f) Choose(Combos(f)(0), "(None)"))
            Assert.Equal(0, grid.RootTable.Groups.Count)
            ViewDialog(main, "mnuSort", Sub(f)
                                            Choose(Combos(f)(0), "First Name")
                                            Choose(Combos(f)(1), "Descending")
                                        End Sub)
            Assert.Equal("FirstName", grid.RootTable.SortKeys(0).Column.Key)
            ' With no groups left, every row is a record, so the rows read straight off in
            ' descending first-name order.
            Dim names As String() = grid.GetRows().Select(Function(r) CStr(r.Cells("FirstName").Value)).ToArray()
            Assert.Equal(New String() {"Zoe", "Mia", "Bob"}, names)
        Finally
            ForgetLayout(main)
        End Try
    End Sub

    <Fact>
    Public Sub FormatViewAndAutomaticFormattingChangeTheGrid()
        Dim main As frmMain = Nothing
        Dim grid As GX.GridEX = Customers(main)
        Try
            ViewDialog(main, "mnuAutomaticFormatting", Sub(f)
                                                           Choose(Combos(f)(0), "State")
                                                           Choose(Combos(f)(1), "Equal")
                                                           ' The rule matches rows whose State equals WA, so
                                                           ' Bob Clark's row gets a yellow back colour; Add
                                                           ' puts the condition in before OK.
                                                           f.Controls.OfType(Of TextBox)().Single().Text = "WA"
                                                           Choose(Combos(f)(3), "Yellow")
                                                           f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Add").PerformClick()
                                                       End Sub)
            Dim fc As GX.GridEXFormatCondition = grid.RootTable.FormatConditions(0)
            Assert.Equal("State", fc.Column.Key)
            Assert.Equal(Drawing.Color.Yellow.ToArgb(), fc.FormatStyle.BackColor.ToArgb())
            ViewDialog(main, "mnuFormatView", Sub(f)
                                                  Choose(Combos(f)(0), "CardView")
                                                  Choose(Combos(f)(1), "Horizontal")
                                              End Sub)
            Assert.Equal(GX.View.CardView, grid.View)
            Assert.Equal(GX.GridLines.Horizontal, grid.GridLines)
            ' In card view Group By and the Group By Box are off, and Expand/Collapse is for cards.
            Raise(Field(main, "mnuView"), "OnPopup", EventArgs.Empty)
            ' Card view has no groups, so the popup handling turns off Group By and its box and
            ' renames Expand/Collapse for cards.
            Assert.False(CType(Field(main, "mnuGroupBy"), MenuItem).Enabled)
            Assert.False(CType(Field(main, "mnuGroupByboxVisibility"), MenuItem).Enabled)
            Assert.Equal("Expand/Collapse Cards...", CType(Field(main, "mnuExpandCollapse"), MenuItem).Text)
        Finally
            ForgetLayout(main)
        End Try
    End Sub

    <Fact>
    Public Sub ViewSummaryTellsTheCurrentFieldsSortAndGroups()
        Dim main As frmMain = Nothing
        Customers(main)
        Dim text As String = Nothing
        TestApp.WhenModal(Sub(f)
                              ' The summary is read from the dialog's first label, then the dialog
                              ' is dismissed with its CancelButton.
                              text = f.Controls.OfType(Of Label)().First().Text
                              CType(f.CancelButton, Button).PerformClick()
                          End Sub, Sub() ClickMenu(main, "mnuView", "mnuViewSummary"))
        Assert.Contains("Group By: Last Name (Ascending)", text)
        Assert.Contains("Fields: ", text)
        Assert.Contains("Customer ID", text)
    End Sub

    <Fact>
    Public Sub ExpandCollapseAndTheGroupByBoxFollowTheGridsGroups()
        Dim main As frmMain = Nothing
        Dim grid As GX.GridEX = Customers(main)
        Try
            Dim expand As MenuItem = CType(Field(main, "mnuExpandCollapse"), MenuItem)
            Raise(Field(main, "mnuView"), "OnPopup", EventArgs.Empty)
            ' Expand/Collapse is on while the grid has groups.
            Assert.True(expand.Enabled)
            CType(Field(main, "mnuCollapse"), MenuItem).PerformClick()
            ' There are three groups with one customer each. Collapsed, only the three group rows
            ' show; expanded, each group adds its record, so 3 + 3 = 6.
            Assert.Equal(3, grid.RowCount)
            CType(Field(main, "mnuExpand"), MenuItem).PerformClick()
            Assert.Equal(6, grid.RowCount)
            Dim box As Boolean = grid.GroupByBoxVisible
            ClickMenu(main, "mnuView", "mnuGroupByboxVisibility")
            ' The View item flips the group-by box from whatever state it was in.
            Assert.NotEqual(box, grid.GroupByBoxVisible)
            ' No groups: nothing to expand or collapse.
            grid.RootTable.Groups.Clear()
            Raise(Field(main, "mnuView"), "OnPopup", EventArgs.Empty)
            Assert.False(expand.Enabled)
            ' No grid at all: every grid command is off.
            SelectCatalog(main, "Home")
            Raise(Field(main, "mnuView"), "OnPopup", EventArgs.Empty)
            ' On Home there is no grid, so Sort is off as well as Expand/Collapse.
            Assert.False(expand.Enabled)
            Assert.False(CType(Field(main, "mnuSort"), MenuItem).Enabled)
        Finally
            ForgetLayout(main)
        End Try
    End Sub

    <Fact>
    Public Sub TheDashboardShowsTodaysAppointmentsAndTheProductsToReorder()
        Dim main As frmMain = TestApp.Start()
        ' The employee gets ID 1, which matches the appointment's OwnerID.
        Sql("INSERT INTO Employees (FirstName, LastName) VALUES ('Ann', 'Lee')")
        Sql("INSERT INTO Appointments (Subject, OwnerID, StartDate, EndDate) VALUES ('Cut', 1, ?, ?)", Date.Today.AddHours(10), Date.Today.AddHours(11))
        ' Wax at 9 in stock against a level of 10, and Balm at 10 against 12, are below their
        ' reorder levels. Gel, at exactly 10 against 10, is not, and the list is expected to leave
        ' it out.
        Sql("INSERT INTO Products (ProductName, QuantityPerUnit, UnitsInStock, ReorderLevel) VALUES ('Wax', 'jar', 9, 10)")
        Sql("INSERT INTO Products (ProductName, QuantityPerUnit, UnitsInStock, ReorderLevel) VALUES ('Gel', 'jar', 10, 10)")
        Sql("INSERT INTO Products (ProductName, QuantityPerUnit, UnitsInStock, ReorderLevel) VALUES ('Balm', 'jar', 10, 12)")
        ' Another view is opened first, so selecting Home loads the dashboard anew with the rows
        ' just inserted.
        SelectCatalog(main, "Customers1")
        ' The dashboard loads with no warning box.
        Dim warned As Boolean
        ' Any modal form shown while the dashboard loads counts as a warning, and it is answered
        ' OK so the test does not hang.
        TestApp.WhenModal(Sub(f)
                              warned = True
                              f.DialogResult = DialogResult.OK
                          End Sub, Sub() SelectCatalog(main, "Home"))
        Assert.False(warned)
        Dim home As DashBoard = CType(main.ActiveView, DashBoard)
        Assert.StartsWith("Cyrivik", CType(Field(home, "lblBusinessInfo"), Label).Text)
        Assert.Equal("1 appointment today", CType(Field(home, "lblDescribe1"), Label).Text)
        Dim lst As ListView = CType(Field(home, "lstStockReport"), ListView)
        Dim products As Func(Of String()) = Function() lst.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
        ' The order before any header click is not part of the check, so the names are sorted
        ' here.
        Assert.Equal(New String() {"Balm", "Wax"}, products().OrderBy(Function(p) p).ToArray())
        ' A header click sorts by that column, a second click reverses it.
        Raise(lst, "OnColumnClick", New ColumnClickEventArgs(0))
        ' The first click on the name column sorts ascending; the second click reverses it.
        Assert.Equal(New String() {"Balm", "Wax"}, products())
        Raise(lst, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.Equal(New String() {"Wax", "Balm"}, products())
        ' Current Stock sorts as numbers: 9 before 10.
        Raise(lst, "OnColumnClick", New ColumnClickEventArgs(2))
        ' The stock column holds 9 for Wax and 10 for Balm. Sorted as text, "10" would come before
        ' "9"; sorted as numbers, Wax comes first.
        Assert.Equal(New String() {"Wax", "Balm"}, products())
        ' Loading again refreshes the list and the text without repeating them.
        home.LoadData()
        ' A second load replaces the two items and the two report lines rather than adding to
        ' them; blank lines are not counted.
        Assert.Equal(2, lst.Items.Count)
        Assert.Equal(2, CType(Field(home, "txtStockReport"), TextBox).Lines.Count(Function(l) l <> ""))
    End Sub

    <Fact>
    Public Sub DialogsOfTheMenusAreDisposedOnceClosed()
        Dim main As frmMain = TestApp.Start()
        ' Each of these menu items opens a modal dialog. Each dialog is cancelled and must already
        ' be disposed once PerformClick returns.
        For Each item As String In {"mnuAbout", "mnuNewProductItemCategory", "mnuNewServiceItemCategory", "mnuNewCustomer"}
            Dim shown As Form = Nothing
            TestApp.WhenModal(Sub(f)
                                  shown = f
                                  f.DialogResult = DialogResult.Cancel
                              End Sub, Sub() CType(Field(main, item), MenuItem).PerformClick())
            Assert.True(shown.IsDisposed, item)
        Next
    End Sub

    <Fact>
    Public Sub FileExitSavesTheDeleteMadeInTheView()
        ' Nothing passed to a ByRef parameter goes through a temporary, so the started window is
        ' reached through App.MainForm instead.
        Dim g As GX.GridEX = Customers(Nothing)
        ' The first record row, skipping group rows, is made current and then deleted in the grid
        ' only.
        g.Row = g.GetRows().First(Function(r) r.RowType = GX.RowType.Record).Position
        g.Delete()
        ' Exit has to write the pending delete to the database: three customers less one leaves 2.
        CType(Field(App.MainForm, "mnuExit"), MenuItem).PerformClick()
        ' The layout file is removed directly, since there is no window variable to hand to
        ' ForgetLayout.
        IO.File.Delete(IO.Path.Combine(App.GetLayoutDataPath(), "Customers.gxl"))
        ' The count comes back as a Long, so the expected value is written 2L.
        Assert.Equal(2L, Sql("SELECT COUNT(*) FROM Customers"))
    End Sub

End Class
