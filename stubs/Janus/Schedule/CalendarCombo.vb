' Stand-in for the Janus CalendarCombo control (Janus.Windows.CalendarCombo): a date or time
' picker with a bindable, nullable value. Written from the program's callers (PageSetup and the
' edit forms); only the members they use.
Namespace Janus.Windows.CalendarCombo

    Public Enum BorderStyle
        None
        Flat
        Fixed3D
    End Enum

    Public Enum ButtonAppearance
        Regular
        Button
    End Enum

    Public Enum DateFormat
        [Short]
        [Long]
        Time
        TimeOnly
        Custom
    End Enum

    <Flags> Public Enum ThemedArea
        None = 0
        All = 1
    End Enum

    Public Class CalendarComboButtonsStyle
        Public Property ButtonAppearance As ButtonAppearance
    End Class

    ''' <summary>Settings of the drop-down month calendar (looks only).</summary>
    Public Class DropDownCalendarSettings
        Inherits Control
        Public Property HeaderFont As Font
    End Class

    ''' <summary>
    ''' A DateTimePicker whose BindableValue also accepts DBNull/Nothing: then no date is shown and
    ''' Text is empty until the user or code sets a value. MinDate/MaxDate are kept but not enforced.
    ''' </summary>
    Public Class CalendarCombo
        Inherits DateTimePicker

        Private mEmpty As Boolean
        Private mFormat As DateFormat = DateFormat.Short
        Private mCustom As String

        Public Event BindableValueChanged As EventHandler

        Public Sub New()
            MyBase.MinDate = DateTimePicker.MinimumDateTime
            MyBase.MaxDate = DateTimePicker.MaximumDateTime
            ApplyFormat()
            ' Mono's drop-down calendar draws no days either (see Calendar.ShowDays).
            Dim f As Reflection.FieldInfo = GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            If f IsNot Nothing Then Janus.Windows.Schedule.Calendar.ShowDays(TryCast(f.GetValue(Me), MonthCalendar))
        End Sub

        Public Property BindableValue As Object
            Get
                If mEmpty Then Return DBNull.Value
                Return Value
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    If Not mEmpty Then mEmpty = True : ApplyFormat() : OnBindableValueChanged()
                Else
                    SetDate(CDate(v))
                End If
            End Set
        End Property

        Public Shadows Property Value As Date
            Get
                Return MyBase.Value
            End Get
            Set(ByVal v As Date)
                SetDate(v)
            End Set
        End Property

        ' A changed date raises the change events through OnValueChanged; leaving the empty
        ' state with the same date raises BindableValueChanged here.
        Private Sub SetDate(ByVal d As Date)
            Dim wasEmpty As Boolean = mEmpty
            mEmpty = False
            ApplyFormat()
            If d <> MyBase.Value Then
                MyBase.Value = d
            ElseIf wasEmpty Then
                OnBindableValueChanged()
            End If
        End Sub

        Public Overrides Property Text As String
            Get
                If mEmpty Then Return ""
                Return MyBase.Text
            End Get
            Set(ByVal v As String)
                If v = "" Then BindableValue = Nothing Else MyBase.Text = v
            End Set
        End Property

        Public Property DateFormat As DateFormat
            Get
                Return mFormat
            End Get
            Set(ByVal v As DateFormat)
                mFormat = v
                ApplyFormat()
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return mCustom
            End Get
            Set(ByVal v As String)
                mCustom = v
                ApplyFormat()
            End Set
        End Property

        Public Shadows Property MinDate As Date = New Date(1753, 1, 1)
        Public Shadows Property MaxDate As Date = New Date(9998, 12, 31)
        Public Property ShowDropDown As Boolean = True
        Public Property MinuteIncrement As Integer = 1
        Public Property BorderStyle As BorderStyle
        Public Property ThemedAreas As ThemedArea
        Public ReadOnly Property ButtonsStyle As New CalendarComboButtonsStyle
        Public ReadOnly Property DropDownCalendar As New DropDownCalendarSettings

        ' An empty value shows a blank; time formats use CustomFormat when it is set.
        Private Sub ApplyFormat()
            MyBase.Format = DateTimePickerFormat.Custom
            If mEmpty Then
                MyBase.CustomFormat = " "
            ElseIf mFormat = DateFormat.Time OrElse mFormat = DateFormat.TimeOnly Then
                MyBase.CustomFormat = If(String.IsNullOrEmpty(mCustom), "t", mCustom)
            ElseIf mFormat = DateFormat.Long Then
                MyBase.CustomFormat = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongDatePattern
            ElseIf mFormat = DateFormat.Custom AndAlso Not String.IsNullOrEmpty(mCustom) Then
                MyBase.CustomFormat = mCustom
            Else
                MyBase.CustomFormat = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern
            End If
            Refresh()
        End Sub

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If mEmpty Then mEmpty = False : ApplyFormat()
            MyBase.OnValueChanged(e)
            OnBindableValueChanged()
        End Sub

        ' A key or click on an empty combo shows today's date first, so the user can set one (and
        ' its drop-down opens on today).
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            If mEmpty Then SetDate(Date.Today)
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If mEmpty Then SetDate(Date.Today)
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overridable Sub OnBindableValueChanged()
            RaiseEvent BindableValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
