Imports Janus.Windows.Schedule

''' <summary>
''' The schedule's options dialog: first day of the week and the time interval. OK applies them
''' to the schedule and its calendar, and to the interval checks of the schedule view's menu.
''' </summary>
Public Class CalendarOptions

    ''' <summary>
    ''' Calendar may be Nothing, and then OK changes only the schedule. Schedule must be set before
    ''' CreateCalendarOptions runs, because it is read without a check for Nothing.
    ''' </summary>
    Public Calendar As Janus.Windows.Schedule.Calendar
    Public Schedule As Janus.Windows.Schedule.Schedule

    ''' <summary>
    ''' The combo rows follow this array's order, so a row index maps straight to its minutes. For
    ''' example, row 4 is 30 minutes, and Interval becomes 60 \ 30 = 2. Each entry divides 60
    ''' evenly, so the integer division loses nothing in either direction.
    ''' </summary>
    Private Shared ReadOnly Minutes() As Integer = {5, 6, 10, 15, 30, 60}

    Public Sub CreateCalendarOptions()
        Dim frm As New Form
        Dim cboDay As New ComboBox
        Dim cboInterval As New ComboBox
        Dim btnOK As New Button
        Dim btnCancel As New Button

        cboDay.Items.AddRange(New Object() {"Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday", "Sunday"})
        For Each m As Integer In Minutes
            cboInterval.Items.Add(m & " minutes")
        Next
        cboDay.DropDownStyle = ComboBoxStyle.DropDownList
        cboInterval.DropDownStyle = ComboBoxStyle.DropDownList
        ' The match is by the enum's name. If the current first day is not one of the seven names,
        ' the index is -1, nothing is selected, and the check on the OK path leaves the day alone.
        cboDay.SelectedIndex = cboDay.Items.IndexOf(Schedule.FirstDayOfWeek.ToString())
        ' Interval holds slots per hour, so 60 divided by it gives the minutes.
        cboInterval.SelectedIndex = Array.IndexOf(Minutes, 60 \ CInt(Schedule.Interval))

        AddRow(frm, "First day of week:", cboDay, 0)
        AddRow(frm, "Time interval:", cboInterval, 1)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(80, 80)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(165, 80)
        frm.Controls.AddRange(New Control() {btnOK, btnCancel})
        frm.ClientSize = New Size(250, 112)
        frm.AcceptButton = btnOK
        frm.CancelButton = btnCancel
        frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.MaximizeBox = False
        frm.MinimizeBox = False
        frm.ShowInTaskbar = False
        frm.StartPosition = FormStartPosition.CenterParent
        frm.Text = "Calendar Options"

        Try
            ' Cancel, Escape and the close box all return here without changing anything. The
            ' Finally block still disposes the form.
            If frm.ShowDialog() <> DialogResult.OK Then Return

            If cboDay.SelectedIndex >= 0 Then
                Dim dayName As String = CStr(cboDay.SelectedItem)
                ' The combo shows the same text that Enum.Parse reads, so the seven strings must
                ' match ScheduleDayOfWeek member names exactly.
                Schedule.FirstDayOfWeek = CType([Enum].Parse(GetType(ScheduleDayOfWeek), dayName), ScheduleDayOfWeek)
                ' The calendar has no Sunday: None leaves it at its default first day.
                If Calendar IsNot Nothing Then
                    If [Enum].IsDefined(GetType(CalendarDayOfWeek), dayName) Then
                        Calendar.FirstDayOfWeek = CType([Enum].Parse(GetType(CalendarDayOfWeek), dayName), CalendarDayOfWeek)
                    Else
                        Calendar.FirstDayOfWeek = CalendarDayOfWeek.None
                    End If
                End If
            End If

            If cboInterval.SelectedIndex >= 0 Then
                Dim m As Integer = Minutes(cboInterval.SelectedIndex)
                Schedule.Interval = CType(60 \ m, Interval)
                ' Keep the interval checks of the schedule view's context menu in step.
                Dim p As Control = Schedule.Parent
                ' The loop climbs the parent chain until it finds a ScheduleView or runs out of
                ' parents. A schedule hosted anywhere else ends with p = Nothing, and the menu is
                ' left untouched.
                Do Until p Is Nothing OrElse TypeOf p Is ScheduleView
                    p = p.Parent
                Loop
                If p IsNot Nothing Then
                    With CType(p, ScheduleView)
                        ' m is always one of the six Minutes values, so exactly one of these
                        ' checks ends up True.
                        .fiveminutes.Checked = (m = 5)
                        .sixminutes.Checked = (m = 6)
                        .tenminutes.Checked = (m = 10)
                        .fifteenminutes.Checked = (m = 15)
                        .thirtyminutes.Checked = (m = 30)
                        .sixtyminutes.Checked = (m = 60)
                    End With
                End If
            End If
        Finally
            frm.Dispose()
        End Try
    End Sub

    Private Sub AddRow(ByVal frm As Form, ByVal caption As String, ByVal field As Control, ByVal line As Integer)
        Dim lbl As New Label
        lbl.Text = caption
        lbl.AutoSize = True
        ' Rows are 30 pixels apart. The label sits 3 pixels below its 21-pixel field so its text
        ' lines up with the field's text.
        lbl.Location = New Point(8, 15 + line * 30)
        field.SetBounds(115, 12 + line * 30, 125, 21)
        frm.Controls.Add(lbl)
        frm.Controls.Add(field)
    End Sub

End Class
