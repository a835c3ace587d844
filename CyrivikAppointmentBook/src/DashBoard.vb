''' <summary>
''' Shows a dashboard of business details, today's appointment count on a multi-owner schedule, and
''' a list of products whose stock has fallen below their reorder level. LoadData is the entry
''' point: it fills the business, appointment, employee and product tables of dsAppointmentBook
''' through App.DataManager, then updates labels, the schedule and the stock list. The schedule is
''' bound only on the first load, guarded by mData. Clicking a stock-list column sorts it through
''' the nested comparer, with sortColumn remembering the last column clicked.
''' </summary>
Public Class DashBoard
    Implements IView

    Private Schedule As Janus.Windows.Schedule.Schedule
    Private mData As DataView
    ''' <summary>
    ''' Starts at -1 so the first click on any column counts as a new column and sorts ascending.
    ''' </summary>
    Private sortColumn As Integer = -1

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Wired here rather than with Handles, so the column-click sort depends on this line
        ' running after InitializeComponent.
        AddHandler Me.lstStockReport.ColumnClick, AddressOf Me.lstStockReport_ColumnClick

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub AddNew() Implements IView.AddNew
        Throw New System.NotImplementedException
    End Sub

    ''' <summary>
    ''' All three flags are False, matching AddNew and Edit, which throw NotImplementedException if
    ''' called.
    ''' </summary>
    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property CanPrint() As Boolean Implements IView.CanPrint
        Get
            Return False
        End Get
    End Property

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return ""
        End Get
        Set(ByVal Value As String)
            Throw New System.NotImplementedException
        End Set
    End Property

    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements IView.DefinedViews
        Get
            Return New String() {}
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        Throw New System.NotImplementedException
    End Sub

    Public Sub Edit() Implements IView.Edit
        Throw New System.NotImplementedException
    End Sub

    Public Function GetGridEXHandler() As GridEXHandler Implements IView.GetGridEXHandler
        Return Nothing
    End Function

    Public Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements IView.GetPrintDocument
        Return Nothing
    End Function

    Public ReadOnly Property HasDefinedViews() As Boolean Implements IView.HasDefinedViews
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' The two Try blocks are independent, so a failure loading business or appointment data still
    ''' lets the stock report fill.
    ''' </summary>
    Public Sub LoadData() Implements IView.LoadData

        Try
            App.DataManager.FillBusinessInfo(dsAppointmentBook)
            ' ShowInfo runs before the guarded block, so an exception there also skips the first
            ' appointment load; mData stays Nothing and the next call retries it.
            ShowInfo()

            ' Appointments, owners and binding are set up only once; later calls refresh business
            ' info and stock but not the schedule.
            If mData Is Nothing Then
                Me.Schedule2.SetDataBinding(Nothing, "")
                App.DataManager.FillAppointments(dsAppointmentBook)
                App.DataManager.FillEmployeeList(dsAppointmentBook)
                Me.FillOwners()
                mData = New DataView(dsAppointmentBook.Appointments)
                Me.Schedule2.SetDataBinding(mData, "")
                Me.Schedule2.Date = Date.Today
                Me.Schedule2.MultiOwner = True
                ' Must follow the binding and date setup, because ShowData counts today's
                ' appointments from Schedule2 itself.
                Me.ShowData()
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message, "AppointmentBook", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

        Try
            App.DataManager.FillProducts(dsAppointmentBook)
            ' Cleared first, so a refresh lists each product to reorder once.
            Me.lstStockReport.Items.Clear()
            Me.txtStockReport.Text = ""
            For Each product As AppointmentBook.ProductsRow In dsAppointmentBook.Products.Rows
                ' The comparison is strict: with 3 in stock and a reorder level of 5 the product
                ' is listed, but with 5 and 5 it is not.
                If product.UnitsInStock < product.ReorderLevel Then
                    Dim listItem As New System.Windows.Forms.ListViewItem(product.ProductName)
                    ' Each listed product adds a "Name: units" line, so the text box mirrors the
                    ' list.
                    Me.txtStockReport.Text = Me.txtStockReport.Text & product.ProductName & ": " & product.UnitsInStock & vbCrLf

                    ' Sub-item order fixes the column indexes the comparer sorts on: 0 name, 1
                    ' quantity per unit, 2 units in stock, 3 reorder level, 4 units on order.
                    listItem.SubItems.Add(product.QuantityPerUnit)
                    listItem.SubItems.Add(product.UnitsInStock)
                    listItem.SubItems.Add(product.ReorderLevel)
                    listItem.SubItems.Add(product.UnitsOnOrder)
                    Me.lstStockReport.Items.Add(listItem)
                End If
            Next
        Catch exp As Exception
            MessageBox.Show(exp.Message, "AppointmentBook", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub FillOwners()
        ' Cleared first so repeated calls do not add the same employees twice; each owner is keyed
        ' by EmployeeID.
        Me.Schedule2.Owners.Clear()
        For Each employee As AppointmentBook.EmployeeListRow In Me.dsAppointmentBook.EmployeeList.Rows
            Me.Schedule2.Owners.Add(employee.EmployeeID, employee.Name)
        Next
    End Sub

    Public Function UpdateData() As Boolean Implements IView.UpdateData
    End Function

    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
        Get
            ' The dashboard is its own hosted control; it exposes no separate Janus control.
            Return Me
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ViewType() As ViewType Implements IView.ViewType
        Get
            Return ViewType.Other
        End Get
    End Property
    Private Sub ShowData()
        Dim data() As Janus.Windows.Schedule.ScheduleAppointment
        data = Me.Schedule2.GetAppointmentsFromDate(Date.Today)
        lblHeading.Text = Format(Now, "Long Date")
        ' Only a count of exactly one takes the singular, so zero reads "0 appointments today".
        If data.Length = 1 Then
            lblDescribe1.Text = CStr(data.Length) + " appointment today"
        Else
            lblDescribe1.Text = CStr(data.Length) + " appointments today"
        End If
    End Sub

    Private Sub ShowInfo()
        ' Only the first Business row is used; an empty table throws here.
        Dim businessInfo As AppointmentBook.BusinessRow = Me.dsAppointmentBook.Business.Rows(0)
        Me.lblBusinessInfo.Text = _
            businessInfo("BusinessName") & vbCrLf & _
            businessInfo("Address1") & vbCrLf & _
            businessInfo("City") & " " & vbCrLf & _
            businessInfo("State") & vbCrLf
        Me.lblABN.Text = "ABN: " & businessInfo("BusinessABN")
    End Sub
    'sorting by heading in listview
    Private Sub lstStockReport_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)

        'If they are the same column toggle the sort direction
        If (e.Column <> sortColumn) Then
            'Set the sort column to the new sort column
            sortColumn = e.Column
            'Set the sort order ascending
            lstStockReport.Sorting = SortOrder.Ascending
        Else
            'Toggle the sort order
            If lstStockReport.Sorting = SortOrder.Ascending Then
                ' A second click on the same column flips the direction, so repeated clicks
                ' alternate descending and ascending.
                lstStockReport.Sorting = SortOrder.Descending
            Else
                lstStockReport.Sorting = SortOrder.Ascending
            End If
        End If

        'Call Sort
        lstStockReport.Sort()
        'Show the sort
        lstStockReport.ListViewItemSorter = New ListViewItemComparer(e.Column, lstStockReport.Sorting)

    End Sub

    'sorting listview heading
    Public Class ListViewItemComparer
        Implements IComparer

        Private col As Integer
        Private order As SortOrder

        Public Sub New()
            col = 0
            order = SortOrder.Ascending
        End Sub

        ''' <summary>
        ''' Column and direction are fixed per instance, which is why a new comparer is built on
        ''' every click.
        ''' </summary>
        Public Sub New(ByVal column As Integer, ByVal order As SortOrder)
            col = column
            Me.order = order
        End Sub

        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Dim returnVal As Integer = -1
            ' Both items need a sub-item at col; every row built in LoadData has five, indexes 0
            ' to 4.
            Dim a As String = CType(x, ListViewItem).SubItems(col).Text
            Dim b As String = CType(y, ListViewItem).SubItems(col).Text
            ' Numbers compare as numbers, so 9 sorts before 10; other columns compare as text.
            If IsNumeric(a) AndAlso IsNumeric(b) Then
                ' Uses the numeric path only when both cells parse; "5" against "box" falls back
                ' to text comparison.
                returnVal = CDec(a).CompareTo(CDec(b))
            Else
                returnVal = [String].Compare(a, b)
            End If
            If order = SortOrder.Descending Then
                ' Negating reverses the order: "12" against "5" gives 1 ascending, so descending
                ' gives -1 and 12 sorts first.
                returnVal = returnVal * -1
            End If
            Return returnVal
        End Function 'Compare
    End Class 'ListViewItemComparer

End Class
