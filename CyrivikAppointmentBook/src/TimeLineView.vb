' Shows appointments on a Janus TimeLine control and answers the IView members a host uses to
' drive it. LoadData fills the typed dataset once, builds lookup lists for the owner and service
' category fields, and only then binds a DataView to the timeline. CurrentLayoutChanged rebuilds
' those lookup lists whenever the layout switches. Edits go through App.DataManager and new
' entries through frmAppointments, and UpdateData writes the dataset back. The context menu and
' the explorer bar both set the timeline's interval, first date and settings, and
' SelectedItemsChanged enables the explorer bar's delete and open items only while something is
' selected.
Imports Janus.Windows.TimeLine

Partial Public Class TimeLineView
    Implements IView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Stays Nothing until the first LoadData call. It also works as the flag that makes later
    ''' LoadData calls do nothing.
    ''' </summary>
    Private mData As System.Data.DataView
    Public ReadOnly Property Data() As System.Data.DataView
        Get
            Return mData
        End Get
    End Property

    ''' <summary>
    ''' Any selected timeline object counts, even one that carries no item. Edit skips those
    ''' objects.
    ''' </summary>
    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            If Me.TimeLine1.SelectedItems.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Printing is not offered by this view, and GetPrintDocument returns Nothing to match.
    ''' </summary>
    Public ReadOnly Property CanPrint() As Boolean Implements IView.CanPrint
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Always true, though DefinedViews can still come back empty when every layout is tagged
    ''' NOSHOW.
    ''' </summary>
    Public ReadOnly Property HasDefinedViews() As Boolean Implements IView.HasDefinedViews
        Get
            Return True
        End Get
    End Property

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return Me.TimeLine1.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            ' Calls Update on the outgoing layout before it is replaced, so its current state is
            ' stored on it first.
            If Not (Me.TimeLine1.CurrentLayout Is Nothing) Then Me.TimeLine1.CurrentLayout.Update()
            Me.TimeLine1.CurrentLayout = Me.TimeLine1.FindLayout(Value)
        End Set
    End Property

    ''' <summary>
    ''' Collects layout keys depth-first into an ArrayList, then copies them into a String array of
    ''' exactly that length.
    ''' </summary>
    Public ReadOnly Property DefinedViews() As String() Implements IView.DefinedViews
        Get
            Dim list As New System.Collections.ArrayList
            Me.AddViews(Me.TimeLine1.Layouts, list)
            ' With no listed layouts, views(-1) gives an empty array rather than Nothing.
            Dim views(list.Count - 1) As String
            Dim i As Integer
            For i = 0 To list.Count - 1
                views(i) = CType(list(i), String)
            Next
            Return views
        End Get
    End Property

    ''' <summary>
    ''' Recursive pre-order walk: a layout's key comes before its children's keys. A NOSHOW tag
    ''' hides only that layout, so its children are still listed. For example, A (NOSHOW) with child
    ''' B, followed by C, yields {B, C}.
    ''' </summary>
    Private Sub AddViews(ByVal layouts As Janus.Windows.TimeLine.TimeLineLayoutCollection, ByVal list As System.Collections.ArrayList)
        Dim layout As Janus.Windows.TimeLine.TimeLineLayout
        For Each layout In layouts
            If layout.Tag <> "NOSHOW" Then
                list.Add(layout.Key)
            End If
            Me.AddViews(layout.ChildLayouts, list)
        Next
    End Sub

    ''' <summary>
    ''' Makes one EditAppointment call per selected item, passing that item's row as a DataRowView,
    ''' and shows the wait cursor for the whole loop.
    ''' </summary>
    Public Sub Edit() Implements IView.Edit
        Cursor = Cursors.WaitCursor
        Dim Selected As Janus.Windows.TimeLine.ITimeLineObject
        If Me.TimeLine1.SelectedItems.Count > 0 Then
            For Each Selected In Me.TimeLine1.SelectedItems
                If Not Selected.Item Is Nothing Then Call App.DataManager.EditAppointment(CType(Selected.Item.DataRow, System.Data.DataRowView))
            Next
        End If
        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' This view has no grid, so no handler is supplied.
    ''' </summary>
    Public Function GetGridEXHandler() As GridEXHandler Implements IView.GetGridEXHandler
        Return Nothing
    End Function

    Public Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements IView.GetPrintDocument
        Return Nothing
    End Function

    ''' <summary>
    ''' The host gets the view itself here, while JanusControl returns the inner timeline.
    ''' </summary>
    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
        Get
            Return Me
        End Get
    End Property

    Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
        MyBase.OnParentChanged(e)
    End Sub

    ''' <summary>
    ''' Opens a new frmAppointments through Edit with no row.
    ''' </summary>
    Public Sub AddNew() Implements IView.AddNew
        Dim frm As New frmAppointments
        frm.Edit(Nothing)
    End Sub

    ''' <summary>
    ''' The order matters. The timeline is unbound while the tables are filled, the lookup tables
    ''' are filled before the value lists that read them, and binding comes last.
    ''' </summary>
    Public Sub LoadData() Implements IView.LoadData
        If mData Is Nothing Then
            ' Detaches the timeline so it is not bound while Appointments is refilled.
            Me.TimeLine1.SetDataBinding(Nothing, "")
            App.DataManager.FillAppointments(Me.dsAppointmentBook)
            mData = New DataView(Me.dsAppointmentBook.Appointments)
            App.DataManager.FillServiceCategories(dsAppointmentBook)
            App.DataManager.FillEmployeeList(dsAppointmentBook)
            ' OwnerID shows the employee Name and Photo at 16x16 for each EmployeeID value.
            With Me.TimeLine1.Fields("OwnerID")
                .HasValueList = True
                .ValueList.PopulateValueList(Me.dsAppointmentBook.EmployeeList.DefaultView, "EmployeeID", "Name", "Photo", Color.Empty, New System.Drawing.Size(16, 16))
            End With

            ' Unlike OwnerID, this field also sets ItemsImage and passes Color.Magenta instead of
            ' Color.Empty.
            With Me.TimeLine1.Fields("ServiceCategoryID")
                .HasValueList = True
                .ItemsImage = True
                .ValueList.PopulateValueList(Me.dsAppointmentBook.ServiceCategories.DefaultView, "ServiceCategoryID", "ServiceCategoryName", "SmallIcon", Color.Magenta, New System.Drawing.Size(16, 16))
            End With

            ' The timeline shows mData, a view over Appointments, and opens on today's date.
            Me.TimeLine1.SetDataBinding(mData, "")
            Me.TimeLine1.FirstDate = Today
        End If
    End Sub

    ''' <summary>
    ''' Returns whatever UpdateAppointments reports for the whole dataset.
    ''' </summary>
    Public Function UpdateData() As Boolean Implements IView.UpdateData
        Return App.DataManager.UpdateAppointments(Me.dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return Me.dsAppointmentBook
        End Get
    End Property

    ''' <summary>
    ''' The id goes through CInt, so it must convert to an integer. A missing row is ignored. Delete
    ''' only marks the row in the dataset, and the change is stored when UpdateData runs.
    ''' </summary>
    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        Dim row As AppointmentBook.AppointmentsRow
        row = Me.dsAppointmentBook.Appointments.FindByAppointmentID(CInt(id))
        If Not row Is Nothing Then row.Delete()
    End Sub

    Public ReadOnly Property TimeLineControl() As Janus.Windows.TimeLine.TimeLine
        Get
            Return Me.TimeLine1
        End Get
    End Property

    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' A double-click opens the selection when there is one, and otherwise starts a new
    ''' appointment.
    ''' </summary>
    Private Sub TimeLine1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeLine1.DoubleClick
        If Me.CanEdit Then
            Edit()
        Else
            AddNew()
        End If
    End Sub

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return Me.TimeLine1
        End Get
    End Property

    Public ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.TimeLine
        End Get
    End Property

    ''' <summary>
    ''' Dispatch is on the menu item's Text, so changing a caption without changing its Case stops
    ''' that item from working. Minute scales set a Day interval plus an HourInterval; for example,
    ''' "Fifteen Minutes" gives Day with Quarters. Week, Month and Year change only Interval.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu5min.Click, mnu30min.Click, mnu15min.Click, mnu10min.Click, mnuYearInterval.Click, mnuWeekInterval.Click, mnuToday.Click, mnuSettings.Click, mnuNewEntry.Click, mnuMonthInterval.Click, mnuDate.Click
        ' A scale click clears all scale check marks before checking its own. Clicks that do not
        ' change the scale, such as Today or New Appointment, keep the current check.
        If Not (sender Is mnuToday OrElse sender Is mnuNewEntry OrElse sender Is mnuSettings OrElse sender Is mnuDate) Then
            mnuYearInterval.Checked = False
            mnuWeekInterval.Checked = False
            mnuMonthInterval.Checked = False
            mnu30min.Checked = False
            mnu15min.Checked = False
            mnu10min.Checked = False
            mnu5min.Checked = False
        End If
        Dim dateNav As DateNavigator
        Dim item As System.Windows.Forms.MenuItem
        item = CType(sender, System.Windows.Forms.MenuItem)
        Select Case item.Text
            Case "New Appointment"
                AddNew()
            Case "Thirty Minutes"
                mnu30min.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Day
                Me.TimeLine1.HourInterval = HourInterval.Halfhours
            Case "Fifteen Minutes"
                mnu15min.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Day
                Me.TimeLine1.HourInterval = HourInterval.Quarters
            Case "Ten Minutes"
                mnu10min.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Day
                Me.TimeLine1.HourInterval = HourInterval.Sixths
            Case "Five Minutes"
                mnu5min.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Day
                Me.TimeLine1.HourInterval = HourInterval.Twelfths
            Case "Week Interval"
                mnuWeekInterval.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Week
            Case "Year Interval"
                mnuYearInterval.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Year
            Case "Month Interval"
                mnuMonthInterval.Checked = True
                Me.TimeLine1.Interval = TimeLineInterval.Month
            Case "Today"
                Me.TimeLine1.FirstDate = Today
            Case "Other Settings..."
                ShowSettingsForm()
            Case "Go to date..."
                dateNav = New DateNavigator
                ' The navigator starts at the current FirstDate, and the date it returns becomes
                ' the new FirstDate.
                Me.TimeLine1.FirstDate = dateNav.ShowDateNavigatorForm(Me.TimeLine1.FirstDate)
        End Select
    End Sub

    ''' <summary>
    ''' Shows the settings dialog modally, owned by the timeline, and disposes it once it closes.
    ''' </summary>
    Private Sub ShowSettingsForm()
        Dim frmOptions As New frmTimeLineSettings
        frmOptions.ShowDialog(Me.TimeLine1)
        frmOptions.Dispose()
    End Sub
    ''' <summary>
    ''' Dispatch here is on the explorer item's Key. Unlike the context menu, DayInterval leaves
    ''' HourInterval as it is, and none of these cases touch the menu check marks.
    ''' </summary>
    Private Sub ExplorerBar1_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles ExplorerBar1.ItemClick
        Dim timeLineitem As Janus.Windows.TimeLine.TimeLineItem

        Select Case e.Item.Key
            Case "NewAppointment"
                AddNew()
            Case "DeleteAppointment"
                ' Button2 is the default, so pressing Enter answers No.
                If MessageBox.Show("Are you sure you want to delete this Appointment?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    Try
                        ' The loop runs over a copy of the selection, which removing items changes,
                        ' and skips selected entries that are not items. An error stops the loop
                        ' partway, so earlier items stay removed and later ones remain. The message is
                        ' shown as a warning.
                        For Each selected As Janus.Windows.TimeLine.ITimeLineObject In New ArrayList(Me.TimeLine1.SelectedItems)
                            timeLineitem = selected.Item
                            If Not timeLineitem Is Nothing Then Me.TimeLine1.Items.Remove(timeLineitem)
                        Next
                    Catch exc As Exception
                        MessageBox.Show(exc.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End Try
                    ' Runs whether or not the removal loop hit an error.
                    Me.TimeLine1.Refresh()
                End If
            Case "OpenAppointment"
                ' The selection is checked here even though Edit checks it again.
                If Me.TimeLine1.SelectedItems.Count > 0 Then
                    Cursor = Cursors.WaitCursor
                    Me.Edit()
                    Cursor = Cursors.Default
                End If
            Case "DayInterval"
                Me.TimeLine1.Interval = Janus.Windows.TimeLine.TimeLineInterval.Day
            Case "WeekInterval"
                Me.TimeLine1.Interval = Janus.Windows.TimeLine.TimeLineInterval.Week
            Case "MonthInterval"
                Me.TimeLine1.Interval = Janus.Windows.TimeLine.TimeLineInterval.Month
            Case "YearInterval"
                Me.TimeLine1.Interval = Janus.Windows.TimeLine.TimeLineInterval.Year
            Case "Today"
                Me.TimeLine1.FirstDate = Today
            Case "GotoDate"
                Dim dateNav As New DateNavigator
                Me.TimeLine1.FirstDate = dateNav.ShowDateNavigatorForm(Me.TimeLine1.FirstDate)
            Case "Options"
                Me.ShowSettingsForm()
        End Select
    End Sub

    ''' <summary>
    ''' Expects the first explorer group to contain items keyed DeleteAppointment and
    ''' OpenAppointment. Both follow whether at least one timeline object is selected.
    ''' </summary>
    Private Sub TimeLine1_SelectedItemsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeLine1.SelectedItemsChanged
        If Me.TimeLine1.SelectedItems.Count > 0 Then
            Me.ExplorerBar1.Groups.Item(0).Items.Item("DeleteAppointment").Enabled = True
            Me.ExplorerBar1.Groups.Item(0).Items.Item("OpenAppointment").Enabled = True
        Else
            Me.ExplorerBar1.Groups.Item(0).Items.Item("DeleteAppointment").Enabled = False
            Me.ExplorerBar1.Groups.Item(0).Items.Item("OpenAppointment").Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' A new layout needs its value lists set up again. This repeats the LoadData setup and uses
    ''' whatever rows EmployeeList and ServiceCategories hold at that moment.
    ''' </summary>
    Private Sub TimeLine1_CurrentLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimeLine1.CurrentLayoutChanged
        With Me.TimeLine1.Fields("OwnerID")
            .HasValueList = True
            .ValueList.PopulateValueList(Me.dsAppointmentBook.EmployeeList.DefaultView, "EmployeeID", "Name", "Photo", Color.Empty, New System.Drawing.Size(16, 16))
        End With

        With Me.TimeLine1.Fields("ServiceCategoryID")
            .HasValueList = True
            .ItemsImage = True
            .ValueList.PopulateValueList(Me.dsAppointmentBook.ServiceCategories.DefaultView, "ServiceCategoryID", "ServiceCategoryName", "SmallIcon", Color.Magenta, New System.Drawing.Size(16, 16))
        End With
    End Sub
End Class
