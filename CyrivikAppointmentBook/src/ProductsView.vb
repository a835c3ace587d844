''' <summary>
''' A user control that shows products in a Janus grid bound to a DataView over the dataset's
''' Products table, and serves them to the host through the IView members. LoadData fills the
''' products, suppliers list and product categories tables once and binds the view. Editing, adding
''' and deleting go through App.DataManager, with pending grid edits committed first. The grid
''' layout is loaded from a per-user layout file when the control is built, and switching views
''' changes the grid's current layout and rebinds its dropdowns.
''' </summary>
Public Class ProductsView
    Inherits System.Windows.Forms.UserControl
    Implements Cyrivik.AppointmentBook.IView

    Public Sub New()

        InitializeComponent()
        ' InitializeComponent must run first so that the grid exists before a saved layout is
        ' loaded into it.
        LoadSavedLayout()

    End Sub


    ''' <summary>
    ''' Stays Nothing until LoadData runs, so it also tells LoadData whether the tables have already
    ''' been filled.
    ''' </summary>
    Private mData As DataView

    Public ReadOnly Property Data() As System.Data.DataView
        Get
            Return mData
        End Get
    End Property

    Public Property CurrentView() As String Implements Cyrivik.AppointmentBook.IView.CurrentView
        Get
            Return jsgxProducts.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            ' Keeps the changes made to the layout being left before switching, which matters when
            ' no layout is current yet.
            If Not jsgxProducts.CurrentLayout Is Nothing Then
                jsgxProducts.CurrentLayout.Update()
            End If
            jsgxProducts.CurrentLayout = jsgxProducts.FindLayout(Value)
        End Set
    End Property

    Private Sub jsgxProducts_CurrentLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxProducts.CurrentLayoutChanged
        If Not jsgxProducts.CurrentLayout Is Nothing Then
            ' Runs on every layout switch, so the new layout's Suppliers and ProductCategories
            ' dropdowns and the grid itself are bound again to the same tables and view.
            CType(jsgxProducts.DropDowns("Suppliers"), Janus.Windows.GridEX.GridEX).SetDataBinding(dsAppointmentBook, "SuppliersList")
            CType(jsgxProducts.DropDowns("ProductCategories"), Janus.Windows.GridEX.GridEX).SetDataBinding(dsAppointmentBook, "ProductCategories")
            jsgxProducts.SetDataBinding(mData, "")
        End If
    End Sub

    Private Sub jsgxProducts_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxProducts.DoubleClick
        Dim loc As Janus.Windows.GridEX.GridArea = jsgxProducts.HitTest()
        ' Only these grid areas open the editor, so double-clicks on other areas such as column
        ' headers do nothing.
        If loc = Janus.Windows.GridEX.GridArea.Cells Or _
            loc = Janus.Windows.GridEX.GridArea.Group Or _
            loc = Janus.Windows.GridEX.GridArea.GroupCaption Or _
            loc = Janus.Windows.GridEX.GridArea.RecordNavigator Or _
            loc = Janus.Windows.GridEX.GridArea.Totals Then
            Edit()
        End If
    End Sub

    Public ReadOnly Property GridEX() As Janus.Windows.GridEX.GridEX
        Get
            Return jsgxProducts
        End Get
    End Property

#Region " Manage layout "

    Private Sub SaveLayout()
        Dim path As String = App.GetLayoutDataPath()
        Try
            ' FileMode.Create overwrites any earlier layout file, and any write error is swallowed
            ' below.
            Using fs As New IO.FileStream(path & "\Products.gxl", IO.FileMode.Create)
                jsgxProducts.SaveLayoutFile(fs)
                fs.Close()
            End Using
        Catch
            ' intentional ... probably got written by someone else.
        End Try
    End Sub

    Private Sub LoadSavedLayout()
        Dim path As String = App.GetLayoutDataPath()
        Dim fi As New IO.FileInfo(path & "\Products.gxl")
        ' With no saved file the designer's layouts stay in use.
        If fi.Exists() Then
            Try
                If Not jsgxProducts.CurrentLayout Is Nothing Then
                    jsgxProducts.Update()
                End If
                Using fs As New IO.FileStream(fi.FullName, IO.FileMode.Open)
                    jsgxProducts.LoadLayoutFile(fs)
                    fs.Close()
                End Using
            Catch
                ' intentional - a saved layout that cannot be read is ignored.
            End Try
        End If
    End Sub

#End Region


    Public ReadOnly Property CanEdit() As Boolean Implements Cyrivik.AppointmentBook.IView.CanEdit
        Get
            Try
                ' If GetRow returns Nothing, reading RowType throws, and the Catch turns that into
                ' False, as it does for any other failure.
                Dim r As Janus.Windows.GridEX.GridEXRow = jsgxProducts.GetRow()
                If r.RowType <> Janus.Windows.GridEX.RowType.Record Then
                    Return False
                End If
                Return True
            Catch
                Return False
            End Try
        End Get
    End Property


    Public Sub Edit() Implements Cyrivik.AppointmentBook.IView.Edit

        If Not CanEdit Then
            Return
        End If
        ' Pending cell edits are committed to the bound rows first, and if that fails the editor
        ' is not opened, so it never gets a row with half-applied changes.
        If jsgxProducts.DataChanged Then
            If jsgxProducts.UpdateData() = False Then
                Return
            End If
        End If
        App.DataManager.EditProduct(jsgxProducts.GetRow.DataRow)

    End Sub

    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements Cyrivik.AppointmentBook.IView.ViewControl
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property CanPrint() As Boolean Implements Cyrivik.AppointmentBook.IView.CanPrint
        Get
            Return True
        End Get
    End Property

    Public Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements Cyrivik.AppointmentBook.IView.GetPrintDocument
        Return jspdProducts
    End Function

    Public Function GetGridEXHandler() As Cyrivik.AppointmentBook.GridEXHandler Implements Cyrivik.AppointmentBook.IView.GetGridEXHandler
        Return gxHandler
    End Function

    Public ReadOnly Property HasDefinedViews() As Boolean Implements Cyrivik.AppointmentBook.IView.HasDefinedViews
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements Cyrivik.AppointmentBook.IView.DefinedViews
        Get

            Dim views As New ArrayList()
            AddViews(jsgxProducts.Layouts, views)
            ' Sized to Count - 1, so when no layout is listed the bound is -1 and an empty array
            ' is returned.
            Dim sa(views.Count - 1) As String
            Dim i As Integer
            For i = 0 To views.Count - 1
                sa(i) = CStr(views(i))
            Next
            Return sa
        End Get
    End Property
    ''' <summary>
    ''' Walks depth-first, listing a parent's key before its children's. A layout tagged NOSHOW is
    ''' left out, but its child layouts are still visited, so a hidden layout "A" with a child "B"
    ''' yields just "B".
    ''' </summary>
    Private Sub AddViews(ByVal layouts As Janus.Windows.GridEX.GridEXLayoutCollection, ByVal list As ArrayList)
        Dim l As Janus.Windows.GridEX.GridEXLayout
        For Each l In layouts
            If l.Tag <> "NOSHOW" Then
                list.Add(l.Key)
            End If
            AddViews(l.ChildLayouts, list)
        Next
    End Sub

    Public Sub AddNew() Implements Cyrivik.AppointmentBook.IView.AddNew
        If jsgxProducts.DataChanged Then
            If Not jsgxProducts.UpdateData() Then
                Return
            End If
        End If
        ' Nothing is passed where Edit passes the current row's DataRow.
        App.DataManager.EditProduct(Nothing)
    End Sub

    Public Sub LoadData() Implements Cyrivik.AppointmentBook.IView.LoadData
        If mData Is Nothing Then
            ' The grid is detached from the old binding while the three tables are filled, then
            ' bound to a new view over Products.
            jsgxProducts.SetDataBinding(Nothing, "")
            App.DataManager.FillProducts(dsAppointmentBook)
            App.DataManager.FillSuppliersList(dsAppointmentBook)
            App.DataManager.FillProductCategories(dsAppointmentBook)

            mData = New DataView(dsAppointmentBook.Products)

            jsgxProducts.SetDataBinding(mData, "")

        End If
    End Sub
    Public Function UpdateData() As Boolean Implements Cyrivik.AppointmentBook.IView.UpdateData
        ' Writes the dataset's product changes through the data manager, which differs from the
        ' grid's own UpdateData that only commits cell edits into the rows.
        Return App.DataManager.UpdateProducts(dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As AppointmentBook Implements Cyrivik.AppointmentBook.IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements Cyrivik.AppointmentBook.IView.Delete
        ' CInt throws if id cannot be converted, and an id with no matching row is ignored. Delete
        ' only marks the row, so it reaches storage through a later UpdateData.
        Dim p As AppointmentBook.ProductsRow = dsAppointmentBook.Products.FindByProductID(CInt(id))
        If Not p Is Nothing Then
            p.Delete()
        End If
    End Sub

    Public ReadOnly Property CanAdd() As Boolean Implements Cyrivik.AppointmentBook.IView.CanAdd
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements Cyrivik.AppointmentBook.IView.JanusControl
        Get
            Return jsgxProducts
        End Get
    End Property

    Public ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements Cyrivik.AppointmentBook.IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property

    Private Sub jsgxProducts_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgxProducts.FormattingRow

    End Sub

End Class
