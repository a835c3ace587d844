' The grid (GridEX) and its edit controls as a user drives them with the mouse and keys.
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports O = Cyrivik.AppointmentBook.Tests.OrdersSalesTests

''' <summary>
''' Grid behaviour is tested through the DataGridView the grid hosts, with mouse and key handling
''' raised on it directly.
''' </summary>
Public Class GridTests

    ' The DataGridView the grid shows its rows in.
    Private Shared Function Inner(ByVal g As GridEX) As DataGridView
        ' The first DataGridView among the grid's child controls; the tests here reach rows and
        ' cells through it.
        Return g.Controls.OfType(Of DataGridView)().First()
    End Function

    ' A key pressed in c, as the window receives it.
    Private Shared Sub Press(ByVal c As Control, ByVal k As Keys)
        ' The key goes through PreProcessMessage, so the control's own key preprocessing handles
        ' it as with a real key, then DoEvents lets any follow-up work run.
        c.PreProcessMessage(Message.Create(c.Handle, &H100, New IntPtr(k), IntPtr.Zero))
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub EnterAfterTypingInACellKeepsTheEditAndMovesToTheNextRow()
        Dim main As frmMain = TestApp.Start()
        Sql("INSERT INTO Customers (CustomerID, LastName) VALUES ('A1', 'Ames'), ('B2', 'Bell')")
        MainWindowTests.SelectCatalog(main, "Customers1")
        Dim g As GridEX = main.ActiveView.GetGridEXHandler.GridEX
        Dim d As DataGridView = Inner(g)
        ' rec is the first record row, skipping group and other row types; the matching
        ' DataGridView row is found through its Tag, which holds that GridEXRow.
        Dim rec As GridEXRow = g.GetRows().First(Function(r) r.RowType = RowType.Record)
        Dim row As DataGridViewRow = d.Rows.Cast(Of DataGridViewRow)().First(Function(x) x.Tag Is rec)
        d.Focus()
        d.CurrentCell = row.Cells(d.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = "Title").Index)
        d.BeginEdit(True)
        d.EditingControl.Text = "Mr"
        Press(d.EditingControl, Keys.Enter)
        ' Enter must leave the current row one past the edited record.
        Assert.Equal(rec.Position + 1, g.Row)
        ' Leaving the view for Home stores the edit, so Mr is read from the database.
        MainWindowTests.SelectCatalog(main, "Home")
        Assert.Equal("Mr", Sql("SELECT Title FROM Customers WHERE CustomerID = 'A1'"))
    End Sub

    <Fact>
    Public Sub EditOpensTheRowWhoseHeaderWasClicked()
        Dim main As frmMain = TestApp.Start()
        Sql("INSERT INTO Customers (CustomerID, FirstName, LastName) VALUES ('A1', 'Ann', 'Ames'), ('B2', 'Bob', 'Bell')")
        MainWindowTests.SelectCatalog(main, "Customers1")
        Dim g As GridEX = main.ActiveView.GetGridEXHandler.GridEX
        Dim d As DataGridView = Inner(g)
        ' The click lands 5 pixels in from the left and top of the last displayed row, which shows
        ' Bob Bell.
        Dim rc As Rectangle = d.GetRowDisplayRectangle(d.Rows.Cast(Of DataGridViewRow)().Last().Index, False)
        For Each m As String In {"OnMouseDown", "OnMouseUp"}
            ' Mouse down and up are raised on the DataGridView itself.
            MainWindowTests.Raise(d, m, New MouseEventArgs(MouseButtons.Left, 1, 5, rc.Top + 5, 0))
        Next
        Dim title As String = Nothing
        ' The editor's title names the row Edit opened; Cancel closes it unchanged.
        TestApp.WhenModal(Sub(f)
                              title = f.Text
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() main.ActiveView.Edit())
        Assert.Equal("Customers - Bob Bell", title)
    End Sub

    <Fact>
    Public Sub DelInAnOrdersDetailGridDeletesTheLineAndTheTotalsFollow()
        Dim main As frmMain = O.Start("Orders1")
        Inner(main.ActiveView.GetGridEXHandler.GridEX).Focus()
        main.ActiveView.Edit()
        Dim frm As frmOrders = O.Editor(Of frmOrders)()
        Dim d As DataGridView = Inner(Ctl(Of GridEX)(frm, "jsgxDetails"))
        ' The first detail row's cell in column 1; clicking it gives the detail grid the focus the
        ' Del key needs.
        Dim rc As Rectangle = d.GetCellDisplayRectangle(1, 0, False)
        MainWindowTests.Raise(d, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, rc.X + 5, rc.Y + 5, 0))
        Assert.True(d.Focused)
        Press(d, Keys.Delete)
        ' The subtotal box changes as soon as the line is deleted, before OK.
        Assert.DoesNotContain("25", Ctl(Of TextBox)(frm, "txtSubTotal").Text)
        O.ClickOK(frm)
        ' OK saves the order, so no line is left in the database.
        Assert.Equal(0L, Sql("SELECT COUNT(*) FROM [Order Details]"))
    End Sub

    <Fact>
    Public Sub EscInAnOpenDropDownClosesOnlyTheList()
        Dim main As frmMain = O.Start("Sales")
        main.ActiveView.AddNew()
        Dim frm As frmSales = O.Editor(Of frmSales)()
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxPurchaseDetails")
        Dim d As DataGridView = Inner(g)
        d.Focus()
        ' The PurchaseType column is found by the GridEXColumn key kept in the column's Tag;
        ' BeginEdit opens the cell's list.
        d.CurrentCell = d.Rows(0).Cells(d.Columns.Cast(Of DataGridViewColumn)().First(Function(c) DirectCast(c.Tag, GridEXColumn).Key = "PurchaseType").Index)
        d.BeginEdit(True)
        Dim list As ComboBox = g.Controls.OfType(Of ComboBox)().First()
        Press(list, Keys.Escape)
        ' Esc closes the list but leaves the sale editor open.
        Assert.False(list.DroppedDown)
        Assert.True(frm.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub AProductChosenAsTheNewSaleLinesTypeListsTheProductsAsItems()
        Dim main As frmMain = O.Start("Sales")
        main.ActiveView.AddNew()
        Dim frm As frmSales = O.Editor(Of frmSales)()
        Dim g As GridEX = Ctl(Of GridEX)(frm, "jsgxPurchaseDetails")
        ' The line's type is chosen first, so the item list then offers products.
        O.Pick(g, 0, "PurchaseType", "Product")
        O.Pick(g, 0, "ItemID", "Shampoo")
        Assert.Equal("Shampoo", g.GetRow().Cells("ItemID").Text)
        ' Once saved, the line still shows the product, though the new line put the services back.
        Assert.True(g.UpdateData())
        Application.DoEvents()
        Dim d As DataGridView = Inner(g)
        ' The cell under the Item header must still show the product name after the save.
        Assert.Equal("Shampoo", d.Rows(0).Cells(d.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.HeaderText = "Item").Index).Value)
        frm.Close()
    End Sub

    <Fact>
    Public Sub ACustomerTypedThatMatchesNoRowGivesNoValueAndTheProgramsMessage()
        Dim main As frmMain = O.Start("Orders1")
        main.ActiveView.Edit()
        Dim frm As frmOrders = O.Editor(Of frmOrders)()
        Dim combo As MultiColumnCombo = Ctl(Of MultiColumnCombo)(frm, "jsmcCustomerID")
        ' The focus goes into the combo's inner control, so typing and then leaving it runs the
        ' combo's check.
        combo.Controls(0).Focus()
        Application.DoEvents()
        combo.Text = "ZZZ"
        Dim shown As Boolean = False
        TestApp.WhenModal(Sub(m)
                              shown = True
                              m.DialogResult = DialogResult.OK
                          End Sub, Sub() Ctl(Of TextBox)(frm, "txtFreight").Focus())
        Assert.True(shown)
        ' An unmatched text leaves no value and marks the combo NotInList.
        Assert.Null(combo.Value)
        Assert.True(combo.NotInList)
        combo.Text = ""
        frm.Close()
    End Sub

    <Fact>
    Public Sub ShipViaChangedWithTheArrowsAloneIsSaved()
        Dim main As frmMain = O.Start("Orders1")
        main.ActiveView.Edit()
        Dim frm As frmOrders = O.Editor(Of frmOrders)()
        Ctl(Of TextBox)(frm, "txtFreight").Focus()
        ' The spin box's arrow part is its child that is not the TextBox.
        Dim spin As DomainUpDown = Ctl(Of ValueListUpDown)(frm, "jsudShipVia").Controls.OfType(Of DomainUpDown)().First()
        Dim arrows As Control = spin.Controls.Cast(Of Control)().First(Function(c) TypeOf c IsNot TextBox)
        ' Down and up near the bottom edge press the lower arrow once, without typing.
        MainWindowTests.Raise(arrows, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, arrows.Height - 2, 0))
        MainWindowTests.Raise(arrows, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, arrows.Height - 2, 0))
        ' The focus leaves the spin box before OK.
        Ctl(Of Button)(frm, "btnUpdate").Focus()
        O.ClickOK(frm)
        ' The arrow alone changed ShipVia, and the stored value is 1.
        Assert.Equal(1L, Sql("SELECT ShipVia FROM Orders"))
    End Sub

    <Fact>
    Public Sub TheCategoryCardsIconButtonsAreWithinTheGridsWidth()
        Dim main As frmMain = TestApp.Start()
        Dim whole As Boolean
        TestApp.WhenModal(Sub(f)
                              Dim d As DataGridView = Inner(Ctl(Of GridEX)(f, "jsgxProductCategories"))
                              ' The row header plus every column's width must fit within the
                              ' grid's displayed width.
                              whole = d.RowHeadersWidth + d.Columns.Cast(Of DataGridViewColumn)().Sum(Function(c) c.Width) <= d.DisplayRectangle.Width
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() CType(MainWindowTests.Field(main, "mnuNewProductItemCategory"), MenuItem).PerformClick())
        Assert.True(whole)
    End Sub

    <Fact>
    Public Sub TheGroupByBoxNamesTheGroupedColumnsWhileItIsShown()
        Dim main As frmMain = Nothing
        Dim g As GridEX = MainWindowTests.Customers(main)
        ' Existing groups are cleared, so City is the only grouped column.
        g.RootTable.Groups.Clear()
        g.RootTable.Groups.Add(New GridEXGroup(g.RootTable.Columns("City"), SortOrder.Ascending))
        ' The group-by box is the grid's only Label child.
        Dim box As Label = g.Controls.OfType(Of Label)().Single()
        MainWindowTests.ClickMenu(main, "mnuView", "mnuGroupByboxVisibility")
        Assert.True(box.Visible)
        Assert.Equal("City", box.Text)
        MainWindowTests.ClickMenu(main, "mnuView", "mnuGroupByboxVisibility")
        Assert.False(box.Visible)
        ' The Customers layout file is deleted, so later tests start without a saved layout.
        IO.File.Delete(IO.Path.Combine(App.GetLayoutDataPath(), "Customers.gxl"))
    End Sub

End Class
