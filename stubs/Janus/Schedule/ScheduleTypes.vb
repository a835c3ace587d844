' Stand-in for the Janus schedule control's supporting types (Janus.Windows.Schedule): enums,
' appointments, owners, fields, format conditions, reminders, layout and event arguments.
' Written from the program's callers; only the members they use.
Namespace Janus.Windows.Schedule

    Public Enum ScheduleView
        Day = 0
        WorkWeek = 1
        Week = 2
        Month = 3
    End Enum

    ''' <summary>Time-slot size, as slots per hour.</summary>
    Public Enum Interval
        Sixty = 1
        Thirty = 2
        Fifteen = 4
        Ten = 6
        Six = 10
        Five = 12
    End Enum

    Public Enum ScheduleDayOfWeek
        Sunday = 0
        Monday = 1
        Tuesday = 2
        Wednesday = 3
        Thursday = 4
        Friday = 5
        Saturday = 6
    End Enum

    Public Enum CalendarDayOfWeek
        None = -1
        Sunday = 0
        Monday = 1
        Tuesday = 2
        Wednesday = 3
        Thursday = 4
        Friday = 5
        Saturday = 6
    End Enum

    <Flags> Public Enum AllowAppointmentDrag
        None = 0
        Move = 1
        Copy = 2
        Clear = 4
    End Enum

    Public Enum CalendarSelectionStyle
        [Default]
        WeekNumber
    End Enum

    Public Enum DayViewPrintMode
        WholeDay
        PageBreakMode
        ContinuousMode
    End Enum

    Public Enum LayoutPages
        OnePage
        TwoPages
    End Enum

    Public Enum HitTest
        Nowhere
        TimeNavigatorGrid
        Header
        Cell
        Appointment
    End Enum

    Public Enum AddAction
        FromKeyboard
        FromTimeNavigator
    End Enum

    Public Enum ConditionOperator
        Equal
        NotEqual
    End Enum

    Public Class DateRange
        Public Sub New(ByVal start As Date, ByVal [end] As Date)
            Me.Start = start
            Me.End = [end]
        End Sub
        Public ReadOnly Property Start As Date
        Public ReadOnly Property [End] As Date
    End Class

    Public Class ScheduleFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property Blend As Single = 1.0!
    End Class

    Public Class ScheduleAppointmentOwner
        Public Sub New(ByVal value As Object, ByVal text As String)
            Me.Value = value
            Me.Text = text
        End Sub
        Public ReadOnly Property Value As Object
        Public Property Text As String
    End Class

    ''' <summary>Owners, looked up by their value (not by position).</summary>
    Public Class ScheduleAppointmentOwnerCollection
        Implements IEnumerable
        Private ReadOnly mList As New List(Of ScheduleAppointmentOwner)
        Friend Schedule As Schedule

        Public Function Add(ByVal value As Object, ByVal text As String) As ScheduleAppointmentOwner
            Dim o As New ScheduleAppointmentOwner(value, text)
            mList.Add(o)
            Schedule.Invalidate()
            Return o
        End Function

        Public Sub Clear()
            mList.Clear()
            Schedule.Invalidate()
        End Sub

        ''' <summary>The owner whose value equals value, or Nothing.</summary>
        Default Public ReadOnly Property Item(ByVal ownerValue As Object) As ScheduleAppointmentOwner
            Get
                For Each o As ScheduleAppointmentOwner In mList
                    If SameValue(o.Value, ownerValue) Then Return o
                Next
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property Count As Integer
            Get
                Return mList.Count
            End Get
        End Property

        Friend Function ToList() As List(Of ScheduleAppointmentOwner)
            Return New List(Of ScheduleAppointmentOwner)(mList)
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mList.GetEnumerator()
        End Function

        ' Values from different providers may differ in type (Integer and Long), so compare as text.
        Friend Shared Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If a Is Nothing OrElse IsDBNull(a) OrElse b Is Nothing OrElse IsDBNull(b) Then Return False
            Return Convert.ToString(a, Globalization.CultureInfo.InvariantCulture) = Convert.ToString(b, Globalization.CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>Reminder settings of an appointment; the schedule raises Reminder at StartTime - ReminderInterval.</summary>
    Public Class ScheduleReminder
        Public Property Enabled As Boolean
        Public Property ReminderInterval As TimeSpan = TimeSpan.FromMinutes(15)
    End Class

    ''' <summary>An appointment built from one row of the bound list.</summary>
    Public Class ScheduleAppointment
        Friend ReadOnly Schedule As Schedule
        Friend Row As DataRow
        Friend View As DataRowView

        Friend Sub New(ByVal schedule As Schedule, ByVal view As DataRowView)
            Me.Schedule = schedule
            Me.View = view
            Me.Row = view.Row
        End Sub

        Public ReadOnly Property Reminder As New ScheduleReminder

        ''' <summary>The DataRowView of the appointment's row.</summary>
        Public ReadOnly Property DataRow As Object
            Get
                Return View
            End Get
        End Property

        ''' <summary>Any column of the appointment's row, by field key or column name.</summary>
        Public Function GetValue(ByVal key As String) As Object
            Return Row(Schedule.Fields(key).DataMember)
        End Function

        Private Function Member(ByVal name As String) As Object
            If String.IsNullOrEmpty(name) OrElse Not Row.Table.Columns.Contains(name) Then Return Nothing
            If Row.RowState = DataRowState.Deleted OrElse Row.RowState = DataRowState.Detached Then Return Nothing
            Return Row(name)
        End Function

        Public ReadOnly Property StartTime As Date
            Get
                Dim v As Object = Member(Schedule.StartTimeMember)
                Return If(v Is Nothing OrElse IsDBNull(v), Date.MinValue, CDate(v))
            End Get
        End Property

        Public ReadOnly Property EndTime As Date
            Get
                Dim v As Object = Member(Schedule.EndTimeMember)
                Return If(v Is Nothing OrElse IsDBNull(v), StartTime, CDate(v))
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Dim v As Object = Member(Schedule.TextMember)
                Return If(v Is Nothing OrElse IsDBNull(v), "", CStr(v))
            End Get
        End Property

        ''' <summary>The owner value (for example an EmployeeID) of the row.</summary>
        Public ReadOnly Property Owner As Object
            Get
                Return Member(Schedule.OwnerMember)
            End Get
        End Property
    End Class

    ''' <summary>The appointments of the schedule, one per row of the bound list.</summary>
    Public Class ScheduleAppointmentCollection
        Inherits ObjectModel.ReadOnlyCollection(Of ScheduleAppointment)
        Friend Sub New(ByVal list As IList(Of ScheduleAppointment))
            MyBase.New(list)
        End Sub
        ''' <summary>Deletes the appointment's row; the schedule follows the list change.</summary>
        Public Sub Remove(ByVal appointment As ScheduleAppointment)
            appointment.Row.Delete()
        End Sub
    End Class

    Public Class ScheduleField
        Public Sub New(ByVal key As String, ByVal dataMember As String)
            Me.Key = key
            Me.DataMember = dataMember
        End Sub
        Public ReadOnly Property Key As String
        Public Property DataMember As String
    End Class

    ''' <summary>Fields by key; a key not in the layout maps to the column of the same name.</summary>
    Public Class ScheduleFieldCollection
        Private ReadOnly mFields As New Dictionary(Of String, ScheduleField)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal key As String) As ScheduleField
            Get
                Dim f As ScheduleField = Nothing
                If Not mFields.TryGetValue(key, f) Then
                    f = New ScheduleField(key, key)
                    mFields(key) = f
                End If
                Return f
            End Get
        End Property
    End Class

    Public Class ScheduleFormatCondition
        Public Sub New()
        End Sub
        Public Sub New(ByVal field As ScheduleField, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
            Me.Field = field
            Me.ConditionOperator = conditionOperator
            Me.Value1 = value1
        End Sub
        Public Property Field As ScheduleField
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object
        Public Property FormatStyle As ScheduleFormatStyle
        Public Property ImageIndex2 As Integer = -1

        Friend Function Matches(ByVal a As ScheduleAppointment) As Boolean
            If Field Is Nothing Then Return False
            Dim eq As Boolean = ScheduleAppointmentOwnerCollection.SameValue(a.GetValue(Field.Key), Value1)
            Return If(ConditionOperator = ConditionOperator.Equal, eq, Not eq)
        End Function
    End Class

    Public Class ScheduleFormatConditionCollection
        Inherits List(Of ScheduleFormatCondition)
    End Class

    ''' <summary>Design-time layout: fields (key and column) and the member names.</summary>
    Public Class ScheduleLayout
        Public Property DataSource As Object
        Public Property DataMember As String
        Public Property LayoutString As String
    End Class

    Public Class AppointmentEventArgs
        Inherits EventArgs
        Public Sub New(ByVal appointment As ScheduleAppointment)
            Me.Appointment = appointment
        End Sub
        Public ReadOnly Property Appointment As ScheduleAppointment
    End Class

    Public Class AppointmentCancelEventArgs
        Inherits AppointmentEventArgs
        Public Sub New(ByVal appointment As ScheduleAppointment)
            MyBase.New(appointment)
        End Sub
        Public Property Cancel As Boolean
    End Class

    Public Class AppointmentChangeEventArgs
        Inherits AppointmentEventArgs
        Public Sub New(ByVal appointment As ScheduleAppointment)
            MyBase.New(appointment)
        End Sub
    End Class

    Public Class AppointmentChangeCancelEventArgs
        Inherits AppointmentCancelEventArgs
        Public Sub New(ByVal appointment As ScheduleAppointment)
            MyBase.New(appointment)
        End Sub
    End Class

    ''' <summary>Raised after a copy-drag; Appointment is the dragged (original) appointment.</summary>
    Public Class AppointmentCopiedEventArgs
        Inherits AppointmentEventArgs
        Public Sub New(ByVal appointment As ScheduleAppointment)
            MyBase.New(appointment)
        End Sub
    End Class

    Public Class AddAppointmentEventArgs
        Inherits EventArgs
        Public Sub New(ByVal action As AddAction)
            Me.AddAction = action
        End Sub
        Public ReadOnly Property AddAction As AddAction
        Public Property Cancel As Boolean
    End Class

End Namespace
