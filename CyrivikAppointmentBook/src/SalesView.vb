' A user control that shows purchase records in a Janus GridEX grid and serves them to the host
' through IView, so the host can load, add, edit, delete, print and switch named layouts. LoadData
' fills the dataset's purchase, customer, payment method and employee tables once and binds a
' DataView over Purchases. The layout-changed handler rebinds the three drop-downs and the grid
' whenever a layout becomes current. Layouts are read from Sales.gxl in the layout data folder at
' construction, and SaveLayout writes them to that file. Edit and AddNew first commit pending grid
' edits and stop if that commit fails.
Imports Janus.Windows.GridEX
Imports System.IO

Public Class SalesView
    Inherits System.Windows.Forms.UserControl
    Implements IView

    ''' <summary>
    ''' Stays Nothing until the first LoadData; that null check is what makes loading happen only
    ''' once.
    ''' </summary>
    Private mData As DataView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        LoadSavedLayout()
    End Sub

    Public ReadOnly Property Data() As System.Data.DataView
        Get
            Return mData
        End Get
    End Property

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return Me.jsgxSales.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            ' Update stores the outgoing layout's current grid settings before switching, so
            ' changes made under the old layout are kept.
            If Not Me.jsgxSales.CurrentLayout Is Nothing Then Me.jsgxSales.CurrentLayout.Update()
            Me.jsgxSales.CurrentLayout = Me.jsgxSales.FindLayout(Value)
        End Set
    End Property

    Private Sub jsgxSales_CurrentLayoutChanged(ByVal sender As Object, ByVal e As EventArgs) Handles jsgxSales.CurrentLayoutChanged
        If Not Me.jsgxSales.CurrentLayout Is Nothing Then
            ' Selecting a layout can bring in different drop-down settings, so each time one
            ' becomes current the drop-downs are bound again to the dataset lists and the grid to
            ' mData; with no current layout nothing is rebound.
            CType(Me.jsgxSales.DropDowns("Employees"), Janus.Windows.GridEX.GridEX).SetDataBinding(Me.dsAppointmentBook, "EmployeeList")
            CType(Me.jsgxSales.DropDowns("Customers"), Janus.Windows.GridEX.GridEX).SetDataBinding(Me.dsAppointmentBook, "CustomerList")
            CType(Me.jsgxSales.DropDowns("PayMethods"), Janus.Windows.GridEX.GridEX).SetDataBinding(Me.dsAppointmentBook, "PaymentMethods")
            Me.jsgxSales.SetDataBinding(Me.mData, "")
        End If
    End Sub

    Private Sub jsgxSales_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxSales.DoubleClick
        Dim area As GridArea = Me.jsgxSales.HitTest()
        ' Double-clicks on cells, group rows, group captions, the total row or the table area all
        ' reach Edit, but Edit still returns early unless the current row is a record row, so
        ' double-clicking a group row does nothing.
        If area = GridArea.Cell Or area = GridArea.Group Or area = GridArea.GroupCaption Or area = GridArea.TotalRow Or area = GridArea.Table Then
            Me.Edit()
        End If
    End Sub

    Public ReadOnly Property GridEX() As Janus.Windows.GridEX.GridEX
        Get
            Return Me.jsgxSales
        End Get
    End Property

    Private Sub SaveLayout()
        Dim strLayoutDataPath As String = App.GetLayoutDataPath()
        Try
            ' FileMode.Create replaces any existing Sales.gxl, so the file holds only the layouts
            ' saved last.
            Using fs As New FileStream(strLayoutDataPath & "\Sales.gxl", FileMode.Create)
                Me.jsgxSales.SaveLayoutFile(fs)
                fs.Close()
            End Using
        Catch
            ' Ignore any errors - can occur if there is no write permissions for the file
        End Try
    End Sub

    Private Sub LoadSavedLayout()
        Dim strLayoutDataPath As String = App.GetLayoutDataPath()
        Dim fiSalesView As System.IO.FileInfo
        ' Don't open the Layout file if it doesn't exist.
        fiSalesView = New FileInfo(strLayoutDataPath & "\Sales.gxl")
        ' Without the file the grid keeps the layouts it was built with.
        If fiSalesView.Exists Then
            Try
                If Not Me.jsgxSales.CurrentLayout Is Nothing Then Me.jsgxSales.Update()
                Using fs As New FileStream(fiSalesView.FullName, FileMode.Open)
                    Me.jsgxSales.LoadLayoutFile(fs)
                    fs.Close()
                End Using
            Catch
                ' Ignore any errors - can occur if there is no read permissions for the file
            End Try
        End If
    End Sub

    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            Try
                ' With no current row, reading RowType throws and the Catch returns False, so only
                ' a record row, not a group or total row, counts as editable.
                Dim row As GridEXRow = Me.jsgxSales.GetRow
                If row.RowType = RowType.Record Then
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
        If Not CanEdit Then Return
        ' Check if any edits to the grid data have been made
        If Me.jsgxSales.DataChanged AndAlso Not Me.jsgxSales.UpdateData() Then Return
        ' The DataRow behind the current grid row is handed to the data manager for editing.
        App.DataManager.EditPurchase(Me.jsgxSales.GetRow.DataRow)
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
        Return Me.jspdSales
    End Function

    Public Function GetGridEXHandler() As GridEXHandler Implements IView.GetGridEXHandler
        Return Me.gxHandler
    End Function

    Public ReadOnly Property HasDefinedViews() As Boolean Implements IView.HasDefinedViews
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements IView.DefinedViews
        Get
            Dim list As New ArrayList
            AddViews(Me.jsgxSales.Layouts, list)
            ' With no visible layouts the count is 0, size is -1 and Dim names(-1) yields an empty
            ' array.
            Dim size As Integer = list.Count - 1
            Dim names(size) As String
            For i As Int32 = 0 To size
                names(i) = CType(list.Item(i), String)
            Next

            Return names
        End Get
    End Property

    Private Sub AddViews(ByVal layouts As GridEXLayoutCollection, ByVal list As ArrayList)
        ' Depth-first walk: a layout tagged NOSHOW is left out of the list, but its child layouts
        ' are still visited and can be listed.
        For Each Lay As GridEXLayout In layouts
            If Not Lay.Tag = "NOSHOW" Then
                list.Add(Lay.Key)
            End If
            AddViews(Lay.ChildLayouts, list)
        Next
    End Sub

    Public Sub AddNew() Implements IView.AddNew
        ' Check if any edits to the grid data have been made
        If Me.jsgxSales.DataChanged AndAlso Not Me.jsgxSales.UpdateData() Then Return
        ' Same commit guard as Edit, then EditPurchase gets Nothing in place of a row.
        App.DataManager.EditPurchase(Nothing)
    End Sub

    Public Sub LoadData() Implements IView.LoadData
        If mData Is Nothing Then
            App.DataManager.FillPurchases(dsAppointmentBook)
            App.DataManager.FillCustomersList(dsAppointmentBook)
            App.DataManager.FillPayMethods(dsAppointmentBook)
            App.DataManager.FillEmployeeList(dsAppointmentBook)
            ' The view is created only after all four tables are filled, so the drop-down lists
            ' are populated when the grid binds.
            mData = New DataView(dsAppointmentBook.Purchases)
            Me.jsgxSales.SetDataBinding(mData, "")
        End If
    End Sub

    Public Function UpdateData() As Boolean Implements IView.UpdateData
        ' The data manager's Boolean result is returned unchanged.
        Return App.DataManager.UpdatePurchases(dsAppointmentBook)
    End Function


    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        ' The id must convert to Int32 or CType throws; an id with no matching purchase is
        ' ignored.
        Dim delPurchase As AppointmentBook.PurchasesRow = Me.dsAppointmentBook.Purchases.FindByPurchaseID(CType(id, Int32))
        If Not delPurchase Is Nothing Then
            ' This only marks the row deleted in the dataset; the database changes when UpdateData
            ' runs.
            delPurchase.Delete()
        End If
    End Sub

    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return Me.jsgxSales
        End Get
    End Property

    Public ReadOnly Property ViewType() As ViewType Implements IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property

End Class
