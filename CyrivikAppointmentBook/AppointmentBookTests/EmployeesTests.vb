' Employees added and edited through frmEmployees from the Employees view's toolbar buttons.
Public Class EmployeesTests

    ''' <summary>
    ''' Calls the main window's toolbar handler with the named button as a click would, then
    ''' DoEvents so any editor it opens is shown before the test looks for it.
    ''' </summary>
    Private Shared Sub Toolbar(ByVal main As frmMain, ByVal button As String)
        main.tbMain_ButtonClick(main, New ToolBarButtonClickEventArgs(ScheduleTests.Member(main, button)))
        Application.DoEvents()
    End Sub

    Private Shared Function OpenEditor() As frmEmployees
        ' Single fails the test unless exactly one employee editor is open.
        Return Application.OpenForms.OfType(Of frmEmployees)().Single()
    End Function

    Private Shared Sub Type(ByVal frm As frmEmployees, ByVal box As String, ByVal text As String)
        CType(ScheduleTests.Member(frm, box), TextBox).Text = text
    End Sub

    ''' <summary>
    ''' A new dataset filled from the database, so the rows are what was saved, not what the view
    ''' holds.
    ''' </summary>
    Private Shared Function DbEmployees() As DataRow()
        Dim ds As New AppointmentBook
        App.DataManager.FillEmployees(ds)
        Return ds.Employees.Select()
    End Function

    <Fact>
    Public Sub AnEmployeeAddedAndEditedShowsInTheViewAndTheDatabase()
        Dim main As frmMain = TestApp.Start()
        ScheduleTests.SelectCatalog(main, "Employees1")
        Dim view As EmployeesView = main.ActiveView
        Toolbar(main, "tbtnNew")
        Dim frm As frmEmployees = OpenEditor()
        Type(frm, "editFirstName", "Ann")
        CType(ScheduleTests.Member(frm, "btnUpdate"), Button).PerformClick()
        ' Without a last name the update is refused and the same editor stays open.
        Assert.Same(frm, OpenEditor()) ' the last name is required
        Type(frm, "editLastName", "Smith")
        ' The date is typed in the current culture's short format, so the box reads it back as the
        ' same day.
        Type(frm, "editHireDate", New Date(2020, 3, 4).ToShortDateString())
        CType(ScheduleTests.Member(frm, "btnUpdate"), Button).PerformClick()
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.OfType(Of frmEmployees)())
        Dim row As DataRow = view.DataSet.Employees.Rows.Cast(Of DataRow)().Single()
        Assert.Equal("Smith", row("LastName"))
        ' The view's row carries the same EmployeeID as the database row, so it took its database
        ' key.
        Assert.Equal(CInt(DbEmployees().Single()("EmployeeID")), CInt(row("EmployeeID")))

        ' Setting Row selects the first record, which tbtnEdit then opens.
        CType(ScheduleTests.Member(view, "jsgxEmployees"), Janus.Windows.GridEX.GridEX).Row = 0 ' the user clicks the row
        Toolbar(main, "tbtnEdit")
        frm = OpenEditor()
        Assert.Equal("Smith", CType(ScheduleTests.Member(frm, "editLastName"), TextBox).Text)
        Type(frm, "editTitle", "Stylist")
        CType(ScheduleTests.Member(frm, "btnUpdate"), Button).PerformClick()
        Application.DoEvents()
        Assert.Equal("Stylist", view.DataSet.Employees.Rows(0)("Title"))
        Dim saved As DataRow = DbEmployees().Single()
        Assert.Equal("Stylist", saved("Title"))
        Assert.Equal("Ann", saved("FirstName"))
        Assert.Equal(New Date(2020, 3, 4), CDate(saved("HireDate")))
    End Sub

    <Fact>
    Public Sub AnEmployeeDeletedFromTheEditorIsGoneWhenTheViewIsLeft()
        Dim main As frmMain = TestApp.Start()
        ScheduleTests.AddEmployees()
        ScheduleTests.SelectCatalog(main, "Employees1")
        CType(ScheduleTests.Member(main.ActiveView, "jsgxEmployees"), Janus.Windows.GridEX.GridEX).Row = 0
        Toolbar(main, "tbtnEdit")
        Dim frm As frmEmployees = OpenEditor()
        ' The delete confirmation is modal and is answered Yes.
        TestApp.WhenModal(Sub(f) f.DialogResult = DialogResult.Yes, Sub() CType(ScheduleTests.Member(frm, "btnDelete"), Button).PerformClick())
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.OfType(Of frmEmployees)())
        ScheduleTests.SelectCatalog(main, "Home")
        ' Leaving the view for Home stores the delete, leaving one employee in the database.
        Assert.Single(DbEmployees())
    End Sub

End Class
