' Stand-in for the Janus schedule calendar (Janus.Windows.Schedule.Calendar): a month calendar
' linked to a Schedule. Written from the program's callers (ScheduleView); only the members
' they use.
Namespace Janus.Windows.Schedule

    ''' <summary>
    ''' A MonthCalendar whose selected dates are shown by the linked schedule; it also follows
    ''' the schedule's dates. SelectionChanged is raised after the selection changes (not
    ''' during designer initialisation).
    ''' </summary>
    Public Class Calendar
        Inherits MonthCalendar
        Implements ISupportInitialize

        Private WithEvents mSchedule As Schedule
        Private mFirstDay As CalendarDayOfWeek = CalendarDayOfWeek.None
        Private mSyncing, mIniting As Boolean

        Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            MaxSelectionCount = 42
            ShowDays(Me)
        End Sub

        ' Mono draws day names and numbers in cells one Font.Height high with its
        ' centered_format, which has LineLimit; libgdiplus measures the line a pixel taller
        ' (e.g. 14 for 13), so no day shows. Without LineLimit they are drawn.
        Friend Shared Sub ShowDays(ByVal m As MonthCalendar)
            Dim f As Reflection.FieldInfo = GetType(MonthCalendar).GetField("centered_format", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim sf As StringFormat = If(f Is Nothing OrElse m Is Nothing, Nothing, TryCast(f.GetValue(m), StringFormat))
            If sf IsNot Nothing Then sf.FormatFlags = sf.FormatFlags And Not StringFormatFlags.LineLimit
        End Sub

        Public Property CurrentDate As Date = Date.Today
        Public Property FirstMonth As Date
        Public Property SelectionStyle As CalendarSelectionStyle

        Public Property Schedule As Schedule
            Get
                Return mSchedule
            End Get
            Set(ByVal value As Schedule)
                mSchedule = value
            End Set
        End Property

        ''' <summary>Pixel size of one month block.</summary>
        Public ReadOnly Property MonthSize As Size
            Get
                Return SingleMonthSize
            End Get
        End Property

        ' Mono draws CalendarDimensions months and keeps its size to them (or one month more,
        ' left blank); this calendar shows as many months as the size it is given holds.
        Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
            CalendarDimensions = New Size(Math.Max(1, CInt(width / MonthSize.Width)), Math.Max(1, CInt(height / MonthSize.Height)))
            MyBase.SetBoundsCore(x, y, width, height, specified)
        End Sub

        Public Shadows Property FirstDayOfWeek As CalendarDayOfWeek
            Get
                Return mFirstDay
            End Get
            Set(ByVal value As CalendarDayOfWeek)
                mFirstDay = value
                ' MonthCalendar counts from Monday = 0; None keeps the culture's first day.
                MyBase.FirstDayOfWeek = If(value = CalendarDayOfWeek.None, Day.Default, CType((CInt(value) + 6) Mod 7, Day))
            End Set
        End Property

        ''' <summary>The selected days, first to last.</summary>
        Public Property SelectedDates As Date()
            Get
                Dim res As New List(Of Date)
                Dim d As Date = SelectionStart.Date
                Do While d <= SelectionEnd.Date
                    res.Add(d)
                    d = d.AddDays(1)
                Loop
                Return res.ToArray()
            End Get
            Set(ByVal value As Date())
                If value Is Nothing OrElse value.Length = 0 Then Exit Property
                Dim first As Date = value(0), last As Date = value(0)
                For Each d As Date In value
                    If d < first Then first = d
                    If d > last Then last = d
                Next
                mSyncing = True
                SetSelectionRange(first, last)
                mSyncing = False
                Push()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mIniting = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mIniting = False
        End Sub

        ' Shows the selection in the schedule, then raises SelectionChanged.
        Private Sub Push()
            If mSchedule IsNot Nothing Then
                mSyncing = True
                mSchedule.ShowDates(SelectedDates)
                mSyncing = False
            End If
            If Not mIniting Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnDateChanged(ByVal drevent As DateRangeEventArgs)
            MyBase.OnDateChanged(drevent)
            If Not mSyncing Then Push()
        End Sub

        Private Sub mSchedule_ShownDatesChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mSchedule.ShownDatesChanged
            If mSyncing OrElse mSchedule.Dates.Count = 0 Then Exit Sub
            mSyncing = True
            SetSelectionRange(mSchedule.Dates(0), mSchedule.Dates(mSchedule.Dates.Count - 1))
            mSyncing = False
        End Sub
    End Class

End Namespace
