' Stand-in for the Janus Schedule control (Janus.Windows.Schedule.Schedule): an appointment book
' bound to a list of rows. Written from the program's callers (ScheduleView, DashBoard, frmMain,
' frmAppointmentMemo, frmSales); only the members they use.
Namespace Janus.Windows.Schedule

    ''' <summary>
    ''' Builds one appointment per row of the bound list and follows the list's changes. Draws
    ''' the shown days as time slots (Day, WorkWeek; one column per day and owner) or as day cells
    ''' (Week, Month). Click selects, double-click on an appointment raises AppointmentDoubleClick,
    ''' dragging an appointment moves it (copies it with Ctrl) and dragging its top or bottom edge
    ''' in the time slots resizes it, typing on a selected cell adds one.
    ''' A timer raises Reminder once per appointment when its reminder time is reached.
    ''' </summary>
    Public Class Schedule
        Inherits Control
        Implements ISupportInitialize

        Private Const RulerWidth As Integer = 50
        Private Const SlotHeight As Integer = 18
        Private Const HeaderHeight As Integer = 20
        Private Const LineHeight As Integer = 16
        Private Const WorkStartHour As Integer = 8
        Private Const WorkEndHour As Integer = 17

        Private mIniting As Boolean
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mList As DataView
        Private mAppts As New List(Of ScheduleAppointment)
        Private mRetired, mRetiredSel As List(Of ScheduleAppointment)
        Private mSelected As New List(Of ScheduleAppointment)
        Private mCurrent As ScheduleAppointment
        Private mDate As Date = Date.Today
        Private mView As ScheduleView = ScheduleView.Day
        Private mInterval As Interval = Interval.Thirty
        Private mMultiOwner As Boolean
        Private mCurrentOwner As ScheduleAppointmentOwner
        Private mSelStart, mSelEnd As Date
        Private mSelOwner As ScheduleAppointmentOwner
        Private mFromNavigator As Boolean
        Private mTopSlot As Integer
        Private mHits As New List(Of KeyValuePair(Of Rectangle, ScheduleAppointment))
        Private mFired As New HashSet(Of String)
        Private WithEvents mTimer As New Timer With {.Interval = 1000}
        Private WithEvents mScroll As New VScrollBar With {.Dock = DockStyle.Right}
        Private mDownAppt As ScheduleAppointment
        Private mDownPoint As Point
        Private mDragging As Boolean
        Private mEdge As Integer ' the edge a drag resizes: -1 top, 1 bottom; 0 moves

        Public Event AppointmentRead(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event Reminder(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event AppointmentDoubleClick(ByVal sender As Object, ByVal e As AppointmentEventArgs)
        Public Event AddingAppointment(ByVal sender As Object, ByVal e As AddAppointmentEventArgs)
        Public Event EditingAppointment(ByVal sender As Object, ByVal e As AppointmentCancelEventArgs)
        Public Event AppointmentChanging(ByVal sender As Object, ByVal e As AppointmentChangeCancelEventArgs)
        Public Event AppointmentChanged(ByVal sender As Object, ByVal e As AppointmentChangeEventArgs)
        Public Event AppointmentCopied(ByVal sender As Object, ByVal e As AppointmentCopiedEventArgs)
        Public Event SelectedAppointmentsChanged(ByVal sender As Object, ByVal e As EventArgs)
        Friend Event ShownDatesChanged As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            Owners = New ScheduleAppointmentOwnerCollection With {.Schedule = Me}
            Dates.Add(mDate)
            mTopSlot = WorkStartHour * mInterval
            Controls.Add(mScroll)
            UpdateScroll()
            mTimer.Start()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mTimer.Dispose() : Unhook()
            MyBase.Dispose(disposing)
        End Sub

#Region "Settings"
        Public Property StartTimeMember As String = ""
        Public Property EndTimeMember As String = ""
        Public Property TextMember As String = ""
        Public Property OwnerMember As String = ""
        Public Property DesignTimeLayout As ScheduleLayout
        Public ReadOnly Property Fields As New ScheduleFieldCollection
        Public ReadOnly Property Owners As ScheduleAppointmentOwnerCollection
        Public ReadOnly Property FormatConditions As New ScheduleFormatConditionCollection
        Public Property ImageList As ImageList
        Public Property AllowAppointmentDrag As AllowAppointmentDrag = AllowAppointmentDrag.Move
        Private mFirstDay As ScheduleDayOfWeek = ScheduleDayOfWeek.Monday
        Public Property FirstDayOfWeek As ScheduleDayOfWeek
            Get
                Return mFirstDay
            End Get
            Set(ByVal value As ScheduleDayOfWeek)
                mFirstDay = value
                Invalidate()
            End Set
        End Property
        Public Property DayColumns As Integer = 1
        Public Property DayFont As Font
        Public Property WeekFont As Font
        Public Property MonthFont As Font
        ''' <summary>
        ''' MinDate and MaxDate are stored but never read in this stub, so Date, SelectedDays and
        ''' ShowDates accept any day; the Janus Schedule uses them to bound the dates it shows.
        ''' </summary>
        Public Property MinDate As Date = New Date(1753, 1, 1)
        Public Property MaxDate As Date = New Date(9998, 12, 31)
        Public ReadOnly Property HourBackgroundStyle As New ScheduleFormatStyle
        Public ReadOnly Property MonthDaysFormatStyle As New ScheduleFormatStyle
        Public ReadOnly Property WeekDaysBackgroundStyle As New ScheduleFormatStyle
        Public ReadOnly Property WorkingHourBackgroundStyle As New ScheduleFormatStyle
        ''' <summary>The days last navigated to (Date, or the calendar's selection).</summary>
        Public ReadOnly Property Dates As New List(Of Date)

        ''' <summary>The design-time layout, if any.</summary>
        Public ReadOnly Property CurrentLayout As ScheduleLayout
            Get
                Return DesignTimeLayout
            End Get
        End Property

        Public Property [Date] As Date
            Get
                Return mDate
            End Get
            Set(ByVal value As Date)
                ShowDates(New Date() {value})
            End Set
        End Property

        Public Property View As ScheduleView
            Get
                Return mView
            End Get
            Set(ByVal value As ScheduleView)
                mView = value
                UpdateScroll()
                Invalidate()
            End Set
        End Property

        ''' <summary>Time-slot size in the Day and WorkWeek views (slots per hour).</summary>
        Public Property Interval As Interval
            Get
                Return mInterval
            End Get
            Set(ByVal value As Interval)
                Dim hour As Double = mTopSlot / CInt(mInterval)
                mInterval = value
                mTopSlot = CInt(Math.Floor(hour * CInt(value)))
                UpdateScroll()
                Invalidate()
            End Set
        End Property

        ''' <summary>True: one column per owner. False: only CurrentOwner's appointments (all when Nothing).</summary>
        Public Property MultiOwner As Boolean
            Get
                Return mMultiOwner
            End Get
            Set(ByVal value As Boolean)
                mMultiOwner = value
                Invalidate()
            End Set
        End Property

        ''' <summary>With MultiOwner, the owner of the selected column; else the owner shown.</summary>
        Public Property CurrentOwner As ScheduleAppointmentOwner
            Get
                If mMultiOwner AndAlso mSelOwner IsNot Nothing Then Return mSelOwner
                Return mCurrentOwner
            End Get
            Set(ByVal value As ScheduleAppointmentOwner)
                mCurrentOwner = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The selected time cells; when none are selected, the whole current day.</summary>
        Public Property SelectedDays As DateRange
            Get
                If mSelEnd > mSelStart Then Return New DateRange(mSelStart, mSelEnd)
                Return New DateRange(mDate, mDate.AddDays(1))
            End Get
            Set(ByVal value As DateRange)
                ShowDates(New Date() {value.Start})
                mSelStart = value.Start
                mSelEnd = value.End
                Invalidate()
            End Set
        End Property
#End Region

#Region "Binding and appointments"
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                If Not mIniting Then Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                mDataMember = If(value, "")
                If Not mIniting Then Bind()
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mDataSource = dataSource
            mDataMember = If(dataMember, "")
            Bind()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mIniting = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mIniting = False
            Bind()
        End Sub

        ''' <summary>A DataView for a DataView, DataTable, or DataSet plus table name; else Nothing.</summary>
        Friend Shared Function ResolveList(ByVal source As Object, ByVal member As String) As DataView
            If TypeOf source Is DataView Then Return DirectCast(source, DataView)
            If TypeOf source Is DataTable Then Return DirectCast(source, DataTable).DefaultView
            Dim ds As DataSet = TryCast(source, DataSet)
            If ds IsNot Nothing AndAlso Not String.IsNullOrEmpty(member) AndAlso ds.Tables.Contains(member) Then Return ds.Tables(member).DefaultView
            Return Nothing
        End Function

        Private Sub Unhook()
            If mList IsNot Nothing Then RemoveHandler mList.ListChanged, AddressOf List_Changed
        End Sub

        ' Unbinding keeps the appointments aside, so that rebinding to the same (refilled) rows
        ' keeps their selection and reminder state. Binding reads every row.
        Private Sub Bind()
            Unhook()
            mList = ResolveList(mDataSource, mDataMember)
            If mList Is Nothing AndAlso mAppts.Count > 0 Then mRetired = mAppts : mRetiredSel = mSelected
            If mList IsNot Nothing Then AddHandler mList.ListChanged, AddressOf List_Changed
            Rebuild(True, Nothing)
        End Sub

        Private Sub List_Changed(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            Dim changed As DataRow = Nothing
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < mList.Count Then changed = mList(e.NewIndex).Row
            Rebuild(False, changed)
        End Sub

        ' Keeps the appointment of each row still in the list (with its reminder and selection
        ' state) and makes new ones for new rows. AppointmentRead is raised for new and changed
        ' rows, or for all rows when readAll.
        Private Sub Rebuild(ByVal readAll As Boolean, ByVal changed As DataRow)
            Dim old As New Dictionary(Of DataRow, ScheduleAppointment)
            For Each a As ScheduleAppointment In If(mList IsNot Nothing AndAlso mRetired IsNot Nothing, mRetired, mAppts)
                old(a.Row) = a
            Next
            Dim list As New List(Of ScheduleAppointment), fresh As New List(Of ScheduleAppointment)
            If mList IsNot Nothing Then
                For Each drv As DataRowView In mList
                    Dim a As ScheduleAppointment = Nothing
                    If old.TryGetValue(drv.Row, a) Then
                        a.View = drv
                        If readAll OrElse drv.Row Is changed Then fresh.Add(a)
                    Else
                        a = New ScheduleAppointment(Me, drv)
                        fresh.Add(a)
                    End If
                    list.Add(a)
                Next
            End If
            mAppts = list
            Dim kept As List(Of ScheduleAppointment) = If(mList IsNot Nothing AndAlso mRetired IsNot Nothing, mRetiredSel, mSelected).FindAll(Function(a) list.Contains(a))
            If mList IsNot Nothing Then mRetired = Nothing : mRetiredSel = Nothing
            Dim selChanged As Boolean = kept.Count <> mSelected.Count OrElse kept.Exists(Function(a) Not mSelected.Contains(a))
            mSelected = kept
            If mCurrent IsNot Nothing AndAlso Not list.Contains(mCurrent) Then mCurrent = Nothing
            For Each a As ScheduleAppointment In fresh
                RaiseEvent AppointmentRead(Me, New AppointmentEventArgs(a))
            Next
            Invalidate()
            If selChanged Then RaiseEvent SelectedAppointmentsChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Appointments As ScheduleAppointmentCollection
            Get
                Return New ScheduleAppointmentCollection(mAppts)
            End Get
        End Property

        ''' <summary>A snapshot of the selected appointments.</summary>
        Public ReadOnly Property SelectedAppointments As ObjectModel.ReadOnlyCollection(Of ScheduleAppointment)
            Get
                Return New List(Of ScheduleAppointment)(mSelected).AsReadOnly()
            End Get
        End Property

        ''' <summary>The appointment last clicked, else the first selected one.</summary>
        Public ReadOnly Property CurrentAppointment As ScheduleAppointment
            Get
                If mCurrent IsNot Nothing Then Return mCurrent
                If mSelected.Count > 0 Then Return mSelected(0)
                Return Nothing
            End Get
        End Property

        ''' <summary>All appointments (every owner) that fall on the given day.</summary>
        Public Function GetAppointmentsFromDate(ByVal day As Date) As ScheduleAppointment()
            Return mAppts.FindAll(Function(a) OnDay(a, day.Date)).ToArray()
        End Function

        Private Shared Function OnDay(ByVal a As ScheduleAppointment, ByVal day As Date) As Boolean
            Dim s As Date = a.StartTime
            Return s < day.AddDays(1) AndAlso (a.EndTime > day OrElse s.Date = day)
        End Function

        ' The appointments shown for a day in the column of owner (Nothing: no owner columns).
        Private Function AppointmentsOf(ByVal day As Date, ByVal owner As ScheduleAppointmentOwner) As List(Of ScheduleAppointment)
            Dim filter As ScheduleAppointmentOwner = owner
            If filter Is Nothing AndAlso Not mMultiOwner Then filter = mCurrentOwner
            Dim res As List(Of ScheduleAppointment) = mAppts.FindAll(Function(a) OnDay(a, day) AndAlso (filter Is Nothing OrElse ScheduleAppointmentOwnerCollection.SameValue(a.Owner, filter.Value)))
            res.Sort(Function(x, y) x.StartTime.CompareTo(y.StartTime))
            Return res
        End Function

        Private Function StyleOf(ByVal a As ScheduleAppointment) As ScheduleFormatCondition
            For Each c As ScheduleFormatCondition In FormatConditions
                If c.Matches(a) Then Return c
            Next
            Return Nothing
        End Function

        Private Sub mTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mTimer.Tick
            Dim now As Date = Date.Now
            For Each a As ScheduleAppointment In mAppts.ToArray()
                If a.Reminder.Enabled AndAlso now >= a.StartTime - a.Reminder.ReminderInterval AndAlso now < a.EndTime Then
                    If mFired.Add(ReminderKey(a)) Then RaiseEvent Reminder(Me, New AppointmentEventArgs(a))
                End If
            Next
        End Sub

        ' Identifies a reminder across reloads of the table: primary key, start time and interval
        ' (so a reminder given a new interval, as in a snooze, fires again).
        Private Shared Function ReminderKey(ByVal a As ScheduleAppointment) As String
            Dim pk As DataColumn() = a.Row.Table.PrimaryKey
            Dim k As String = a.StartTime.Ticks.ToString() & "/" & a.Reminder.ReminderInterval.Ticks.ToString()
            If pk.Length = 0 Then Return k & "#" & a.Row.GetHashCode().ToString()
            For Each c As DataColumn In pk
                k &= "|" & Convert.ToString(a.Row(c))
            Next
            Return k
        End Function
#End Region

#Region "Layout files"
        ''' <summary>Writes View, Interval, FirstDayOfWeek and MultiOwner as name=value lines.</summary>
        Public Sub SaveLayoutFile(ByVal stream As IO.Stream)
            Dim w As New IO.StreamWriter(stream)
            w.WriteLine("View=" & CInt(mView))
            w.WriteLine("Interval=" & CInt(mInterval))
            w.WriteLine("FirstDayOfWeek=" & CInt(FirstDayOfWeek))
            w.WriteLine("MultiOwner=" & mMultiOwner.ToString())
            w.Flush()
        End Sub

        Public Sub LoadLayoutFile(ByVal stream As IO.Stream)
            Dim r As New IO.StreamReader(stream)
            Dim line As String = r.ReadLine()
            Do While line IsNot Nothing
                Dim p As Integer = line.IndexOf("="c)
                If p > 0 Then
                    Dim v As String = line.Substring(p + 1)
                    Select Case line.Substring(0, p)
                        Case "View" : View = CType(CInt(v), ScheduleView)
                        Case "Interval" : Interval = CType(CInt(v), Interval)
                        Case "FirstDayOfWeek" : FirstDayOfWeek = CType(CInt(v), ScheduleDayOfWeek)
                        Case "MultiOwner" : MultiOwner = CBool(v)
                    End Select
                End If
                line = r.ReadLine()
            Loop
        End Sub
#End Region

#Region "Geometry"
        Friend Sub ShowDates(ByVal days As IEnumerable(Of Date))
            Dates.Clear()
            For Each d As Date In days
                If Not Dates.Contains(d.Date) Then Dates.Add(d.Date)
            Next
            Dates.Sort()
            If Dates.Count > 0 Then mDate = Dates(0)
            Invalidate()
            RaiseEvent ShownDatesChanged(Me, EventArgs.Empty)
        End Sub

        Private Function WeekStart(ByVal d As Date, ByVal first As DayOfWeek) As Date
            Return d.Date.AddDays(-((CInt(d.DayOfWeek) - CInt(first) + 7) Mod 7))
        End Function

        ''' <summary>The days the current view shows.</summary>
        Friend Function ShownDays() As List(Of Date)
            Dim res As New List(Of Date)
            Dim start As Date, count As Integer
            Select Case mView
                Case ScheduleView.Day
                    For Each d As Date In Dates
                        If Not res.Contains(d.Date) Then res.Add(d.Date)
                    Next
                    If res.Count = 0 Then res.Add(mDate)
                    Return res
                Case ScheduleView.WorkWeek
                    start = WeekStart(mDate, DayOfWeek.Monday) : count = 5
                Case ScheduleView.Week
                    start = WeekStart(mDate, CType(FirstDayOfWeek, DayOfWeek)) : count = 7
                Case Else
                    Dim first As New Date(mDate.Year, mDate.Month, 1)
                    start = WeekStart(first, CType(FirstDayOfWeek, DayOfWeek))
                    count = CInt(Math.Ceiling((first.AddMonths(1) - start).TotalDays / 7)) * 7
            End Select
            For i As Integer = 0 To count - 1
                res.Add(start.AddDays(i))
            Next
            Return res
        End Function

        Private ReadOnly Property SlotView As Boolean
            Get
                Return mView = ScheduleView.Day OrElse mView = ScheduleView.WorkWeek
            End Get
        End Property

        ' Owner columns per day: every owner in multi-owner mode, else one column (Nothing).
        Private Function ColumnOwners() As List(Of ScheduleAppointmentOwner)
            If mMultiOwner AndAlso Owners.Count > 0 Then Return Owners.ToList()
            Return New List(Of ScheduleAppointmentOwner) From {Nothing}
        End Function

        Private ReadOnly Property SlotMinutes As Integer
            Get
                Return 60 \ CInt(mInterval)
            End Get
        End Property

        Private ReadOnly Property TopOfSlots As Integer
            Get
                Return HeaderHeight * If(mMultiOwner AndAlso Owners.Count > 0, 2, 1)
            End Get
        End Property

        Private ReadOnly Property AreaWidth As Integer
            Get
                Return ClientSize.Width - If(mScroll.Visible, mScroll.Width, 0)
            End Get
        End Property

        Private Sub UpdateScroll()
            Dim total As Integer = 24 * CInt(mInterval)
            mScroll.Visible = SlotView
            mScroll.Minimum = 0
            mScroll.Maximum = total - 1
            mScroll.LargeChange = Math.Max(1, (ClientSize.Height - TopOfSlots) \ SlotHeight)
            mTopSlot = Math.Max(0, Math.Min(mTopSlot, total - mScroll.LargeChange))
            mScroll.Value = Math.Min(mTopSlot, mScroll.Maximum)
        End Sub

        Private Sub mScroll_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles mScroll.Scroll
            mTopSlot = e.NewValue
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateScroll()
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not SlotView Then Exit Sub
            mTopSlot -= Math.Sign(e.Delta) * 2
            UpdateScroll()
            Invalidate()
        End Sub

        ''' <summary>A cell: its time range and owner column; Nothing outside the cells.</summary>
        Private Class Cell
            Public Start, [End] As Date
            Public Owner As ScheduleAppointmentOwner
        End Class

        Private Function CellAt(ByVal p As Point) As Cell
            Dim days As List(Of Date) = ShownDays()
            If SlotView Then
                Dim owners As List(Of ScheduleAppointmentOwner) = ColumnOwners()
                Dim cols As Integer = days.Count * owners.Count
                If p.X < RulerWidth OrElse p.X >= AreaWidth OrElse p.Y < TopOfSlots Then Return Nothing
                Dim col As Integer = Math.Min(cols - 1, (p.X - RulerWidth) * cols \ Math.Max(1, AreaWidth - RulerWidth))
                Dim slot As Integer = mTopSlot + (p.Y - TopOfSlots) \ SlotHeight
                Dim s As Date = days(col \ owners.Count).AddMinutes(slot * SlotMinutes)
                Return New Cell With {.Start = s, .End = s.AddMinutes(SlotMinutes), .Owner = owners(col Mod owners.Count)}
            End If
            Dim rows As Integer = days.Count \ 7
            If p.X < 0 OrElse p.X >= AreaWidth OrElse p.Y < HeaderHeight Then Return Nothing
            Dim c As Integer = Math.Min(6, p.X * 7 \ Math.Max(1, AreaWidth))
            Dim r As Integer = Math.Min(rows - 1, (p.Y - HeaderHeight) * rows \ Math.Max(1, ClientSize.Height - HeaderHeight))
            Dim d As Date = days(r * 7 + c)
            Return New Cell With {.Start = d, .End = d.AddDays(1), .Owner = If(mMultiOwner, Nothing, mCurrentOwner)}
        End Function

        Private Function AppointmentAt(ByVal p As Point) As ScheduleAppointment
            For i As Integer = mHits.Count - 1 To 0 Step -1
                If mHits(i).Key.Contains(p) Then Return mHits(i).Value
            Next
            Return Nothing
        End Function

        Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As Global.Janus.Windows.Schedule.HitTest
            Dim p As New Point(x, y)
            If AppointmentAt(p) IsNot Nothing Then Return Global.Janus.Windows.Schedule.HitTest.Appointment
            If SlotView AndAlso x < RulerWidth AndAlso y >= TopOfSlots Then Return Global.Janus.Windows.Schedule.HitTest.TimeNavigatorGrid
            If CellAt(p) IsNot Nothing Then Return Global.Janus.Windows.Schedule.HitTest.Cell
            If y < TopOfSlots Then Return Global.Janus.Windows.Schedule.HitTest.Header
            Return Global.Janus.Windows.Schedule.HitTest.Nowhere
        End Function
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            mHits.Clear()
            e.Graphics.Clear(SystemColors.Window)
            If SlotView Then PaintSlots(e.Graphics) Else PaintDayCells(e.Graphics)
        End Sub

        Private Sub PaintSlots(ByVal g As Graphics)
            Dim days As List(Of Date) = ShownDays()
            Dim owners As List(Of ScheduleAppointmentOwner) = ColumnOwners()
            Dim cols As Integer = days.Count * owners.Count
            Dim colW As Single = CSng(AreaWidth - RulerWidth) / cols
            Dim top As Integer = TopOfSlots
            Dim slots As Integer = (ClientSize.Height - top) \ SlotHeight + 1
            Dim ft As TextFormatFlags = TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis
            For d As Integer = 0 To days.Count - 1
                Dim x As Integer = RulerWidth + CInt(d * owners.Count * colW)
                Dim head As New Rectangle(x, 0, CInt(owners.Count * colW), HeaderHeight)
                g.FillRectangle(SystemBrushes.Control, head)
                g.DrawRectangle(SystemPens.ControlDark, head)
                TextRenderer.DrawText(g, days(d).ToString("dddd d MMMM"), Font, head, SystemColors.ControlText, ft)
            Next
            For c As Integer = 0 To cols - 1
                Dim x As Integer = RulerWidth + CInt(c * colW)
                Dim w As Integer = CInt((c + 1) * colW) - CInt(c * colW)
                Dim owner As ScheduleAppointmentOwner = owners(c Mod owners.Count)
                Dim day As Date = days(c \ owners.Count)
                If owner IsNot Nothing Then
                    Dim r As New Rectangle(x, HeaderHeight, w, HeaderHeight)
                    g.FillRectangle(SystemBrushes.Control, r)
                    g.DrawRectangle(SystemPens.ControlDark, r)
                    TextRenderer.DrawText(g, owner.Text, Font, r, SystemColors.ControlText, ft)
                End If
                For s As Integer = 0 To slots - 1
                    Dim slotStart As Date = day.AddMinutes((mTopSlot + s) * SlotMinutes)
                    If slotStart >= day.AddDays(1) Then Exit For
                    Dim r As New Rectangle(x, top + s * SlotHeight, w, SlotHeight)
                    Dim work As Boolean = slotStart.Hour >= WorkStartHour AndAlso slotStart.Hour < WorkEndHour AndAlso slotStart.DayOfWeek <> DayOfWeek.Saturday AndAlso slotStart.DayOfWeek <> DayOfWeek.Sunday
                    Dim sel As Boolean = slotStart >= mSelStart AndAlso slotStart < mSelEnd AndAlso owner Is mSelOwner
                    g.FillRectangle(If(sel, SystemBrushes.Highlight, If(work, Brushes.LightYellow, SystemBrushes.ControlLight)), r)
                    g.DrawLine(SystemPens.ControlDark, r.Left, r.Top, r.Right, r.Top)
                Next
                g.DrawLine(SystemPens.ControlDarkDark, x, HeaderHeight, x, ClientSize.Height)
                PaintColumnAppointments(g, AppointmentsOf(day, owner), day, x, w)
            Next
            ' Time navigator (ruler): an hour label at each full hour.
            g.FillRectangle(SystemBrushes.Control, 0, top, RulerWidth, ClientSize.Height - top)
            For s As Integer = 0 To slots - 1
                Dim minutes As Integer = (mTopSlot + s) * SlotMinutes
                If minutes Mod 60 = 0 AndAlso minutes < 1440 Then
                    TextRenderer.DrawText(g, New Date(1, 1, 1).AddMinutes(minutes).ToString("HH:mm"), Font, New Point(4, top + s * SlotHeight + 2), SystemColors.ControlText)
                    g.DrawLine(SystemPens.ControlDark, 0, top + s * SlotHeight, RulerWidth, top + s * SlotHeight)
                End If
            Next
        End Sub

        ' Appointments of one column; overlapping ones share the width in lanes.
        Private Sub PaintColumnAppointments(ByVal g As Graphics, ByVal list As List(Of ScheduleAppointment), ByVal day As Date, ByVal x As Integer, ByVal w As Integer)
            Dim laneEnds As New List(Of Date), lanes As New List(Of Integer)
            For Each a As ScheduleAppointment In list
                Dim lane As Integer = laneEnds.FindIndex(Function(t) t <= a.StartTime)
                If lane < 0 Then laneEnds.Add(a.EndTime) : lane = laneEnds.Count - 1 Else laneEnds(lane) = a.EndTime
                lanes.Add(lane)
            Next
            Dim laneW As Integer = Math.Max(8, (w - 8) \ Math.Max(1, laneEnds.Count))
            For i As Integer = 0 To list.Count - 1
                Dim a As ScheduleAppointment = list(i)
                Dim s As Date = If(a.StartTime < day, day, a.StartTime)
                Dim en As Date = If(a.EndTime > day.AddDays(1), day.AddDays(1), a.EndTime)
                Dim y1 As Integer = TopOfSlots + CInt(((s - day).TotalMinutes / SlotMinutes - mTopSlot) * SlotHeight)
                Dim y2 As Integer = TopOfSlots + CInt(((en - day).TotalMinutes / SlotMinutes - mTopSlot) * SlotHeight)
                If y2 < y1 + SlotHeight Then y2 = y1 + SlotHeight
                If y2 < TopOfSlots Then Continue For
                PaintAppointment(g, a, New Rectangle(x + 4 + lanes(i) * laneW, Math.Max(y1, TopOfSlots), laneW - 2, y2 - Math.Max(y1, TopOfSlots)), If(DayFont, Font), False)
            Next
        End Sub

        Private Sub PaintAppointment(ByVal g As Graphics, ByVal a As ScheduleAppointment, ByVal r As Rectangle, ByVal f As Font, ByVal withTime As Boolean)
            Dim cond As ScheduleFormatCondition = StyleOf(a)
            Dim back As Color = Color.White
            If cond IsNot Nothing AndAlso cond.FormatStyle IsNot Nothing AndAlso Not cond.FormatStyle.BackColor.IsEmpty AndAlso cond.FormatStyle.BackColor.A > 0 Then back = cond.FormatStyle.BackColor
            Using b As New SolidBrush(back)
                g.FillRectangle(b, r)
            End Using
            Dim sel As Boolean = mSelected.Contains(a)
            g.DrawRectangle(If(sel, New Pen(SystemColors.Highlight, 2), Pens.Black), r)
            Dim tx As Integer = r.X + 2
            If cond IsNot Nothing AndAlso ImageList IsNot Nothing AndAlso cond.ImageIndex2 >= 0 AndAlso cond.ImageIndex2 < ImageList.Images.Count Then
                g.DrawImage(ImageList.Images(cond.ImageIndex2), tx, r.Y + 1, 16, 16)
                tx += 18
            End If
            Dim text As String = If(withTime, a.StartTime.ToString("HH:mm") & " ", "") & a.Text
            TextRenderer.DrawText(g, text, f, New Rectangle(tx, r.Y + 1, r.Right - tx, r.Height - 1), Color.Black, TextFormatFlags.WordBreak Or TextFormatFlags.EndEllipsis)
            mHits.Add(New KeyValuePair(Of Rectangle, ScheduleAppointment)(r, a))
        End Sub

        ' Week and Month: a grid of day cells, seven per row, listing each day's appointments.
        Private Sub PaintDayCells(ByVal g As Graphics)
            Dim days As List(Of Date) = ShownDays()
            Dim rows As Integer = days.Count \ 7
            Dim w As Single = CSng(AreaWidth) / 7, h As Single = CSng(ClientSize.Height - HeaderHeight) / rows
            Dim f As Font = If(mView = ScheduleView.Month, If(MonthFont, Font), If(WeekFont, Font))
            For c As Integer = 0 To 6
                Dim head As New Rectangle(CInt(c * w), 0, CInt(w), HeaderHeight)
                g.FillRectangle(SystemBrushes.Control, head)
                TextRenderer.DrawText(g, days(c).ToString("dddd"), Font, head, SystemColors.ControlText, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
            Next
            For i As Integer = 0 To days.Count - 1
                Dim d As Date = days(i)
                Dim r As New Rectangle(CInt((i Mod 7) * w), HeaderHeight + CInt((i \ 7) * h), CInt(w), CInt(h))
                Dim other As Boolean = mView = ScheduleView.Month AndAlso d.Month <> mDate.Month
                Dim sel As Boolean = d >= mSelStart.Date AndAlso d < mSelEnd
                g.FillRectangle(If(sel, SystemBrushes.ControlLight, If(other, SystemBrushes.Control, SystemBrushes.Window)), r)
                g.DrawRectangle(SystemPens.ControlDark, r)
                TextRenderer.DrawText(g, d.ToString(If(d.Day = 1 OrElse i = 0, "d MMM", "%d")), Font, New Point(r.X + 2, r.Y + 1), SystemColors.ControlText)
                Dim y As Integer = r.Y + LineHeight + 2
                For Each a As ScheduleAppointment In AppointmentsOf(d, Nothing)
                    If y + LineHeight > r.Bottom Then Exit For
                    PaintAppointment(g, a, New Rectangle(r.X + 2, y, r.Width - 4, LineHeight), f, True)
                    y += LineHeight + 1
                Next
            Next
        End Sub
#End Region

#Region "Mouse and keyboard"
        Private Sub SetSelection(ByVal list As List(Of ScheduleAppointment))
            Dim changed As Boolean = list.Count <> mSelected.Count OrElse list.Exists(Function(a) Not mSelected.Contains(a))
            mSelected = list
            Invalidate()
            If changed Then RaiseEvent SelectedAppointmentsChanged(Me, EventArgs.Empty)
        End Sub

        ' Selection is updated before MouseDown is raised, so handlers see the new selection.
        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            mDownPoint = e.Location
            mDragging = False
            mDownAppt = AppointmentAt(e.Location)
            Dim box As Rectangle = mHits.FindLast(Function(h) h.Key.Contains(e.Location)).Key
            mEdge = If(Not SlotView OrElse mDownAppt Is Nothing, 0, If(e.Y < box.Top + 4, -1, If(e.Y >= box.Bottom - 4, 1, 0)))
            mFromNavigator = HitTest(e.X, e.Y) = Global.Janus.Windows.Schedule.HitTest.TimeNavigatorGrid
            If mDownAppt IsNot Nothing Then
                mCurrent = mDownAppt
                Dim list As New List(Of ScheduleAppointment)(mSelected)
                If (ModifierKeys And Keys.Control) = Keys.Control Then
                    If Not list.Remove(mDownAppt) Then list.Add(mDownAppt)
                ElseIf Not list.Contains(mDownAppt) Then
                    list = New List(Of ScheduleAppointment) From {mDownAppt}
                End If
                SetSelection(list)
            Else
                mCurrent = Nothing
                SetSelection(New List(Of ScheduleAppointment))
                Dim c As Cell = CellAt(e.Location)
                If mFromNavigator Then c = CellAt(New Point(RulerWidth, e.Y))
                If c IsNot Nothing Then
                    If (ModifierKeys And Keys.Shift) = Keys.Shift AndAlso mSelEnd > mSelStart Then
                        If c.Start < mSelStart Then mSelStart = c.Start
                        If c.End > mSelEnd Then mSelEnd = c.End
                    Else
                        mSelStart = c.Start : mSelEnd = c.End
                    End If
                    mSelOwner = c.Owner
                End If
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If mDownAppt Is Nothing OrElse e.Button <> MouseButtons.Left Then Exit Sub
            If Math.Abs(e.X - mDownPoint.X) + Math.Abs(e.Y - mDownPoint.Y) > 4 Then mDragging = True : Cursor = If(mEdge = 0, Cursors.SizeAll, Cursors.SizeNS)
        End Sub

        ' A drag moves the appointment by the time between the start and end cells (and to the
        ' end cell's owner); with Ctrl it adds a copy of the row instead. A drag of its top or
        ' bottom edge moves only its start or end time.
        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If Not mDragging Then Exit Sub
            mDragging = False
            Cursor = Cursors.Default
            Dim a As ScheduleAppointment = mDownAppt
            Dim c0 As Cell = CellAt(mDownPoint), c1 As Cell = CellAt(e.Location)
            If a Is Nothing OrElse c0 Is Nothing OrElse c1 Is Nothing Then Exit Sub
            Dim shift As TimeSpan = c1.Start - c0.Start
            Dim owner As Object = If(mEdge = 0 AndAlso c1.Owner IsNot Nothing AndAlso c1.Owner IsNot c0.Owner, c1.Owner.Value, a.Owner)
            If shift = TimeSpan.Zero AndAlso ScheduleAppointmentOwnerCollection.SameValue(owner, a.Owner) Then Exit Sub
            Dim copy As Boolean = mEdge = 0 AndAlso (ModifierKeys And Keys.Control) = Keys.Control
            Dim start As Date = a.StartTime + If(mEdge <= 0, shift, TimeSpan.Zero), finish As Date = a.EndTime + If(mEdge >= 0, shift, TimeSpan.Zero)
            If finish <= start Then Exit Sub
            If copy AndAlso (AllowAppointmentDrag And AllowAppointmentDrag.Copy) = 0 Then Exit Sub
            If Not copy AndAlso (AllowAppointmentDrag And AllowAppointmentDrag.Move) = 0 Then Exit Sub
            Dim row As DataRow = a.Row
            If copy Then
                row = a.Row.Table.NewRow()
                For Each col As DataColumn In row.Table.Columns
                    If Not col.AutoIncrement AndAlso Array.IndexOf(row.Table.PrimaryKey, col) < 0 Then row(col) = a.Row(col)
                Next
            Else
                Dim args As New AppointmentChangeCancelEventArgs(a)
                RaiseEvent AppointmentChanging(Me, args)
                If args.Cancel Then Exit Sub
            End If
            row(StartTimeMember) = start
            row(EndTimeMember) = finish
            If OwnerMember <> "" Then row(OwnerMember) = If(owner, DBNull.Value)
            If copy Then
                row.Table.Rows.Add(row)
                RaiseEvent AppointmentCopied(Me, New AppointmentCopiedEventArgs(a))
            Else
                RaiseEvent AppointmentChanged(Me, New AppointmentChangeEventArgs(a))
            End If
        End Sub

        ' A double-click on an appointment raises AppointmentDoubleClick only; elsewhere DoubleClick.
        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            If mDownAppt IsNot Nothing Then
                RaiseEvent AppointmentDoubleClick(Me, New AppointmentEventArgs(mDownAppt))
            Else
                MyBase.OnDoubleClick(e)
            End If
        End Sub

        ' Typing on selected cells adds an appointment there with the typed text, unless an
        ' AddingAppointment handler cancels it.
        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            If e.Handled OrElse Char.IsControl(e.KeyChar) OrElse mList Is Nothing OrElse mSelected.Count > 0 OrElse Not mSelEnd > mSelStart Then Exit Sub
            Dim args As New AddAppointmentEventArgs(If(mFromNavigator, AddAction.FromTimeNavigator, AddAction.FromKeyboard))
            RaiseEvent AddingAppointment(Me, args)
            If args.Cancel Then Exit Sub
            Dim drv As DataRowView = mList.AddNew()
            drv(StartTimeMember) = mSelStart
            drv(EndTimeMember) = mSelEnd
            If TextMember <> "" Then drv(TextMember) = e.KeyChar.ToString()
            Dim owner As ScheduleAppointmentOwner = CurrentOwner
            If OwnerMember <> "" AndAlso owner IsNot Nothing Then drv(OwnerMember) = owner.Value
            drv.EndEdit()
            Dim a As ScheduleAppointment = mAppts.Find(Function(x) x.Row Is drv.Row)
            If a Is Nothing Then Exit Sub
            SetSelection(New List(Of ScheduleAppointment) From {a})
            RaiseEvent EditingAppointment(Me, New AppointmentCancelEventArgs(a))
        End Sub
#End Region

    End Class

End Namespace
