' Shows orders in a Janus GridEX grid and serves them to the host through IView. LoadData fills
' the typed dataset from App.DataManager once, wraps the Orders table in the DataView held in
' mData, and binds the grid to it. Each layout change rebuilds the shippers value list and the
' employee dropdown, then binds the grid to mData again. Edit and AddNew first commit any pending
' grid edits, then pass the current row, or Nothing for a new order, to App.DataManager.EditOrder.
' The grid layout is read from Orders.gxl in the layout data folder when the control is built, and
' SaveLayout writes that file.
Imports Janus.Windows.GridEX

#Region " Order Management User Control "

Public Class OrdersView
    Inherits System.Windows.Forms.UserControl
    Implements IView

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.LoadSavedLayout()
    End Sub

#End Region

#Region " Data Objects "

    ''' <summary>
    ''' Stays Nothing until LoadData runs, and LoadData uses that to fill the dataset only on its
    ''' first call.
    ''' </summary>
    Private mData As DataView

#End Region

#Region " IView Members "

    Public ReadOnly Property Data() As System.Data.DataView
        Get
            Return mData
        End Get
    End Property

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return jsgxOrders.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            ' The outgoing layout is updated before the switch so its current settings are kept in
            ' it; FindLayout then looks the new layout up by its key.
            If Not jsgxOrders.CurrentLayout Is Nothing Then jsgxOrders.CurrentLayout.Update()
            jsgxOrders.CurrentLayout = jsgxOrders.FindLayout(Value)
        End Set
    End Property

    Private Sub jsgxOrders_CurrentLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxOrders.CurrentLayoutChanged
        ' The shippers value list, the employee dropdown and the grid binding are set up again
        ' after every layout change.
        If Not jsgxOrders.CurrentLayout Is Nothing Then
            LoadShippersValueList()

            ' Rebind employee dropdown
            DirectCast(jsgxOrders.DropDowns("Employees"), Janus.Windows.GridEX.GridEX).SetDataBinding(dsAppointmentBook, "EmployeeList")
            jsgxOrders.SetDataBinding(mData, "")
        End If
    End Sub

    Private Sub jsgxOrders_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxOrders.DoubleClick
        Dim area As GridArea = jsgxOrders.HitTest()

        ' Double-clicking a record or any group row area calls Edit, but Edit then returns without
        ' doing anything unless the current row is a record.
        If area = GridArea.Records _
         Or area = GridArea.Group _
         Or area = GridArea.GroupTotals _
         Or area = GridArea.GroupExpanded _
         Or area = GridArea.GroupCollapsed Then
            Edit()
        End If
    End Sub

    Public ReadOnly Property GridEX() As Janus.Windows.GridEX.GridEX
        Get
            Return jsgxOrders
        End Get
    End Property

    Private Sub LoadShippersValueList()
        Try
            With jsgxOrders.RootTable.Columns("ShipVia")
                ' The ShipVia column stores ShipperID and shows CompanyName with the SmallIcon
                ' image at 16x16; any exception is swallowed, so a failure leaves the column as it
                ' was.
                .ValueList.PopulateValueList( _
                    dsAppointmentBook.Shippers.DefaultView, _
                   "ShipperID", "CompanyName", "SmallIcon", Color.Magenta, New System.Drawing.Size(16, 16))
            End With
        Catch
        End Try
    End Sub

    Private Sub SaveLayout()
        Dim layoutDataPath As String = App.GetLayoutDataPath()
        Try
            ' FileMode.Create replaces any earlier Orders.gxl, and all errors are ignored.
            Using ss As New System.IO.FileStream(layoutDataPath & _
                "\Orders.gxl", IO.FileMode.Create)
                jsgxOrders.SaveLayoutFile(ss)
                ss.Close()
            End Using
        Catch
        End Try
    End Sub

    Private Sub LoadSavedLayout()
        Dim layoutDataPath As String = App.GetLayoutDataPath()
        Dim f As New System.IO.FileInfo(layoutDataPath & "\Orders.gxl")
        ' With no saved file the grid keeps its designer layout.
        If f.Exists Then
            Try
                If Not jsgxOrders.CurrentLayout Is Nothing Then _
                 Me.jsgxOrders.Update()
                Using ss As New System.IO.FileStream(f.FullName, IO.FileMode.Open)
                    jsgxOrders.LoadLayoutFile(ss)
                    ss.Close()
                End Using
            Catch
            End Try
        End If
    End Sub

    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            ' When GetRow fails or returns no row, the Catch makes the result False; only Record
            ' rows count as editable, so group and total rows do not.
            Try
                Dim r As GridEXRow
                r = jsgxOrders.GetRow()
                If r.RowType = RowType.Record Then
                    Return True
                Else
                    Return False
                End If
            Catch
                Return False
            End Try
        End Get
    End Property

    Public Sub Edit() Implements IView.Edit
        If Not CanEdit Then Exit Sub
        ' Pending grid edits are committed first, and if that commit fails the editor is not
        ' opened.
        If jsgxOrders.DataChanged Then
            If jsgxOrders.UpdateData = False Then Exit Sub
        End If

        App.DataManager.EditOrder(DirectCast(jsgxOrders.GetRow.DataRow, DataRowView))
    End Sub

    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property CanPrint() As Boolean Implements IView.CanPrint
        Get
            Return True
        End Get
    End Property

    Public Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements IView.GetPrintDocument
        Return jspdOrders
    End Function

    Public Function GetGridEXHandler() As Cyrivik.AppointmentBook.GridEXHandler Implements IView.GetGridEXHandler
        Return gxHandler
    End Function

    Public ReadOnly Property HasDefinedViews() As Boolean Implements IView.HasDefinedViews
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements IView.DefinedViews
        Get
            ' Layout keys are collected depth-first, each parent before its children; for layouts
            ' A (children B tagged NOSHOW and C) the result is A, C. With no layouts the array has
            ' length zero.
            Dim views As New ArrayList
            AddViews(jsgxOrders.Layouts, views)
            Dim names(views.Count - 1) As String
            Dim i As Integer
            For i = 0 To views.Count - 1
                names(i) = CStr(views(i))
            Next

            Return names
        End Get
    End Property

    Private Sub AddViews(ByVal layouts As GridEXLayoutCollection, ByVal list As ArrayList)
        Dim lay As GridEXLayout
        For Each lay In layouts
            ' A layout tagged NOSHOW is left out, but AddViews still visits its children, so they
            ' can be listed.
            If lay.Tag = "NOSHOW" = False Then
                list.Add(lay.Key)
            End If
            AddViews(lay.ChildLayouts, list)
        Next
    End Sub

    Public Sub AddNew() Implements IView.AddNew
        If jsgxOrders.DataChanged Then
            If jsgxOrders.UpdateData = False Then Exit Sub
        End If
        ' Passing Nothing asks EditOrder for a new order rather than an existing row.
        App.DataManager.EditOrder(Nothing)
    End Sub

    Public Sub LoadData() Implements IView.LoadData
        If mData Is Nothing Then
            App.DataManager.FillOrders(dsAppointmentBook)
            App.DataManager.FillCustomersList(dsAppointmentBook)
            ' Shippers must be filled before LoadShippersValueList runs, since that list is built
            ' from them.
            App.DataManager.FillShippers(dsAppointmentBook)
            Me.LoadShippersValueList()
            App.DataManager.FillEmployeeList(dsAppointmentBook)
            mData = New DataView(dsAppointmentBook.Orders)
            jsgxOrders.SetDataBinding(mData, "")
        End If
    End Sub

    Public Function UpdateData() As Boolean Implements IView.UpdateData
        Return App.DataManager.UpdateOrders(dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        Dim order As AppointmentBook.OrdersRow
        ' The id is converted to Integer for the key lookup; an unknown id does nothing, and a
        ' found row is only marked deleted in the dataset until UpdateData sends the change.
        order = dsAppointmentBook.Orders.FindByOrderID(CType(id, Integer))
        If Not order Is Nothing Then order.Delete()
    End Sub

    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return jsgxOrders
        End Get
    End Property

    Public ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property

#End Region

End Class

#End Region
