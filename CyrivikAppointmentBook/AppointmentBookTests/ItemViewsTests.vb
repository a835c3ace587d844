' The Customers, Suppliers, Products and Services views, their editors and the category dialogs.
Imports Janus.Windows.GridEX

''' <summary>
''' The item views are driven through menus, the grid and their editors, and results are checked in
''' the database.
''' </summary>
Public Class ItemViewsTests

    ' Clicks one of the main window's menu items (File > New > ...).
    Private Shared Sub Menu(ByVal main As frmMain, ByVal name As String)
        ' Menu items are non-public properties of frmMain, read by reflection; DoEvents lets the
        ' item's work show.
        Dim p = GetType(frmMain).GetProperty(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        DirectCast(p.GetValue(main), MenuItem).PerformClick()
        Application.DoEvents()
    End Sub

    ' Moves the focus into a field and types text there, as a user does.
    Private Shared Sub Type(ByVal f As Form, ByVal name As String, ByVal text As String)
        ' Find searches nested controls and the first match is used; focusing first lets the
        ' field's focus events run as with a user.
        Dim c As Control = f.Controls.Find(name, True)(0)
        c.Focus()
        c.Text = text
    End Sub

    ' Clicks a button, which takes the focus first.
    Private Shared Sub Click(ByVal f As Form, ByVal name As String)
        ' Focusing the button first makes the field being left lose the focus before the click.
        Dim b As Button = Ctl(Of Button)(f, name)
        b.Focus()
        b.PerformClick()
    End Sub

    Private Shared Function Editor(Of T As Form)() As T
        ' DoEvents shows a form opened just before, so Single finds exactly one.
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T)().Single()
    End Function

    ' Answers the topmost modal window (a message box over a dialog) while act runs.
    Private Shared Sub Reply(ByVal result As DialogResult, ByVal act As Action)
        ' The timer polls every 200 ms while act runs.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' The last open modal form whose type lies outside frmMain's
                               ' namespace is answered, so the program's own dialog under it is
                               ' skipped.
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal)
                               If f IsNot Nothing AndAlso f.GetType().Namespace <> GetType(frmMain).Namespace Then
                                   ' Stopped first, so only one window is answered.
                                   t.Stop()
                                   f.DialogResult = result
                               End If
                           End Sub
        t.Start()
        Try
            act()
        Finally
            ' The timer is disposed even if act throws.
            t.Dispose()
        End Try
    End Sub

    Private Shared Function Grid(ByVal main As frmMain) As GridEX
        Return DirectCast(main.ActiveView.JanusControl, GridEX)
    End Function

    Private Shared Function Shown(ByVal g As GridEX, ByVal key As String, ByVal value As Object) As Boolean
        ' Only record rows are compared, with Object.Equals so the value's type counts.
        Return g.GetRows().Any(Function(r) r.RowType = RowType.Record AndAlso Object.Equals(r.Cells(key).Value, value))
    End Function

    ' Types a value into a table cell of the record that shows value in column find.
    Private Shared Sub Cell(ByVal g As GridEX, ByVal find As String, ByVal value As Object, ByVal key As String, ByVal v As Object)
        Dim d As DataGridView = g.Controls.OfType(Of DataGridView)().First()
        ' The row is found by the GridEXRow in its Tag and its value in column find; Single is not
        ' used, so the first match wins.
        Dim row As DataGridViewRow = d.Rows.Cast(Of DataGridViewRow)().First(Function(x) TypeOf x.Tag Is GridEXRow AndAlso DirectCast(x.Tag, GridEXRow).RowType = RowType.Record AndAlso Object.Equals(DirectCast(x.Tag, GridEXRow).Cells(find).Value, value))
        For Each c As DataGridViewColumn In d.Columns
            ' The column is found by the GridEXColumn key in its Tag; if none matches, nothing is
            ' typed.
            If c.Tag IsNot Nothing AndAlso DirectCast(c.Tag, GridEXColumn).Key = key Then
                d.Focus()
                ' The cell is made current before its value is set, so the edit belongs to that
                ' row.
                d.CurrentCell = row.Cells(c.Index)
                row.Cells(c.Index).Value = v
                Return
            End If
        Next
    End Sub

    ' Types a value into field n (0 = first shown) of the current card.
    Private Shared Sub CardField(ByVal g As GridEX, ByVal n As Integer, ByVal v As Object)
        Dim d As DataGridView = g.Controls.OfType(Of DataGridView)().First()
        ' All DataGridView rows whose Tag is the grid's current row make up the current card.
        Dim rows = d.Rows.Cast(Of DataGridViewRow)().Where(Function(x) x.Tag Is g.GetRow()).ToList()
        d.Focus()
        ' The card's first row is skipped, so field n is row n + 1, and its value sits in column
        ' 1.
        d.CurrentCell = rows(n + 1).Cells(1)
        rows(n + 1).Cells(1).Value = v
    End Sub

    <Fact>
    Public Sub NewCustomerFromTheFileMenuShowsInTheViewAndIsStored()
        Dim main As frmMain = TestApp.Start()
        MainWindowTests.SelectCatalog(main, "Customers1")
        TestApp.WhenModal(Sub(f)
                              Type(f, "editCustomerID", "SMI01")
                              Type(f, "editFirstName", "John")
                              Type(f, "editLastName", "Smith")
                              Type(f, "editPhone", "5550101")
                              Click(f, "btnUpdate")
                          End Sub, Sub() Menu(main, "mnuNewCustomer"))
        Application.DoEvents()
        ' The phone is read back by CustomerID through a parameterised query.
        Assert.Equal("5550101", Sql("SELECT Phone FROM Customers WHERE CustomerID = ?", "SMI01"))
        Assert.True(Shown(Grid(main), "CustomerID", "SMI01"))
    End Sub

    <Fact>
    Public Sub CustomerEditedAndDeletedFromTheViewIsStored()
        Dim main As frmMain = TestApp.Start()
        Sql("INSERT INTO Customers (CustomerID, FirstName, LastName) VALUES ('LEE01', 'Ann', 'Lee')")
        MainWindowTests.SelectCatalog(main, "Customers1")
        TestApp.WhenModal(Sub(f)
                              ' The editor's title joins first and last name.
                              Assert.Equal("Customers - Ann Lee", f.Text)
                              Type(f, "editLastName", "Leigh")
                              Click(f, "btnUpdate")
                          End Sub, Sub() main.ActiveView.Edit())
        Assert.Equal("Leigh", Sql("SELECT LastName FROM Customers WHERE CustomerID = 'LEE01'"))
        Assert.True(Shown(Grid(main), "LastName", "Leigh"))
        ' With the view active the delete waits until the user leaves the view.
        TestApp.WhenModal(Sub(f) Reply(DialogResult.Yes, Sub() Click(f, "btnDelete")),
                          Sub() main.ActiveView.Edit())
        ' The row leaves the grid at once, while the database still holds it until Home is
        ' selected.
        Assert.False(Shown(Grid(main), "CustomerID", "LEE01"))
        MainWindowTests.SelectCatalog(main, "Home")
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM Customers"))
    End Sub

    <Fact>
    Public Sub CustomerDeletedWithTheDelKeyInTheGridIsStoredOnLeavingTheView()
        Dim main As frmMain = TestApp.Start()
        Sql("INSERT INTO Customers (CustomerID, LastName) VALUES ('A1', 'Ames'), ('B2', 'Bell')")
        MainWindowTests.SelectCatalog(main, "Customers1")
        Dim d As DataGridView = Grid(main).Controls.OfType(Of DataGridView)().First()
        d.Focus()
        ' The current cell is column 2 of B2's row, so Del deletes B2.
        d.CurrentCell = d.Rows.Cast(Of DataGridViewRow)().First(Function(x) TypeOf x.Tag Is GridEXRow AndAlso Object.Equals(DirectCast(x.Tag, GridEXRow).Cells("CustomerID").Value, "B2")).Cells(2)
        ' The Del key as the grid receives it.
        d.PreProcessMessage(Message.Create(d.Handle, &H100, New IntPtr(Keys.Delete), IntPtr.Zero))
        Application.DoEvents()
        MainWindowTests.SelectCatalog(main, "Home")
        ' Only A1 is left once the view is left.
        Assert.Equal("A1", Sql("SELECT group_concat(CustomerID) FROM Customers"))
    End Sub

    <Fact>
    Public Sub SupplierAddedEditedAndDeletedDirectly()
        Dim main As frmMain = TestApp.Start()
        ' With no item view selected, the new supplier is saved at once.
        Menu(main, "mnuNewSupplier")
        Dim f As frmSuppliers = Editor(Of frmSuppliers)()
        Type(f, "editCompanyName", "Acme")
        Type(f, "editContactName", "Jane Doe")
        Click(f, "btnUpdate")
        ' Stored before the Suppliers view is ever opened.
        Assert.Equal(1L, Sql("SELECT COUNT(*) FROM Suppliers WHERE CompanyName = 'Acme' AND ContactName = 'Jane Doe'"))
        MainWindowTests.SelectCatalog(main, "Suppliers1")
        Assert.True(Shown(Grid(main), "CompanyName", "Acme"))
        main.ActiveView.Edit()
        f = Editor(Of frmSuppliers)()
        Assert.Equal("Suppliers - Acme", f.Text)
        ' Another view is active, so the delete goes to the database at once and the form closes
        ' with the focus in a bound field.
        MainWindowTests.SelectCatalog(main, "Home")
        f.Activate()
        Type(f, "editPhone", "123")
        ' The confirmation is answered Yes; the editor is not modal here, so the click runs
        ' directly.
        Reply(DialogResult.Yes, Sub() Ctl(Of Button)(f, "btnDelete").PerformClick())
        Application.DoEvents()
        ' The editor is disposed after the delete.
        Assert.True(f.IsDisposed)
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM Suppliers"))
    End Sub

    <Fact>
    Public Sub ProductAddedAndEditedInTheGridIsStoredOnLeavingTheView()
        Dim main As frmMain = TestApp.Start()
        MainWindowTests.SelectCatalog(main, "Products1")
        main.ActiveView.AddNew()
        Dim f As frmProducts = Editor(Of frmProducts)()
        Type(f, "editProductName", "Shampoo")
        Type(f, "editQuantityPerUnit", "500ml")
        Type(f, "editUnitPrice", "12.50")
        Type(f, "editUnitsInStock", "20")
        Type(f, "editUnitsOnOrder", "0")
        Type(f, "editReorderLevel", "5")
        Click(f, "btnUpdate")
        Assert.Equal(12.5, Convert.ToDouble(Sql("SELECT UnitPrice FROM Products WHERE ProductName = 'Shampoo'")))
        Dim g As GridEX = Grid(main)
        Assert.True(Shown(g, "ProductName", "Shampoo"))
        ' QuantityPerUnit is changed in the grid cell, not in the editor.
        Cell(g, "ProductName", "Shampoo", "QuantityPerUnit", "750ml")
        ' The focus moves to bbarMain so the grid edit ends before the view is left.
        main.Controls.Find("bbarMain", True)(0).Focus()
        MainWindowTests.SelectCatalog(main, "Home")
        Assert.Equal("750ml", Sql("SELECT QuantityPerUnit FROM Products"))
    End Sub

    <Fact>
    Public Sub NewProductCategoryTypedInTheDialogIsStoredByOK()
        Dim main As frmMain = TestApp.Start()
        MainWindowTests.SelectCatalog(main, "Products1")
        TestApp.WhenModal(Sub(f)
                              Click(f, "btnAdd")
                              ' Field 0 is the first one shown, the category name; OK stores it.
                              CardField(Ctl(Of GridEX)(f, "jsgxProductCategories"), 0, "Hair care")
                              Click(f, "btnOK")
                          End Sub, Sub() Menu(main, "mnuNewProductItemCategory"))
        Assert.Equal("Hair care", Sql("SELECT ProductCategoryName FROM ProductCategories"))
    End Sub

    <Fact>
    Public Sub ServiceAddedThenEditOpensTheEditorAfterAPendingGridEditIsSaved()
        Dim main As frmMain = TestApp.Start()
        MainWindowTests.SelectCatalog(main, "Services1")
        main.ActiveView.AddNew()
        Dim f As frmServices = Editor(Of frmServices)()
        Type(f, "editServiceName", "Cut")
        Type(f, "editPrice", "30")
        ' Only the time, 0:45, matters; the date part just carries it.
        Ctl(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "jsccTimeTaken").Value = New Date(2002, 1, 1, 0, 45, 0)
        Click(f, "btnUpdate")
        Assert.Equal(30.0, Convert.ToDouble(Sql("SELECT Price FROM Services WHERE ServiceName = 'Cut'")))
        Assert.True(Shown(Grid(main), "ServiceName", "Cut"))
        ' The grid edit is still pending when Edit is called.
        Cell(Grid(main), "ServiceName", "Cut", "ServiceName", "Long cut")
        main.ActiveView.Edit()
        f = Editor(Of frmServices)()
        ' The editor shows Long cut, so the pending edit was saved before it opened.
        Assert.Equal("Long cut", Ctl(Of TextBox)(f, "editServiceName").Text)
        Click(f, "btnCancel")
    End Sub

    ' Also: the colour swatch shows the selected category's colour.
    <Fact>
    Public Sub CancelledNewServiceCategoryIsNotSavedByTheNextOK()
        Dim main As frmMain = TestApp.Start()
        ' Colours are stored as ARGB integers.
        Sql("INSERT INTO ServiceCategories (ServiceCategoryName, BackColour) VALUES ('Colour', ?), ('Nails', ?)", Color.Red.ToArgb(), Color.Blue.ToArgb())
        MainWindowTests.SelectCatalog(main, "Services1")
        TestApp.WhenModal(Sub(f)
                              ' The first dialog adds a category named Cut, then cancels.
                              Click(f, "btnAdd")
                              CardField(Ctl(Of GridEX)(f, "jsgxServiceCategories"), 0, "Cut")
                              Click(f, "btnCancel")
                          End Sub, Sub() Menu(main, "mnuNewServiceItemCategory"))
        Dim swatches As New List(Of Color)
        TestApp.WhenModal(Sub(f)
                              Dim g As GridEX = Ctl(Of GridEX)(f, "jsgxServiceCategories")
                              ' Selecting rows 0 and 1 must show each category's colour in the
                              ' swatch.
                              g.Row = 0
                              swatches.Add(Ctl(Of TextBox)(f, "txtBackColour").BackColor)
                              g.Row = 1
                              swatches.Add(Ctl(Of TextBox)(f, "txtBackColour").BackColor)
                              Click(f, "btnOK")
                          End Sub, Sub() Menu(main, "mnuNewServiceItemCategory"))
        Assert.Equal({Color.Red.ToArgb(), Color.Blue.ToArgb()}, swatches.Select(Function(c) c.ToArgb()))
        ' The second dialog's OK must not store the cancelled Cut.
        Assert.Equal("Colour,Nails", Sql("SELECT group_concat(ServiceCategoryName) FROM ServiceCategories"))
    End Sub

    <Fact>
    Public Sub CustomersLayoutChosenByNameIsSavedAndLoadedBack()
        Dim gxl As String = IO.Path.Combine(App.GetLayoutDataPath(), "Customers.gxl")
        Try
            Dim main As frmMain = TestApp.Start()
            Sql("INSERT INTO Customers (CustomerID, LastName, City) VALUES ('A1', 'Ames', 'Perth')")
            MainWindowTests.SelectCatalog(main, "Customers1")
            ' The layout is chosen by name; the City groups show it took effect.
            main.ActiveView.CurrentView = "By City"
            Assert.Equal("By City", main.ActiveView.CurrentView)
            Assert.Contains(Grid(main).GetRows(), Function(r) r.RowType = RowType.GroupHeader AndAlso r.GroupCaption.Contains("Perth"))
            MainWindowTests.SelectCatalog(main, "Home")
            MainWindowTests.SelectCatalog(main, "Customers1")
            ' Leaving the view and returning loads the saved layout back.
            Assert.Equal("By City", main.ActiveView.CurrentView)
            Assert.True(Shown(Grid(main), "CustomerID", "A1"))
        Finally
            ' Home is selected even on failure, so the file can be deleted.
            If App.MainForm IsNot Nothing Then MainWindowTests.SelectCatalog(App.MainForm, "Home")
            IO.File.Delete(gxl)
        End Try
    End Sub

    <Fact>
    Public Sub TheSuppliersViewShowsThePostCode()
        Dim main As frmMain = TestApp.Start()
        ' The saved layout is deleted, so the view opens with its default layout.
        IO.File.Delete(IO.Path.Combine(App.GetLayoutDataPath(), "Suppliers.gxl"))
        Sql("INSERT INTO Suppliers (CompanyName, PostCode) VALUES ('Acme', '6000')")
        MainWindowTests.SelectCatalog(main, "Suppliers1")
        ' The database's PostCode column shows under the grid key PostalCode.
        Assert.True(Shown(Grid(main), "PostalCode", "6000"))
    End Sub

    <Fact>
    Public Sub NewServiceTakesTheTimeSetInItsTimeBox()
        Dim main As frmMain = TestApp.Start()
        Menu(main, "mnuNewService")
        Dim f As frmServices = Editor(Of frmServices)()
        Type(f, "editServiceName", "Trim")
        Dim box As Janus.Windows.CalendarCombo.CalendarCombo = Ctl(Of Janus.Windows.CalendarCombo.CalendarCombo)(f, "jsccTimeTaken")
        box.Focus()
        ' The mouse goes down 4 pixels in, on the hours part.
        ScheduleTests.Mouse(box, "MouseDown", 4, box.Height \ 2) ' on the hours
        ' OnKeyDown is called by reflection with Up, raising the hours by one.
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(box, New Object() {New KeyEventArgs(Keys.Up)})
        Click(f, "btnUpdate")
        ' One Up on the hours is expected to give 1:00.
        Assert.Equal(New TimeSpan(1, 0, 0), CDate(Sql("SELECT Time FROM Services")).TimeOfDay)
    End Sub

    <Fact>
    Public Sub ABirthDatePickedInTheDropDownCalendarIsStored()
        Dim main As frmMain = TestApp.Start()
        ' The 10th of the current month.
        Dim day As New Date(Date.Today.Year, Date.Today.Month, 10)
        TestApp.WhenModal(Sub(f)
                              Type(f, "editCustomerID", "SMI01")
                              Type(f, "editFirstName", "John")
                              Type(f, "editLastName", "Smith")
                              Dim box As Control = Ctl(Of Control)(f, "jsdtBirthDate")
                              ScheduleTests.Mouse(box, "MouseDown", box.Width - 5, box.Height \ 2) ' the drop-down button
                              Dim cal As MonthCalendar = ScheduleTests.Member(box, "month_calendar")
                              ' Every pixel of the calendar is hit-tested for a date cell showing
                              ' day; First fails the test if none is found.
                              Dim p As Point = (From y In Enumerable.Range(0, cal.Height) From x In Enumerable.Range(0, cal.Width)
                                                Where cal.HitTest(x, y).HitArea = MonthCalendar.HitArea.Date AndAlso cal.HitTest(x, y).Time = day Select New Point(x, y)).First()
                              ' Mouse down and up on that point pick the date.
                              ScheduleTests.Mouse(cal, "MouseDown", p.X, p.Y) : ScheduleTests.Mouse(cal, "MouseUp", p.X, p.Y)
                              Click(f, "btnUpdate")
                          End Sub, Sub() Menu(main, "mnuNewCustomer"))
        Assert.Equal(day, CDate(Sql("SELECT BirthDate FROM Customers")))
    End Sub

    <Fact>
    Public Sub CancelOnANewProductClosesTheEditor()
        Dim main As frmMain = TestApp.Start()
        MainWindowTests.SelectCatalog(main, "Products1")
        main.ActiveView.AddNew()
        Dim f As frmProducts = Editor(Of frmProducts)()
        Type(f, "editProductName", "Gel")
        Click(f, "btnCancel")
        Application.DoEvents()
        ' Cancel on a new product leaves the editor hidden.
        Assert.False(f.Visible)
    End Sub

End Class
