''' <summary>
''' A Windows Forms user control that shows appointments in a Janus schedule beside a month calendar
''' and an explorer bar, and serves the IView contract for the host form. LoadData and
''' RefreshSchedule unbind the schedule, refill the shared dsAppointmentBook dataset through
''' App.DataManager, rebuild the owners, bind a fresh DataView and reapply the per-category format
''' conditions; a timer repeats the refresh. Explorer bar items, context menus and schedule events
''' all route to AddNew, Edit, delete, sale and memo forms, and changes are written back through
''' UpdateData. The splitter handlers share currentSplitX and currentSplitY to snap drags to whole
''' calendar month sizes, and reminders collect in one ReminderForm at a time.
''' </summary>
Public Class ScheduleView
    Implements IView

    ''' <summary>
    ''' The saved layout is loaded only after InitializeComponent because it needs schedule1,
    ''' calendar1 and the interval menu items to exist. LoadSavedLayout syncs the interval checks
    ''' and calendar week start even when no layout file exists.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        LoadSavedLayout()
    End Sub

    ''' <summary>
    ''' WithEvents lets ReminderForm_Closed react to this form closing. At most one reminder form is
    ''' held at a time.
    ''' </summary>
    Private WithEvents mReminderForm As ReminderForm
    Public Property ReminderForm() As ReminderForm
        Get
            Return mReminderForm
        End Get
        Set(ByVal Value As ReminderForm)
            ' Replacing the form with a different instance, including Nothing, disposes the
            ' previous one. Assigning the same instance again does nothing, so an open form is not
            ' disposed by reassigning it.
            If mReminderForm IsNot Value Then
                If mReminderForm IsNot Nothing Then
                    mReminderForm.Dispose()
                End If
                mReminderForm = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Clearing the property disposes the closed form and leaves the field Nothing, so the next
    ''' Reminder event builds a new form instead of adding to a closed one.
    ''' </summary>
    Private Sub ReminderForm_Closed(ByVal sender As Object, ByVal e As EventArgs) Handles mReminderForm.Closed
        Me.ReminderForm = Nothing
    End Sub

    ''' <summary>
    ''' A value of -1 means no vertical drag is in progress. It is set from the splitter position on
    ''' the first SplitterMoving event and reset by Splitters_Moved.
    ''' </summary>
    Private currentSplitY As Integer = -1
    Private Sub panel2_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles panel2.Resize
        ' Keeps panel2 exactly as wide as the calendar. Setting Size raises Resize again, and the
        ' equality test ends that second pass; a zero width means the calendar is not laid out
        ' yet.
        If Me.calendar1.Size.Width = 0 OrElse Me.calendar1.Size.Width = Me.panel2.ClientSize.Width Then Exit Sub

        Me.panel2.Size = New Size(Me.calendar1.Size.Width, Me.panel2.ClientSize.Height)
    End Sub

    Private Sub splitterHeight_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitterHeight.SplitterMoving
        ' Snaps the vertical splitter to whole month heights: the drag only jumps once the pointer
        ' passes half a month beyond the current position. With MonthSize.Height 150 and a start
        ' at Y 200, MinimumSplit is 75, so a drag to 280 (past 275) moves the split to 350, while
        ' a drag to 260 leaves it at 200.
        If Me.currentSplitY < 0 Then Me.currentSplitY = Me.splitterHeight.Location.Y
        e.SplitY = Me.currentSplitY
        Dim MinimumSplit As Integer = CInt(Me.calendar1.MonthSize.Height / 2)
        Dim MaximumSplit As Integer = Me.calendar1.Top + Me.calendar1.MonthSize.Height
        If e.Y > Me.currentSplitY + MinimumSplit Then
            Me.currentSplitY += Me.calendar1.MonthSize.Height
            e.SplitY = Me.currentSplitY
        ElseIf e.Y < Me.currentSplitY - MinimumSplit And e.Y > MaximumSplit Then
            Me.currentSplitY -= Me.calendar1.MonthSize.Height
            e.SplitY = Me.currentSplitY
        End If

    End Sub

    Private currentSplitX As Integer = -1
    ''' <summary>
    ''' Same snapping as the vertical splitter, using month widths. With MonthSize.Width 180 and a
    ''' start at X 400, MinimumSplit is 90, so a drag to 500 moves the split to 580, provided 500 is
    ''' left of the control width minus one month.
    ''' </summary>
    Private Sub splitterWidth_SplitterMoving(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitterWidth.SplitterMoving
        If Me.currentSplitX < 0 Then Me.currentSplitX = Me.splitterWidth.Location.X
        e.SplitX = Me.currentSplitX
        Dim MinimumSplit As Integer = CInt(Me.calendar1.MonthSize.Width / 2)
        Dim MaximumSplit As Integer = Me.Width - Me.calendar1.MonthSize.Width
        If e.X > Me.currentSplitX + MinimumSplit And e.X < MaximumSplit Then
            Me.currentSplitX += Me.calendar1.MonthSize.Width
            e.SplitX = Me.currentSplitX
        ElseIf e.X < Me.currentSplitX - MinimumSplit Then
            Me.currentSplitX -= Me.calendar1.MonthSize.Width
            e.SplitX = Me.currentSplitX
        End If
    End Sub

    ''' <summary>
    ''' Both splitters share this handler; resetting both positions makes the next drag start from
    ''' the splitter's real location.
    ''' </summary>
    Private Sub Splitters_Moved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles splitterHeight.SplitterMoved, splitterWidth.SplitterMoved
        Me.currentSplitX = -1
        Me.currentSplitY = -1
    End Sub

    Private Sub Schedule1_AppointmentDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles schedule1.AppointmentDoubleClick
        Me.Edit()
    End Sub

    ''' <summary>
    ''' The wait cursor set here is restored in Schedule1_AppointmentChanged on both its success and
    ''' failure paths.
    ''' </summary>
    Private Sub Schedule1_AppointmentChanging(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentChangeCancelEventArgs) Handles schedule1.AppointmentChanging
        Me.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub Schedule1_AppointmentCopied(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentCopiedEventArgs) Handles schedule1.AppointmentCopied
        Try
            MessageBox.Show("Unhandled Copy Event occurring")
        Catch
            MessageBox.Show("Unhandled Copy Event occurring")
        End Try
    End Sub

    ''' <summary>
    ''' Each drag or resize of an appointment is saved at once; if saving throws, the cursor is
    ''' restored and a warning is shown.
    ''' </summary>
    Private Sub Schedule1_AppointmentChanged(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentChangeEventArgs) Handles schedule1.AppointmentChanged
        Try
            Me.UpdateData()
            Me.Cursor = Cursors.Default
        Catch
            Me.Cursor = Cursors.Default
            MessageBox.Show("Could not modify Appointment time due to data error.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' The selection-based enabling is repeated here so the explorer items and the view menu item
    ''' match the selection at the moment of the click, before any context menu appears. A right
    ''' click over the time navigator grid gets ctmTimeNavigator and any other area gets
    ''' ctmSchedule. The item keys must exist in group 0 or the lookup fails.
    ''' </summary>
    Private Sub Schedule1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles schedule1.MouseDown
        If schedule1.SelectedAppointments.Count > 0 Then
            Me.ExplorerBar1.Groups(0).Items("DeleteAppointment").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("OpenAppointment").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("OpenCustomerCard").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("MakeSale").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("EditMemo").Enabled = True
            Me.ctmViewApp.Visible = True
        Else
            Me.ExplorerBar1.Groups(0).Items("DeleteAppointment").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("OpenAppointment").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("OpenCustomerCard").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("MakeSale").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("EditMemo").Enabled = False
            Me.ctmViewApp.Visible = False
        End If

        If e.Button = MouseButtons.Right Then
            If Me.schedule1.HitTest(e.X, e.Y) = Janus.Windows.Schedule.HitTest.TimeNavigatorGrid Then
                Me.schedule1.ContextMenu = Me.ctmTimeNavigator
            Else
                Me.schedule1.ContextMenu = Me.ctmSchedule
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same enabling rule as in MouseDown: the five appointment actions and the view menu item are
    ''' available only while at least one appointment is selected.
    ''' </summary>
    Private Sub Schedule1_SelectedAppointmentsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles schedule1.SelectedAppointmentsChanged
        If schedule1.SelectedAppointments.Count > 0 Then
            Me.ExplorerBar1.Groups(0).Items("DeleteAppointment").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("OpenAppointment").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("OpenCustomerCard").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("MakeSale").Enabled = True
            Me.ExplorerBar1.Groups(0).Items("EditMemo").Enabled = True
            Me.ctmViewApp.Visible = True
        Else
            Me.ExplorerBar1.Groups(0).Items("DeleteAppointment").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("OpenAppointment").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("OpenCustomerCard").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("MakeSale").Enabled = False
            Me.ExplorerBar1.Groups(0).Items("EditMemo").Enabled = False
            Me.ctmViewApp.Visible = False
        End If
    End Sub

#Region "Appointment reminders"
    ''' <summary>
    ''' The first reminder creates, fills and focuses a new form; reminders that fire while it is
    ''' still open are appended to it through AddItem.
    ''' </summary>
    Private Sub Schedule1_Reminder(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles schedule1.Reminder
        If Me.ReminderForm Is Nothing Then
            Me.ReminderForm = New ReminderForm
            Me.ReminderForm.CreateReminder(Me.schedule1, e.Appointment)
            Me.ReminderForm.BringToFront()
            Me.ReminderForm.Focus()
        Else
            Me.ReminderForm.AddItem(e.Appointment)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Adding an appointment from the time navigator grid is always cancelled; every other add
    ''' action goes through.
    ''' </summary>
    Private Sub Schedule1_AddingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AddAppointmentEventArgs) Handles schedule1.AddingAppointment
        If e.AddAction = Janus.Windows.Schedule.AddAction.FromTimeNavigator Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' ctmDate opens the date navigator, ctmToday selects today only, and ctmRefresh reloads the
    ''' data; each interval item sets schedule1.Interval and checks itself.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ctmDate.Click, ctmRefresh.Click, fiveminutes.Click, fifteenminutes.Click, tenminutes.Click, sixminutes.Click, thirtyminutes.Click, sixtyminutes.Click, ctmToday.Click
        ' The six interval items act as one group. On an interval click all checks are cleared
        ' first so that exactly one is checked; the other items keep the current check.
        If Not (sender Is ctmDate OrElse sender Is ctmToday OrElse sender Is ctmRefresh) Then
            Me.sixtyminutes.Checked = False
            Me.thirtyminutes.Checked = False
            Me.fifteenminutes.Checked = False
            Me.tenminutes.Checked = False
            Me.sixminutes.Checked = False
            Me.fiveminutes.Checked = False
        End If

        If sender Is sixtyminutes Then
            schedule1.Interval = Janus.Windows.Schedule.Interval.Sixty
            Me.sixtyminutes.Checked = True
        ElseIf sender Is thirtyminutes Then
            schedule1.Interval = Janus.Windows.Schedule.Interval.Thirty
            Me.thirtyminutes.Checked = True
        ElseIf sender Is fifteenminutes Then
            schedule1.Interval = Janus.Windows.Schedule.Interval.Fifteen
            Me.fifteenminutes.Checked = True
        ElseIf sender Is tenminutes Then
            schedule1.Interval = Janus.Windows.Schedule.Interval.Ten
            Me.tenminutes.Checked = True
        ElseIf sender Is sixminutes Then
            schedule1.Interval = Janus.Windows.Schedule.Interval.Six
            Me.sixminutes.Checked = True
        ElseIf sender Is fiveminutes Then
            schedule1.Interval = Janus.Windows.Schedule.Interval.Five
            Me.fiveminutes.Checked = True
        ElseIf sender Is ctmDate Then
            Dim dateNav As New DateNavigator
            schedule1.Date = dateNav.ShowDateNavigatorForm(schedule1.Date, schedule1)
        ElseIf sender Is ctmToday Then
            ' The range runs from midnight today to midnight tomorrow, selecting the single
            ' current day.
            schedule1.SelectedDays = New Janus.Windows.Schedule.DateRange(Date.Today, Date.Today.AddDays(1))
        ElseIf sender Is ctmRefresh Then
            RefreshSchedule()
        End If
    End Sub

    Private Sub NewAppointmentMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmNewApp.Click, mnuNewApp.Click
        Me.AddNew()
    End Sub

    ''' <summary>
    ''' Opens the editor only when something is selected, with a wait cursor while Edit runs.
    ''' </summary>
    Private Sub ViewAppointmentMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmViewApp.Click
        If schedule1.SelectedAppointments.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            Edit()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' A double click on the schedule body starts a new appointment over the currently selected
    ''' days and owner.
    ''' </summary>
    Private Sub Schedule1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles schedule1.DoubleClick
        Me.Cursor = Cursors.WaitCursor
        AddNew()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Page setup receives the print document and the current schedule view, and the dialog is
    ''' disposed as soon as it closes.
    ''' </summary>
    Private Sub OpenPageSetup()
        Me.Cursor = Cursors.WaitCursor
        Dim pg As New PageSetup
        pg.schedulePrintDocument = SchedulePrintDocument1
        pg.currentView = schedule1.View
        pg.ShowDialog()
        pg.Dispose()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' CalendarOptions is given both controls before CreateCalendarOptions runs, since it works on
    ''' them directly.
    ''' </summary>
    Private Sub OpenCalendarOptions()
        Me.Cursor = Cursors.WaitCursor
        Dim co As New CalendarOptions
        co.Calendar = Me.calendar1
        co.Schedule = Me.schedule1
        co.CreateCalendarOptions()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Dispatches on the explorer item's Key; keys with no matching Case are ignored.
    ''' </summary>
    Private Sub ExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles ExplorerBar1.ItemClick
        Select Case e.Item.Key
            Case "NewAppointment"
                AddNew()
            Case "DeleteAppointment"
                If MessageBox.Show("Are you sure you want to delete this Appointment?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Dim appt As Janus.Windows.Schedule.ScheduleAppointment
                    Dim X As Integer
                    Try
                        ' Runs backwards so the indices still to be visited stay valid if removing
                        ' an appointment shrinks the selected collection. An error stops the loop,
                        ' leaving earlier removals in place.
                        For X = Me.schedule1.SelectedAppointments.Count - 1 To 0 Step -1
                            appt = Me.schedule1.SelectedAppointments(X)
                            Me.schedule1.Appointments.Remove(appt)
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
                End If
                ' Runs after the prompt whatever the answer, writing any removed appointments back
                ' through the data manager.
                Me.UpdateData()
            Case "OpenAppointment"
                If schedule1.SelectedAppointments.Count > 0 Then
                    Me.Edit()
                    schedule1.Refresh()
                End If
            Case "OpenCustomerCard"
                Dim CustomerView As System.Data.DataView
                Dim selectedRow As System.Data.DataRowView = Nothing
                Try
                    ' Customers are refilled and the view is sorted by CustomerID because
                    ' DataView.Find searches on the sort key. If no appointment is current or the
                    ' ID is not found, Find gives -1 or the lookup throws, the exception is
                    ' swallowed, selectedRow stays Nothing and no editor opens.
                    App.DataManager.FillCustomers(dsAppointmentBook)
                    CustomerView = New System.Data.DataView(dsAppointmentBook.Customers)
                    CustomerView.Sort = "CustomerID"
                    Dim rowIndex As Integer = CustomerView.Find(Me.schedule1.CurrentAppointment.GetValue("CustomerID"))
                    selectedRow = CustomerView.Item(rowIndex)
                Catch Ex As Exception
                End Try
                If selectedRow IsNot Nothing Then App.DataManager.EditCustomer(selectedRow)
            Case "MakeSale"
                Dim appointment As Janus.Windows.Schedule.ScheduleAppointment
                Dim X As Integer
                Dim mySales As frmSales
                Try
                    ' Opens one sale form per selected appointment, last selected first. The first
                    ' appointment already marked SaleDone shows a message and ends the loop, so
                    ' appointments after it get no sale form while those before it already have
                    ' one.
                    For X = Me.schedule1.SelectedAppointments.Count - 1 To 0 Step -1
                        appointment = Me.schedule1.SelectedAppointments(X)
                        If appointment.GetValue("SaleDone") = True Then 'this appointment has already been done
                            MessageBox.Show("A sale has been recorded for this appointment." & ControlChars.NewLine & _
                            "You can edit the sale record from the Sales View.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit For
                        Else
                            mySales = New frmSales
                            mySales.MakeSale(appointment)
                        End If
                    Next
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            Case "EditMemo"
                Dim Appointment As Janus.Windows.Schedule.ScheduleAppointment
                Dim X As Integer
                Dim frmMemo As frmAppointmentMemo
                Try
                    ' Each selected appointment gets its own memo form, bound to the appointment's
                    ' DataRowView.
                    For X = Me.schedule1.SelectedAppointments.Count - 1 To 0 Step -1
                        Appointment = Me.schedule1.SelectedAppointments(X)
                        frmMemo = New frmAppointmentMemo
                        frmMemo.Edit(CType(Appointment.DataRow, System.Data.DataRowView))
                    Next
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            ' After each view switch the main form is told so its view buttons can match the
            ' schedule's new view.
            Case "DayView"
                schedule1.View = Janus.Windows.Schedule.ScheduleView.Day
                App.MainForm.SelectViewButton()
            Case "WorkWeekView"
                schedule1.View = Janus.Windows.Schedule.ScheduleView.WorkWeek
                App.MainForm.SelectViewButton()
            Case "WeekView"
                schedule1.View = Janus.Windows.Schedule.ScheduleView.Week
                App.MainForm.SelectViewButton()
            Case "MonthView"
                schedule1.View = Janus.Windows.Schedule.ScheduleView.Month
                App.MainForm.SelectViewButton()
            Case "GotoDate"
                Dim dateNav As New DateNavigator
                schedule1.Date = dateNav.ShowDateNavigatorForm(schedule1.Date, schedule1)
            Case "Today"
                schedule1.Date = Date.Today
            Case "Refresh"
                RefreshSchedule()
            Case "Options"
                OpenCalendarOptions()
            Case "PrintPreview"
                Dim pp As New frmPrintPreview
                Try
                    pp.Show(Me.SchedulePrintDocument1)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Appointment Schedule", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "Print"
                Try
                    Me.SchedulePrintDocument1.Print()
                Catch ex As Exception
                    MessageBox.Show("Could not print schedule because: " & ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Case "PageSetup"
                OpenPageSetup()
        End Select

    End Sub

    ''' <summary>
    ''' Replaced with a new DataView on every load and refresh; the Data property returns the
    ''' current instance only.
    ''' </summary>
    Private mData As System.Data.DataView
    Public ReadOnly Property Data() As System.Data.DataView
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' Editing is possible only with at least one appointment selected.
    ''' </summary>
    Public ReadOnly Property CanEdit() As Boolean Implements Cyrivik.AppointmentBook.IView.CanEdit
        Get
            If Me.schedule1.SelectedAppointments.Count > 0 Then
                Return True
            Else : Return False
            End If
        End Get
    End Property

    Public ReadOnly Property CanPrint() As Boolean Implements Cyrivik.AppointmentBook.IView.CanPrint
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' This view offers no named views, so DefinedViews returns an empty array rather than Nothing.
    ''' </summary>
    Public ReadOnly Property HasDefinedViews() As Boolean Implements Cyrivik.AppointmentBook.IView.HasDefinedViews
        Get
            Return False
        End Get
    End Property

    Public Property CurrentView() As String Implements Cyrivik.AppointmentBook.IView.CurrentView
        Get
        End Get
        Set(ByVal Value As String)
        End Set
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements Cyrivik.AppointmentBook.IView.DefinedViews
        Get
            Return New String() {}
        End Get
    End Property

    ''' <summary>
    ''' Opens the appointment editor once per selected appointment, passing the row behind each one;
    ''' with no selection it does nothing.
    ''' </summary>
    Public Sub Edit() Implements IView.Edit
        If schedule1.SelectedAppointments.Count > 0 Then
            Me.Cursor = Cursors.WaitCursor
            For Each appt As Janus.Windows.Schedule.ScheduleAppointment In schedule1.SelectedAppointments
                App.DataManager.EditAppointment(CType(appt.DataRow, System.Data.DataRowView))
            Next
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' This view has no grid, so callers get Nothing and must check for it.
    ''' </summary>
    Public Function GetGridEXHandler() As GridEXHandler Implements IView.GetGridEXHandler
        Return Nothing
    End Function

    ''' <summary>
    ''' The same print document is used by the Print and PrintPreview explorer items.
    ''' </summary>
    Public Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements IView.GetPrintDocument
        Return SchedulePrintDocument1
    End Function

    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
        Get
            Return Me
        End Get
    End Property

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        Call MyBase.OnParentChanged(e)
    End Sub

    ''' <summary>
    ''' The new appointment form is seeded with the start and end of the selected days and the
    ''' schedule's current owner.
    ''' </summary>
    Public Sub AddNew() Implements IView.AddNew
        With New frmAppointments
            .AddNew(schedule1.SelectedDays.Start, schedule1.SelectedDays.End, schedule1.CurrentOwner)
        End With
    End Sub

    ''' <summary>
    ''' The schedule is unbound before the refill so it does not react to the table changing under
    ''' it. Employees and owners are loaded before rebinding so owner IDs in the appointments can
    ''' match; the date then jumps to today and the category styles are rebuilt.
    ''' </summary>
    Public Sub LoadData() Implements IView.LoadData
        schedule1.SetDataBinding(Nothing, "")
        App.DataManager.FillAppointments(dsAppointmentBook)
        App.DataManager.FillEmployeeList(dsAppointmentBook)
        FillOwners() 'add employees to Owners collection
        mData = New DataView(dsAppointmentBook.Appointments)

        schedule1.SetDataBinding(mData, "")
        schedule1.Date = Date.Today
        ApplyFormatConditions()
    End Sub

    ''' <summary>
    ''' Only active employees become owners, keyed by EmployeeID and shown by Name. If a row throws,
    ''' the owners added so far remain and an error message is shown.
    ''' </summary>
    Private Sub FillOwners()
        schedule1.Owners.Clear()
        Dim empRow As AppointmentBook.EmployeeListRow
        Try
            For Each empRow In dsAppointmentBook.EmployeeList.Rows
                With empRow
                    If Not .Inactive Then schedule1.Owners.Add(.EmployeeID, .Name)
                End With
            Next
        Catch ex As Exception
            MessageBox.Show("Could not populate schedule owners because: " & ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Returns whatever the data manager reports for saving the appointments table.
    ''' </summary>
    Public Function UpdateData() As Boolean Implements IView.UpdateData
        Return App.DataManager.UpdateAppointments(dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    ''' <summary>
    ''' The id must convert to an Integer or CInt throws. An unknown id does nothing; a found row is
    ''' marked deleted and saved straight away.
    ''' </summary>
    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        Dim appt As AppointmentBook.AppointmentsRow = dsAppointmentBook.Appointments.FindByAppointmentID(CInt(id))
        If appt IsNot Nothing Then appt.Delete() : UpdateData()
    End Sub

    Public ReadOnly Property ScheduleControl() As Janus.Windows.Schedule.Schedule
        Get
            Return schedule1
        End Get
    End Property

    ''' <summary>
    ''' Turns a stored reminder date into the schedule's lead time: start 10:00 with a reminder at
    ''' 09:45 gives a 15-minute ReminderInterval. Rows with a null ReminderDate leave the reminder
    ''' untouched.
    ''' </summary>
    Private Sub schedule1_AppointmentRead(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles schedule1.AppointmentRead
        Dim apptRow As AppointmentBook.AppointmentsRow = CType(CType(e.Appointment.DataRow, System.Data.DataRowView).Row, AppointmentBook.AppointmentsRow)
        If Not apptRow.IsReminderDateNull Then
            e.Appointment.Reminder.Enabled = True
            e.Appointment.Reminder.ReminderInterval = apptRow.StartDate.Subtract(apptRow.ReminderDate)
        End If
    End Sub

    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return Me.schedule1
        End Get
    End Property

    Public ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements Cyrivik.AppointmentBook.IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.Schedule
        End Get
    End Property

    ''' <summary>
    ''' Returns the employee table that FillOwners reads, including inactive employees.
    ''' </summary>
    Public Function GetOwnersTable() As System.Data.DataTable
        Return dsAppointmentBook.EmployeeList
    End Function

    ''' <summary>
    ''' Adds one format condition per service category that matches ServiceCategoryID, sets the back
    ''' color and picks an image. The image index starts at 1 and grows before use, so the first
    ''' category gets index 2, the second 3 and so on, which relies on LoadIcons having appended the
    ''' category icons in the same row order as this loop.
    ''' </summary>
    Private Sub ApplyFormatConditions()
        schedule1.FormatConditions.Clear()
        LoadIcons()
        schedule1.ImageList = imgDBIcons
        Dim FormatStyle As Janus.Windows.Schedule.ScheduleFormatStyle
        Dim StyleCondition As Janus.Windows.Schedule.ScheduleFormatCondition
        Dim CategoryField As Janus.Windows.Schedule.ScheduleField = schedule1.Fields("ServiceCategoryID")
        StyleCondition = New Janus.Windows.Schedule.ScheduleFormatCondition()
        App.DataManager.FillServiceCategories(dsAppointmentBook)
        'now add a condition for each category
        Dim catRow As AppointmentBook.ServiceCategoriesRow
        Dim CategoryImage As Integer = 1 'first item is an empty bitmap
        For Each catRow In dsAppointmentBook.ServiceCategories.Rows
            CategoryImage += 1
            FormatStyle = New Janus.Windows.Schedule.ScheduleFormatStyle()
            StyleCondition = New Janus.Windows.Schedule.ScheduleFormatCondition(CategoryField, Janus.Windows.Schedule.ConditionOperator.Equal, catRow.ServiceCategoryID)
            ' BackColour is stored as an ARGB integer and converted straight to a Color.
            FormatStyle.BackColor = Color.FromArgb(catRow.BackColour)
            StyleCondition.FormatStyle = FormatStyle
            schedule1.FormatConditions.Add(StyleCondition)
            StyleCondition.ImageIndex2 = CategoryImage
        Next
    End Sub

    ''' <summary>
    ''' Writes the layout to Schedule.gxl in the layout data folder, overwriting any earlier file.
    ''' BackColor is reset before saving so the file holds the default rather than a runtime color;
    ''' any error is swallowed.
    ''' </summary>
    Private Sub SaveLayout()
        Dim LayoutFilePath As String = App.GetLayoutDataPath()
        Try
            Using layoutStream As New IO.FileStream(LayoutFilePath & "\Schedule.gxl", IO.FileMode.Create)
                schedule1.ResetBackColor()
                schedule1.SaveLayoutFile(layoutStream)
                layoutStream.Close()
            End Using
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' With no layout file the menu and calendar are just synced to the designer settings. A failed
    ''' load is swallowed, and UpdateControlSettings is then skipped.
    ''' </summary>
    Private Sub LoadSavedLayout()
        Dim LayoutFilePath As String = App.GetLayoutDataPath()
        Dim layoutfile As New IO.FileInfo(LayoutFilePath & "\Schedule.gxl")
        If layoutfile.Exists Then
            Try
                If Me.schedule1.CurrentLayout IsNot Nothing Then Me.schedule1.Update()
                Using loadStream As New IO.FileStream(layoutfile.FullName, IO.FileMode.Open)
                    schedule1.LoadLayoutFile(loadStream)
                    loadStream.Close()
                End Using
                UpdateControlSettings()
            Catch
            End Try
        Else
            UpdateControlSettings()
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the schedule's Interval into the six menu checks after clearing them all; an
    ''' interval outside these six leaves none checked. The schedule's first day of week is copied
    ''' to the calendar.
    ''' </summary>
    Private Sub UpdateControlSettings()
        'update context menu according to schedule settings
        Dim nInterval As Integer = schedule1.Interval
        Me.fiveminutes.Checked = False
        Me.sixminutes.Checked = False
        Me.tenminutes.Checked = False
        Me.fifteenminutes.Checked = False
        Me.thirtyminutes.Checked = False
        Me.sixtyminutes.Checked = False
        Select Case nInterval
            Case Janus.Windows.Schedule.Interval.Five
                Me.fiveminutes.Checked = True
            Case Janus.Windows.Schedule.Interval.Six
                Me.sixminutes.Checked = True
            Case Janus.Windows.Schedule.Interval.Ten
                Me.tenminutes.Checked = True
            Case Janus.Windows.Schedule.Interval.Fifteen
                Me.fifteenminutes.Checked = True
            Case Janus.Windows.Schedule.Interval.Thirty
                Me.thirtyminutes.Checked = True
            Case Janus.Windows.Schedule.Interval.Sixty
                Me.sixtyminutes.Checked = True
        End Select
        Me.calendar1.FirstDayOfWeek = GetCalendarDayOfWeek(Me.schedule1.FirstDayOfWeek)
    End Sub

    ''' <summary>
    ''' Repeats the LoadData reload steps but keeps the schedule's current date. Any failure is
    ''' reported instead of thrown, since this also runs from the timer.
    ''' </summary>
    Private Sub RefreshSchedule()
        Try
            schedule1.SetDataBinding(Nothing, "")
            App.DataManager.FillAppointments(dsAppointmentBook)
            App.DataManager.FillEmployeeList(dsAppointmentBook)
            FillOwners()
            mData = New DataView(dsAppointmentBook.Appointments)
            schedule1.SetDataBinding(mData, "")
            ApplyFormatConditions()
        Catch ex As Exception
            MessageBox.Show("An error occurred during network refresh: " & ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Each timer tick reloads the schedule from the data store.
    ''' </summary>
    Private Sub tmrRefresh_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRefresh.Tick
        RefreshSchedule()
    End Sub

    ''' <summary>
    ''' Decodes each category's SmallIcon bytes into an image appended to imgDBIcons. A null icon
    ''' adds nothing; a decode failure appends the image at index 1 instead so later category
    ''' positions do not shift.
    ''' </summary>
    Private Sub LoadIcons()
        App.DataManager.FillServiceCategories(dsAppointmentBook)
        Dim catRow As AppointmentBook.ServiceCategoriesRow
        For Each catRow In dsAppointmentBook.ServiceCategories.Rows
            Try
                If Not IsDBNull(catRow.SmallIcon) Then
                    Dim ms As New System.IO.MemoryStream(catRow.SmallIcon)
                    Me.imgDBIcons.Images.Add(System.Drawing.Image.FromStream(ms))
                End If
            Catch
                Me.imgDBIcons.Images.Add(Me.imgDBIcons.Images(1))
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Exactly seven selected dates switch to week view and more than seven to month view; fewer
    ''' leave the view unchanged, and the main form is notified in every case.
    ''' </summary>
    Private Sub calendar1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calendar1.SelectionChanged
        If Me.calendar1.SelectedDates.Length = 7 Then
            Me.schedule1.View = Janus.Windows.Schedule.ScheduleView.Week
        ElseIf Me.calendar1.SelectedDates.Length > 7 Then
            Me.schedule1.View = Janus.Windows.Schedule.ScheduleView.Month
        End If
        App.MainForm.SelectViewButton()
    End Sub

    ''' <summary>
    ''' Maps Monday to Saturday by name; any other value, including Sunday, maps to None.
    ''' </summary>
    Private Function GetCalendarDayOfWeek(ByVal dayOfWeek As Janus.Windows.Schedule.ScheduleDayOfWeek) As Janus.Windows.Schedule.CalendarDayOfWeek
        Select Case dayOfWeek
            Case Janus.Windows.Schedule.ScheduleDayOfWeek.Monday
                Return Janus.Windows.Schedule.CalendarDayOfWeek.Monday
            Case Janus.Windows.Schedule.ScheduleDayOfWeek.Tuesday
                Return Janus.Windows.Schedule.CalendarDayOfWeek.Tuesday
            Case Janus.Windows.Schedule.ScheduleDayOfWeek.Wednesday
                Return Janus.Windows.Schedule.CalendarDayOfWeek.Wednesday
            Case Janus.Windows.Schedule.ScheduleDayOfWeek.Thursday
                Return Janus.Windows.Schedule.CalendarDayOfWeek.Thursday
            Case Janus.Windows.Schedule.ScheduleDayOfWeek.Friday
                Return Janus.Windows.Schedule.CalendarDayOfWeek.Friday
            Case Janus.Windows.Schedule.ScheduleDayOfWeek.Saturday
                Return Janus.Windows.Schedule.CalendarDayOfWeek.Saturday
            Case Else
                Return Janus.Windows.Schedule.CalendarDayOfWeek.None
        End Select
    End Function

    ''' <summary>
    ''' In-place editing is always cancelled, so appointment text can only change through the editor
    ''' forms opened by Edit.
    ''' </summary>
    Private Sub schedule1_EditingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentCancelEventArgs) Handles schedule1.EditingAppointment
        e.Cancel = True
    End Sub

End Class
