Imports Janus.Windows.Schedule

''' <summary>
''' Lists the appointments whose reminders are due. Dismissing one turns its reminder off and
''' clears its ReminderDate, so it does not come back when the appointments are loaded again.
''' </summary>
Public Class ReminderForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each item's Tag holds the ScheduleAppointment it shows, which the dismiss handler reads
    ''' back.
    ''' </summary>
    Private WithEvents lvwItems As New ListView
    Private WithEvents btnDismiss As New Button
    Private WithEvents btnDismissAll As New Button

    Public Sub New()
        MyBase.New()
        ' The size comes first, so the anchored controls keep their places.
        Me.ClientSize = New Size(480, 207)
        lvwItems.View = View.Details
        lvwItems.FullRowSelect = True
        lvwItems.HideSelection = False
        lvwItems.Columns.Add("Subject", 140, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Description", 170, HorizontalAlignment.Left)
        lvwItems.Columns.Add("Start", 130, HorizontalAlignment.Left)
        lvwItems.SetBounds(8, 8, 464, 160)
        ' The list stretches with the window, while both buttons stay at its bottom-left corner.
        lvwItems.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        btnDismiss.Text = "&Dismiss"
        btnDismiss.SetBounds(8, 176, 90, 23)
        btnDismissAll.Text = "Dismiss &All"
        btnDismissAll.SetBounds(104, 176, 90, 23)
        btnDismiss.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnDismissAll.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.Controls.AddRange(New Control() {lvwItems, btnDismiss, btnDismissAll})
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Reminder"
    End Sub

    ''' <summary>Shows the window (owned by the schedule's form) with its first appointment.</summary>
    Public Sub CreateReminder(ByVal schedule As Schedule, ByVal appointment As ScheduleAppointment)
        AddItem(appointment)
        Me.Show(schedule.FindForm())
    End Sub

    ''' <summary>
    ''' Appends one row per appointment and selects it; earlier selections stay, so Dismiss acts on
    ''' them too. The caption counts the items, e.g. 1 gives "1 Reminder" and 3 gives "3 Reminders".
    ''' </summary>
    Public Sub AddItem(ByVal appointment As ScheduleAppointment)
        Dim item As New ListViewItem(Convert.ToString(appointment.GetValue("Subject")))
        item.SubItems.Add(Convert.ToString(appointment.GetValue("Description")))
        ' The "g" format shows the start as a short date and short time.
        item.SubItems.Add(Format(appointment.GetValue("StartDate"), "g"))
        item.Tag = appointment
        lvwItems.Items.Add(item)
        item.Selected = True
        Me.Text = lvwItems.Items.Count & " Reminder" & IIf(lvwItems.Items.Count = 1, "", "s")
    End Sub

    ''' <summary>
    ''' Both buttons share this handler; the sender decides whether every item or only the selected
    ''' ones are dismissed.
    ''' </summary>
    Private Sub btnDismiss_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDismiss.Click, btnDismissAll.Click
        ' Runs from the last index down, because Remove shifts the later items; going forward
        ' would skip the item after each removal.
        For i As Integer = lvwItems.Items.Count - 1 To 0 Step -1
            Dim item As ListViewItem = lvwItems.Items(i)
            If sender Is btnDismissAll OrElse item.Selected Then
                Dim appointment As ScheduleAppointment = CType(item.Tag, ScheduleAppointment)
                appointment.Reminder.Enabled = False
                Dim row As DataRowView = CType(appointment.DataRow, DataRowView)
                ' A detached or deleted row still has its reminder turned off and leaves the list,
                ' but nothing is written back for it.
                If row.Row.RowState <> DataRowState.Detached AndAlso row.Row.RowState <> DataRowState.Deleted Then
                    row("ReminderDate") = DBNull.Value
                    ' The edit is ended first, so the cleared ReminderDate is committed to the row
                    ' before UpdateAppointment receives it.
                    row.EndEdit()
                    App.DataManager.UpdateAppointment(row)
                End If
                item.Remove()
            End If
        Next
        ' The window stays open while any reminder is left.
        If lvwItems.Items.Count = 0 Then Me.Close()
    End Sub

End Class
