''' <summary>
''' The modal "Go to date" picker of the schedule and timeline views.
''' </summary>
Public Class DateNavigator

    ''' <summary>
    ''' Returns the chosen date, or initial when the user cancels. The schedule view passes its
    ''' schedule as well; the picker needs nothing from it.
    ''' </summary>
    Public Function ShowDateNavigatorForm(ByVal initial As Date, Optional ByVal schedule As Janus.Windows.Schedule.Schedule = Nothing) As Date
        Dim frm As New Form
        Dim lbl As New Label
        Dim dtp As New DateTimePicker
        Dim btnOK As New Button
        Dim btnCancel As New Button

        lbl.Text = "Go to:"
        lbl.AutoSize = True
        lbl.Location = New Point(8, 15)
        dtp.Format = DateTimePickerFormat.Long
        dtp.Value = initial
        dtp.SetBounds(55, 12, 250, 21)
        btnOK.Text = "OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.Location = New Point(149, 48)
        btnCancel.Text = "Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New Point(230, 48)
        frm.Controls.AddRange(New Control() {lbl, dtp, btnOK, btnCancel})
        frm.ClientSize = New Size(315, 80)
        frm.AcceptButton = btnOK
        frm.CancelButton = btnCancel
        frm.FormBorderStyle = FormBorderStyle.FixedDialog
        frm.MaximizeBox = False
        frm.MinimizeBox = False
        frm.ShowInTaskbar = False
        frm.StartPosition = FormStartPosition.CenterParent
        frm.Text = "Go to Date"

        Try
            If frm.ShowDialog() = DialogResult.OK Then Return dtp.Value.Date
            Return initial
        Finally
            frm.Dispose()
        End Try
    End Function

End Class
