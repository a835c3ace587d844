Imports Janus.Windows.Schedule

' The schedule, the timeline, the dashboard's count and the appointment editors, driven through
' the main window as a user would.
Public Class ScheduleTests

    ''' <summary>
    ''' NonPublic lets Mouse, Drag and ClickToolBar invoke protected Control methods such as
    ''' OnMouseDown and WndProc.
    ''' </summary>
    Private Const Flags As Reflection.BindingFlags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic

    ' A designer control (Friend) or private member of a form or control.
    Friend Shared Function Member(ByVal o As Object, ByVal name As String) As Object
        ' Walks from the runtime type up through its base types. At each level it looks for a
        ' property, then a field, declared on that level only. DeclaredOnly lets a base class's
        ' private members be found, since a derived type's lookup does not return them. A member
        ' on a derived level hides one of the same name further up.
        Dim t As Type = o.GetType()
        Do While t IsNot Nothing
            Dim p As Reflection.PropertyInfo = t.GetProperty(name, Flags Or Reflection.BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(o, Nothing)
            Dim f As Reflection.FieldInfo = t.GetField(name, Flags Or Reflection.BindingFlags.DeclaredOnly)
            If f IsNot Nothing Then Return f.GetValue(o)
            t = t.BaseType
        Loop
        ' Fails with the member's name when no level declares it, rather than returning Nothing.
        Throw New MissingMemberException(name)
    End Function

    ''' <summary>
    ''' Raises the event directly through the protected Control.On&lt;what&gt; method, so
    ''' "MouseDown" calls OnMouseDown. The event carries a left-button press with one click at (x,
    ''' y); no real mouse or capture is involved.
    ''' </summary>
    Friend Shared Sub Mouse(ByVal c As Control, ByVal what As String, ByVal x As Integer, ByVal y As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        GetType(Control).GetMethod("On" & what, Flags).Invoke(c, New Object() {e})
    End Sub

    ' Drags with the left button from (x, y) to dy pixels below.
    Private Shared Sub Drag(ByVal c As Control, ByVal x As Integer, ByVal y As Integer, ByVal dy As Integer)
        Mouse(c, "MouseDown", x, y)
        ' The move is raised with a click count of 0, between the press at y and the release at y
        ' + dy.
        GetType(Control).GetMethod("OnMouseMove", Flags).Invoke(c, New Object() {New MouseEventArgs(MouseButtons.Left, 0, x, y + dy, 0)})
        Mouse(c, "MouseUp", x, y + dy)
    End Sub

    ' Clicks the catalog's item in the main window's button bar.
    Friend Shared Sub SelectCatalog(ByVal main As frmMain, ByVal key As String)
        Dim bar As Control = Member(main, "bbarMain")
        Dim itemAt As Reflection.MethodInfo = bar.GetType().GetMethod("ItemAt", Flags)
        ' Scans y from 0 to 1000 through the bar's non-public ItemAt. The first y whose item has
        ' the key gets a MouseUp at x = 5, then messages are pumped. If no item matches,
        ' ArgumentException carries the key.
        For y As Integer = 0 To 1000
            Dim it As Janus.Windows.ButtonBar.ButtonBarItem = itemAt.Invoke(bar, New Object() {y})
            If it IsNot Nothing AndAlso it.Key = key Then Mouse(bar, "MouseUp", 5, y) : Application.DoEvents() : Return
        Next
        Throw New ArgumentException(key)
    End Sub

    ' Clicks an item of a view's explorer bar.
    Friend Shared Sub ClickItem(ByVal view As Object, ByVal key As String)
        Dim bar As Janus.Windows.ExplorerBar.ExplorerBar = Member(view, "ExplorerBar1")
        ' Looks in the first group first, then in every group, keeping the first match. If nothing
        ' matches, item.Enabled throws a NullReferenceException.
        Dim item As Janus.Windows.ExplorerBar.ExplorerBarItem = bar.Groups(0).Items(key)
        If item Is Nothing Then
            For Each g As Janus.Windows.ExplorerBar.ExplorerBarGroup In bar.Groups
                If item Is Nothing Then item = g.Items(key)
            Next
        End If
        Assert.True(item.Enabled, key)
        ' In VB an event named ItemClick is backed by a private field named ItemClickEvent. The
        ' delegate read from that field is invoked with the bar as sender, the same way the bar
        ' raises the event.
        Dim handler As [Delegate] = Member(bar, "ItemClickEvent")
        handler.DynamicInvoke(bar, New Janus.Windows.ExplorerBar.ItemEventArgs(item))
        Application.DoEvents()
    End Sub

    ' Clicks the first appointment drawn on the schedule.
    Private Shared Sub ClickAppointment(ByVal s As Schedule)
        ' Refresh brings the drawing up to date before HitTest is asked.
        s.Refresh()
        ' Scans rows 3 pixels apart, each sampled every 10 pixels. The topmost hit found gets a
        ' MouseDown and a MouseUp at that point.
        For y As Integer = 0 To s.Height - 1 Step 3
            For x As Integer = 0 To s.Width - 1 Step 10
                If s.HitTest(x, y) = HitTest.Appointment Then Mouse(s, "MouseDown", x, y) : Mouse(s, "MouseUp", x, y) : Return
            Next
        Next
        Throw New InvalidOperationException("no appointment drawn")
    End Sub

    ' Employees Ann (active) and Ivy (inactive), saved by the DataManager; returns their IDs.
    Friend Shared Function AddEmployees() As Integer()
        Dim ds As New AppointmentBook
        ' Each pair holds a first name and the text of its Inactive flag, which CBool turns into
        ' False for Ann and True for Ivy.
        For Each n As String() In {New String() {"Ann", "False"}, New String() {"Ivy", "True"}}
            Dim r As DataRow = ds.Employees.NewRow()
            r("FirstName") = n(0) : r("LastName") = "Test" : r("Inactive") = CBool(n(1))
            ds.Employees.Rows.Add(r)
        Next
        ' The save must succeed before the IDs are read back.
        Assert.True(App.DataManager.UpdateEmployees(ds))
        Dim list As New AppointmentBook
        App.DataManager.FillEmployeeList(list)
        ' The IDs come back ordered by the Name column rather than by insertion. That order puts
        ' Ann's ID first and Ivy's second, whatever IDs the database assigned.
        Return list.EmployeeList.Rows.Cast(Of DataRow)().OrderBy(Function(r) r("Name")).Select(Function(r) CInt(r("EmployeeID"))).ToArray()
    End Function

    Private Shared Sub AddAppointment(ByVal subject As String, ByVal owner As Integer, ByVal start As Date, Optional ByVal reminder As Object = Nothing)
        Dim ds As New AppointmentBook
        Dim r As DataRow = ds.Appointments.NewRow()
        ' Every appointment lasts 30 minutes; a start of 10:00 ends at 10:30, which the edge-drag
        ' test counts from.
        r("Subject") = subject : r("OwnerID") = owner : r("StartDate") = start : r("EndDate") = start.AddMinutes(30)
        r("SaleDone") = False
        ' With no reminder given, the column stays DBNull.
        If reminder IsNot Nothing Then r("ReminderDate") = reminder
        ds.Appointments.Rows.Add(r)
        Assert.True(App.DataManager.UpdateAppointments(ds))
    End Sub

    Private Shared Function DbAppointments() As List(Of AppointmentBook.AppointmentsRow)
        Dim ds As New AppointmentBook
        ' A fresh dataset is filled from the database, so the assertions see what was saved, not
        ' what a view holds.
        App.DataManager.FillAppointments(ds)
        Return ds.Appointments.Rows.Cast(Of AppointmentBook.AppointmentsRow)().ToList()
    End Function

    ' Opens the schedule with its designer settings: the layout an earlier test's view saved is removed.
    Private Shared Function OpenSchedule(ByVal main As frmMain) As Schedule
        ' Deleting the saved layout makes each test start from the designer settings. File.Delete
        ' does not throw when the file is absent.
        IO.File.Delete(IO.Path.Combine(App.GetLayoutDataPath(), "Schedule.gxl"))
        SelectCatalog(main, "Schedule")
        Return CType(main.ActiveView, ScheduleView).ScheduleControl
    End Function

    Private Shared Function Texts(ByVal list As IEnumerable(Of ScheduleAppointment)) As String
        ' Subjects are sorted before joining, so the order in which the schedule returns
        ' appointments does not affect the comparison.
        Return String.Join(",", list.Select(Function(a) CStr(a.GetValue("Subject"))).OrderBy(Function(x) x))
    End Function

    <Fact>
    Public Sub TheScheduleShowsEachAppointmentOnItsDayForItsOwner()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("today", ids(0), Date.Today.AddHours(10))
        ' Tomorrow's appointment must not be among today's.
        AddAppointment("tomorrow", ids(0), Date.Today.AddDays(1).AddHours(10))
        Dim s As Schedule = OpenSchedule(main)
        Assert.IsType(Of ScheduleView)(main.ActiveView)
        Assert.Equal(Date.Today, s.Date)
        Assert.Equal("today", Texts(s.GetAppointmentsFromDate(Date.Today)))
        Assert.Equal("Ann Test", s.Owners(ids(0)).Text)
        ' Ivy is inactive, so the schedule has no owner for her ID and the indexer returns
        ' Nothing.
        Assert.Null(s.Owners(ids(1)))
        ClickAppointment(s)
        Assert.Equal("today", s.CurrentAppointment.GetValue("Subject"))
    End Sub

    <Fact>
    Public Sub TheEmployeeFilterListsOnlyOwnersAndSelectsTheChosenOne()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        Dim s As Schedule = OpenSchedule(main)
        Dim combo As Janus.Windows.GridEX.EditControls.MultiColumnCombo = Member(main, "jsmcEmployeeID")
        ' Entries whose Value is Nothing are dropped before the IDs are compared.
        Dim listed As IEnumerable(Of Integer) = CType(combo.DataSource, ArrayList).Cast(Of NamedObject)().Where(Function(n) n.Value IsNot Nothing).Select(Function(n) CInt(n.Value))
        Assert.Equal({ids(0)}, listed) ' "(All)" and the active employee, not the inactive one
        ' Setting the combo's Value must make that employee the schedule's current owner.
        combo.Value = ids(0)
        Assert.Equal("Ann Test", s.CurrentOwner.Text)
    End Sub

    <Fact>
    Public Sub ANewAppointmentFromASlotInAnEmployeesColumnIsForThatEmployee()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        Dim s As Schedule = OpenSchedule(main)
        s.Refresh()
        ' The first y down the middle column that hits a cell; First throws if no cell is drawn
        ' there.
        Dim y As Integer = Enumerable.Range(0, s.Height).First(Function(i) s.HitTest(s.Width \ 2, i) = HitTest.Cell)
        Mouse(s, "MouseDown", s.Width \ 2, y) : Mouse(s, "MouseUp", s.Width \ 2, y)
        ClickItem(main.ActiveView, "NewAppointment")
        Dim frm As frmAppointments = Application.OpenForms.OfType(Of frmAppointments)().Single()
        Assert.Equal(ids(0), CInt(CType(Member(frm, "cboEmployee"), ComboBox).SelectedValue))
        frm.Close()
        ' Turning MultiOwner off must not make an owner current.
        s.MultiOwner = False
        Assert.Null(s.CurrentOwner) ' the employee combo still says (All)
    End Sub

    <Fact>
    Public Sub OKOnAnEmptyAppointmentMarksEachMissingFieldWithinTheForm()
        TestApp.Start()
        Dim frm As New frmAppointments
        ' A new appointment with empty start and end values and Nothing as the third argument, so
        ' saving finds the fields missing.
        frm.AddNew(Date.Today, Date.Today, Nothing)
        CType(Member(frm, "btnSave"), Button).PerformClick()
        Application.DoEvents()
        ' The error marks are found as child controls of the form whose type is nested in
        ' ErrorProvider; only visible marks count.
        Dim marks As Control() = frm.Controls.Cast(Of Control)().Where(Function(c) c.GetType().DeclaringType Is GetType(ErrorProvider) AndAlso c.Visible).ToArray()
        Assert.Equal(3, marks.Length) ' Employee, Service and End
        ' Every mark must lie wholly inside the form's client area, not be clipped at its edge.
        Assert.All(marks, Sub(m) Assert.True(frm.ClientRectangle.Contains(m.Bounds), m.Bounds.ToString()))
        frm.Close()
    End Sub

    <Fact>
    Public Sub DeletingTheSelectedAppointmentDeletesItsRow()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("gone", ids(0), Date.Today.AddHours(10))
        Dim s As Schedule = OpenSchedule(main)
        ClickAppointment(s)
        ' Yes answers the confirmation that the delete raises.
        TestApp.WhenModal(Sub(f) f.DialogResult = DialogResult.Yes, Sub() ClickItem(main.ActiveView, "DeleteAppointment"))
        Assert.Empty(s.GetAppointmentsFromDate(Date.Today))
        ' The row must be gone from the database too, not just from the schedule.
        Assert.Equal(0, DbAppointments().Count)
    End Sub

    <Fact>
    Public Sub TheDashboardCountsTodaysAppointments()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("a", ids(0), Date.Today.AddHours(9))
        AddAppointment("b", ids(1), Date.Today.AddHours(11))
        AddAppointment("c", ids(0), Date.Today.AddDays(1).AddHours(9))
        ' Visiting the Schedule and then Home leads the dashboard to show its count. Ann's and
        ' Ivy's appointments today make 2; tomorrow's is not counted.
        SelectCatalog(main, "Schedule")
        SelectCatalog(main, "Home")
        Assert.Equal("2 appointments today", CType(Member(main.ActiveView, "lblDescribe1"), Label).Text)
    End Sub

    <Fact>
    Public Sub ADueReminderIsShownAndDismissed()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        ' The reminder falls 15 minutes before a start 10 minutes away, so it is already 5 minutes
        ' past. The "later" one falls 1 hour 10 minutes from now and is not due.
        Dim start As Date = Date.Now.AddMinutes(10)
        AddAppointment("due", ids(0), start, start.AddMinutes(-15))
        AddAppointment("later", ids(0), start.AddHours(2), start.AddHours(1))
        OpenSchedule(main)
        Dim form As ReminderForm = Nothing
        ' The reminder form appears only while messages are pumped. The loop pumps and sleeps 50
        ' ms until the form opens or five seconds pass.
        Dim t As DateTime = Date.Now.AddSeconds(5)
        Do While form Is Nothing AndAlso Date.Now < t
            Application.DoEvents() : Threading.Thread.Sleep(50)
            form = Application.OpenForms.OfType(Of ReminderForm)().FirstOrDefault()
        Loop
        Assert.NotNull(form)
        Dim items As ListView = Member(form, "lvwItems")
        Assert.Equal("due", items.Items.Cast(Of ListViewItem)().Single().Text)
        CType(Member(form, "btnDismissAll"), Button).PerformClick()
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.OfType(Of ReminderForm)())
        ' Dismissing must clear the reminder in the database as well as close the form.
        Assert.True(DbAppointments().Single(Function(r) r.Subject = "due").IsReminderDateNull)
    End Sub

    <Fact>
    Public Sub AnAppointmentBookedForAnEmployeeShowsOnItsDayAndInTheTimeline()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        Dim services As New AppointmentBook
        ' The row is added with Nothing for its ID column, and the category is saved before any
        ' service refers to it.
        Dim category As DataRow = services.ServiceCategories.Rows.Add(Nothing, "Hair")
        Assert.True(App.DataManager.UpdateServiceCategories(services))
        ' The service takes the category's ID as it stands after the save.
        services.Services.Rows.Add(Nothing, category("ServiceCategoryID"), "Cut")
        Assert.True(App.DataManager.UpdateServices(services))
        Dim s As Schedule = OpenSchedule(main)
        CType(Member(main, "jsmcEmployeeID"), Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value = ids(0)
        Dim day As Date = Date.Today.AddDays(2)
        ' Selecting 9:00 to 10:00 two days ahead gives the new appointment its start time.
        s.SelectedDays = New DateRange(day.AddHours(9), day.AddHours(10))
        ClickItem(main.ActiveView, "NewAppointment")
        Dim frm As frmAppointments = Application.OpenForms.OfType(Of frmAppointments)().Single()
        Dim employees As ComboBox = Member(frm, "cboEmployee")
        ' With Ann chosen in the filter, the form's employee list holds only her ID.
        Assert.Equal(New Object() {ids(0)}, CType(employees.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) CObj(CInt(r("EmployeeID")))).ToArray())
        Assert.Equal(ids(0), CInt(employees.SelectedValue))
        CType(Member(frm, "editSubject"), TextBox).Text = "booked"
        Dim reminder As CheckBox = Member(frm, "chkReminder")
        reminder.Checked = True
        ' No service: the appointment is not saved (a sale for it starts from its service).
        CType(Member(frm, "btnSave"), Button).PerformClick()
        ' The form staying open shows that the save was refused.
        Assert.NotEmpty(Application.OpenForms.OfType(Of frmAppointments)())
        CType(Member(frm, "cboCategory"), ComboBox).SelectedIndex = 0
        ' LoadServices is invoked directly after the category is chosen, so the service list is
        ' filled before a service is picked.
        frm.GetType().GetMethod("LoadServices", Flags).Invoke(frm, Nothing)
        CType(Member(frm, "cboService"), ComboBox).SelectedIndex = 0
        CType(Member(frm, "btnSave"), Button).PerformClick()
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.OfType(Of frmAppointments)())
        Dim a As ScheduleAppointment = s.GetAppointmentsFromDate(day).Single()
        Assert.Equal("booked", a.GetValue("Subject"))
        Assert.Equal(day.AddHours(9), CDate(a.GetValue("StartDate")))
        Assert.Equal(ids(0), CInt(a.GetValue("OwnerID")))
        Dim row As AppointmentBook.AppointmentsRow = DbAppointments().Single()
        ' The checked reminder is set 15 minutes before the start: 9:00 gives 8:45.
        Assert.Equal(day.AddHours(9).AddMinutes(-15), row.ReminderDate)
        Dim saved As New AppointmentBook
        App.DataManager.SelectServices(CInt(category("ServiceCategoryID")), saved)
        ' The saved appointment refers to the one service of the category, read back from the
        ' database by category ID.
        Assert.Equal(CInt(saved.Services.Rows(0)("ServiceID")), row.ServiceID)
        SelectCatalog(main, "Timeline")
        Dim tl As Janus.Windows.TimeLine.TimeLine = CType(main.ActiveView, TimeLineView).TimeLineControl
        Assert.Equal("booked", CType(tl.Items(0).DataRow, DataRowView)("Subject"))
    End Sub

    <Fact>
    Public Sub GoToDateMovesTheScheduleAndTheTimeline()
        Dim main As frmMain = TestApp.Start()
        ' A fixed date well away from today, so a move to it cannot pass by chance.
        Dim day As New Date(2030, 5, 17)
        ' Sets the dialog's only DateTimePicker and clicks its OK button. Single throws if the
        ' dialog has more than one picker.
        Dim pick As Action(Of Form) = Sub(f)
                                          f.Controls.OfType(Of DateTimePicker)().Single().Value = day
                                          f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                                      End Sub
        Dim s As Schedule = OpenSchedule(main)
        TestApp.WhenModal(pick, Sub() ClickItem(main.ActiveView, "GotoDate"))
        Assert.Equal(day, s.Date)
        SelectCatalog(main, "Timeline")
        TestApp.WhenModal(pick, Sub() ClickItem(main.ActiveView, "GotoDate"))
        ' Only the date part of FirstDate is compared.
        Assert.Equal(day, CType(main.ActiveView, TimeLineView).TimeLineControl.FirstDate.Date)
    End Sub

    <Fact>
    Public Sub TheOptionsChangeTheSchedule()
        Dim main As frmMain = TestApp.Start()
        Dim s As Schedule = OpenSchedule(main)
        TestApp.WhenModal(Sub(f)
                              Dim combos As ComboBox() = f.Controls.OfType(Of ComboBox)().ToArray()
                              ' The two combos are picked by their order in the dialog's Controls:
                              ' the first sets the first day of the week, the second the interval.
                              combos(0).SelectedItem = "Sunday"
                              combos(1).SelectedItem = "15 minutes"
                              f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                          End Sub, Sub() ClickItem(main.ActiveView, "Options"))
        Assert.Equal(ScheduleDayOfWeek.Sunday, s.FirstDayOfWeek)
        Assert.Equal(Interval.Fifteen, s.Interval)
        ' The view's interval menu must follow the change made through the dialog.
        Assert.True(CType(Member(main.ActiveView, "fifteenminutes"), MenuItem).Checked)
    End Sub

    <Fact>
    Public Sub DraggingAnAppointmentSavesItsNewTime()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("moved", ids(0), Date.Today.AddHours(10))
        Dim s As Schedule = OpenSchedule(main)
        ClickAppointment(s)
        ' mDownPoint is a private Schedule field read by reflection.
        Dim p As Drawing.Point = CType(Member(s, "mDownPoint"), Drawing.Point) ' where the appointment was clicked, at its top
        ' The drag starts 8 pixels inside the appointment's top and moves it 72 pixels down.
        Drag(s, p.X, p.Y + 8, 72)
        ' Integer arithmetic on the Interval enum's value gives the minutes the appointment is
        ' expected to move.
        Dim shift As Integer = 4 * 60 \ CInt(s.Interval) ' four slots down
        Assert.Equal(Date.Today.AddHours(10).AddMinutes(shift), DbAppointments().Single().StartDate)
    End Sub

    <Fact>
    Public Sub TheMemoOfTheSelectedAppointmentIsSaved()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("memo", ids(0), Date.Today.AddHours(10))
        Dim s As Schedule = OpenSchedule(main)
        ClickAppointment(s)
        ClickItem(main.ActiveView, "EditMemo")
        Dim frm As frmAppointmentMemo = Application.OpenForms.OfType(Of frmAppointmentMemo)().Single()
        Assert.Equal("Ann Test", CType(Member(frm, "lblConsultant"), Label).Text)
        CType(Member(frm, "rtbAppointmentMemo"), RichTextBox).Text = "warm tones"
        CType(Member(frm, "btnSave"), Button).PerformClick()
        Application.DoEvents()
        Assert.Equal("warm tones", DbAppointments().Single().Memo)
    End Sub

    <Fact>
    Public Sub TheViewIntervalAndRefreshChangeWhatTheScheduleShows()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        Dim s As Schedule = OpenSchedule(main)
        ClickItem(main.ActiveView, "MonthView")
        Assert.Equal(Janus.Windows.Schedule.ScheduleView.Month, s.View)
        Assert.True(CType(Member(main, "tbtnMonth"), ToolBarButton).Pushed)
        CType(Member(main.ActiveView, "tenminutes"), MenuItem).PerformClick()
        Assert.Equal(Interval.Ten, s.Interval)
        ' Exactly one of the six interval menu items may be checked.
        Assert.Equal({"tenminutes"}, {"fiveminutes", "sixminutes", "tenminutes", "fifteenminutes", "thirtyminutes", "sixtyminutes"}.Where(Function(n) CType(Member(main.ActiveView, n), MenuItem).Checked))
        Dim day As Date = Date.Today.AddDays(3)
        ' The date is set and the appointment is written after the view has loaded. Only Refresh
        ' can bring the appointment in, and Refresh must keep the date.
        s.Date = day
        AddAppointment("elsewhere", ids(0), day.AddHours(9))
        ClickItem(main.ActiveView, "Refresh")
        Assert.Equal(day, s.Date)
        Assert.Equal("elsewhere", Texts(s.GetAppointmentsFromDate(day)))
    End Sub

    <Fact>
    Public Sub DeletingATimelineItemDeletesItsRowWhenTheViewIsLeft()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("gone", ids(0), Date.Today.AddHours(10))
        SelectCatalog(main, "Timeline")
        Dim tl As Janus.Windows.TimeLine.TimeLine = CType(main.ActiveView, TimeLineView).TimeLineControl
        tl.Refresh()
        ' Bounds is read from the timeline item by reflection. The click lands 1 pixel inside its
        ' top-left corner.
        Dim r As Drawing.Rectangle = Member(tl.Items(0), "Bounds")
        Mouse(tl, "MouseDown", r.X + 1, r.Y + 1) : Mouse(tl, "MouseUp", r.X + 1, r.Y + 1)
        TestApp.WhenModal(Sub(f) f.DialogResult = DialogResult.Yes, Sub() ClickItem(main.ActiveView, "DeleteAppointment"))
        ' Leaving the view is the step that must write the deletion; the database is checked only
        ' afterwards.
        SelectCatalog(main, "Schedule")
        Assert.Empty(DbAppointments())
    End Sub

    <Fact>
    Public Sub TheTimelineSettingsApplyOnOkOnly()
        Dim main As frmMain = TestApp.Start()
        SelectCatalog(main, "Timeline")
        Dim tl As Janus.Windows.TimeLine.TimeLine = CType(main.ActiveView, TimeLineView).TimeLineControl
        Dim was As Boolean = tl.ShowWeekNumbers
        ' Cancel runs first, then OK, each flipping the checkbox away from its starting value.
        ' Because Cancel must leave the setting unchanged, the OK round still flips it relative to
        ' was.
        For Each answer As DialogResult In {DialogResult.Cancel, DialogResult.OK}
            TestApp.WhenModal(Sub(f)
                                  CType(Member(f, "chbWeekNumbers"), CheckBox).Checked = Not was
                                  CType(Member(f, If(answer = DialogResult.OK, "btnOk", "btnCancel")), Button).PerformClick()
                              End Sub, Sub() ClickItem(main.ActiveView, "Options"))
            ' The setting differs from its starting value only after OK.
            Assert.Equal(answer = DialogResult.OK, tl.ShowWeekNumbers <> was)
        Next
    End Sub

    <Fact>
    Public Sub PageSetupWritesTheHeaderToTheSchedulePrintDocument()
        Dim main As frmMain = TestApp.Start()
        OpenSchedule(main)
        TestApp.WhenModal(Sub(f)
                              CType(Member(f, "txtCenterHeader"), TextBox).Text = "Salon"
                              CType(Member(f, "btnOK"), Button).PerformClick()
                          End Sub, Sub() ClickItem(main.ActiveView, "PageSetup"))
        Assert.Equal("Salon", CType(Member(main.ActiveView, "SchedulePrintDocument1"), SchedulePrintDocument).HeaderCenter)
    End Sub

    ' Clicks a toolbar button as the mouse does: the left button goes down and up over it.
    Private Shared Sub ClickToolBar(ByVal bar As ToolBar, ByVal index As Integer)
        Dim r As Drawing.Rectangle = bar.Buttons(index).Rectangle
        ' The lParam packs y into the high word and x into the low word, 5 pixels inside the
        ' button's rectangle.
        Dim at As New IntPtr((r.Y + 5) << 16 Or (r.X + 5))
        ' &H201 and &H202 are the Win32 left-button down and up messages, sent in that order. The
        ' wParam of 1 marks the left button as held.
        For Each m As Integer In {&H201, &H202}
            ' Reading bar.Handle creates the handle if needed; the messages go straight to the
            ' bar's WndProc.
            GetType(Control).GetMethod("WndProc", Flags).Invoke(bar, New Object() {Message.Create(bar.Handle, m, New IntPtr(1), at)})
        Next
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub PageSetupTokenButtonsInsertIntoTheBoxTheUserWasIn()
        Dim main As frmMain = TestApp.Start()
        OpenSchedule(main)
        TestApp.WhenModal(Sub(f)
                              ' The header tab is selected first so that the box can take focus;
                              ' Focus returns True only if it did.
                              CType(Member(f, "tabPageSetup"), TabControl).SelectedTab = Member(f, "tabHeader")
                              Assert.True(CType(Member(f, "txtCenterHeader"), TextBox).Focus())
                              Dim bar As ToolBar = Member(f, "toolBar1")
                              Assert.Equal(bar.Buttons(0).Rectangle.Top, bar.Buttons(4).Rectangle.Top) ' all five on one line, none wrapped out of view
                              ' Buttons 0 and 4 insert their tokens into the box that had focus.
                              ' Clicking the first and last gives "[Page #][User Name]" in the
                              ' center header.
                              ClickToolBar(bar, 0)
                              ClickToolBar(bar, 4)
                              CType(Member(f, "btnOK"), Button).PerformClick()
                          End Sub, Sub() ClickItem(main.ActiveView, "PageSetup"))
        Assert.Equal("[Page #][User Name]", CType(Member(main.ActiveView, "SchedulePrintDocument1"), SchedulePrintDocument).HeaderCenter)
    End Sub

    <Fact>
    Public Sub TheMemosToolbarButtonSavesAndCloses()
        Dim main As frmMain = TestApp.Start()
        AddAppointment("memo", AddEmployees()(0), Date.Today.AddHours(10))
        Dim frm As New frmAppointmentMemo
        ' The memo form edits the first appointment's row without being shown modally.
        frm.Edit(CType(OpenSchedule(main).Appointments(0).DataRow, DataRowView))
        CType(Member(frm, "rtbAppointmentMemo"), RichTextBox).Text = "toolbar"
        ClickToolBar(Member(frm, "toolBar1"), 0)
        Assert.Equal("toolbar", DbAppointments().Single().Memo)
        ' The toolbar button must both save the memo and hide the form.
        Assert.False(frm.Visible)
    End Sub

    <Fact>
    Public Sub OnAFirstStartTheCalendarsWeekBeginsOnTheSchedulesDay()
        Dim main As frmMain = TestApp.Start()
        Dim s As Schedule = OpenSchedule(main)
        ' The two FirstDayOfWeek values are compared as text because they are of different enum
        ' types.
        Assert.Equal(s.FirstDayOfWeek.ToString(), CType(Member(main.ActiveView, "calendar1"), Calendar).FirstDayOfWeek.ToString())
    End Sub

    <Fact>
    Public Sub SelectCustomerRefusesOKWithNoneGivesThePickedOneAndOpensOnIt()
        TestApp.Start()
        Sql("INSERT INTO Customers (CustomerID, FirstName, LastName) VALUES ('A1', 'Ann', 'Ames'), ('B2', 'Bob', 'Bell')")
        Dim frm As New frmAppointments
        frm.Edit(Nothing)
        ' -2 differs from every value the grid can report for no row, so the assert shows the grid
        ' was actually read.
        Dim row As Integer = -2, refused As String = Nothing
        TestApp.WhenModal(Sub(f)
                              TestApp.WhenModal(Sub(m)
                                                    refused = m.Text
                                                    m.DialogResult = DialogResult.OK
                                                End Sub, Sub() CType(Member(f, "btnOK"), Button).PerformClick())
                              ' -1 means the grid opened with no current row.
                              row = CType(Member(f, "GridEX1"), Janus.Windows.GridEX.GridEX).Row
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() CType(Member(frm, "btnSelectCustomer"), Button).PerformClick())
        Assert.Equal("AppointmentBook", refused)
        Assert.Equal(-1, row)
        Dim shown As Form = Nothing
        TestApp.WhenModal(Sub(f)
                              shown = f
                              Dim g As Janus.Windows.GridEX.GridEX = Member(f, "GridEX1")
                              ' The row whose CustomerID cell is "B2" is made current by its
                              ' position.
                              g.Row = g.GetRows().First(Function(r) Object.Equals(r.Cells("CustomerID").Value, "B2")).Position
                              CType(Member(f, "btnOK"), Button).PerformClick()
                          End Sub, Sub() CType(Member(frm, "btnSelectCustomer"), Button).PerformClick())
        Assert.Equal("B2", CType(Member(frm, "cboCustomer"), ComboBox).SelectedValue)
        ' The selection dialog must be disposed once it has closed with the pick.
        Assert.True(shown.IsDisposed)
        Dim current As String = Nothing
        TestApp.WhenModal(Sub(f)
                              ' On reopening, the grid's current row must be the customer picked
                              ' before.
                              current = CType(Member(f, "GridEX1"), Janus.Windows.GridEX.GridEX).GetRow().Cells("CustomerID").Value
                              f.DialogResult = DialogResult.Cancel
                          End Sub, Sub() CType(Member(frm, "btnSelectCustomer"), Button).PerformClick())
        Assert.Equal("B2", current)
        Assert.Equal("B2", CType(Member(frm, "cboCustomer"), ComboBox).SelectedValue)
        frm.Close()
    End Sub

    <Fact>
    Public Sub DraggingAnAppointmentsBottomEdgeSavesItsNewEnd()
        Dim main As frmMain = TestApp.Start()
        Dim ids As Integer() = AddEmployees()
        AddAppointment("longer", ids(0), Date.Today.AddHours(10))
        Dim s As Schedule = OpenSchedule(main)
        ClickAppointment(s)
        Dim p As Drawing.Point = CType(Member(s, "mDownPoint"), Drawing.Point) ' at its top; it is two slots high
        ' The drag starts 33 pixels below the top, near the bottom edge of an appointment two
        ' slots high, and moves 36 pixels down.
        Drag(s, p.X, p.Y + 33, 36)
        Dim row As AppointmentBook.AppointmentsRow = DbAppointments().Single()
        Assert.Equal(Date.Today.AddHours(10), row.StartDate)
        ' The start stays put and the end moves on from the 30 minutes by an amount computed from
        ' the Interval enum's value.
        Assert.Equal(Date.Today.AddHours(10).AddMinutes(30 + 2 * 60 \ CInt(s.Interval)), row.EndDate)
    End Sub

    <Fact>
    Public Sub DraggingTheCalendarSplitterDownShowsTheNextMonthToo()
        Dim main As frmMain = TestApp.Start()
        OpenSchedule(main)
        Dim cal As Calendar = Member(main.ActiveView, "calendar1")
        ' The splitter is dragged down by one month's height, making room for a second month.
        Drag(Member(main.ActiveView, "splitterHeight"), 1, 1, cal.MonthSize.Height)
        ' Scans the calendar's middle column top to bottom and collects the month of every date
        ' hit. Only month numbers are compared, so after December the next month is 1.
        Dim months = From y In Enumerable.Range(0, cal.Height) Let hit = cal.HitTest(cal.Width \ 2, y) Where hit.HitArea = MonthCalendar.HitArea.Date Select hit.Time.Month
        Assert.Contains(Date.Today.AddMonths(1).Month, months)
    End Sub

End Class
