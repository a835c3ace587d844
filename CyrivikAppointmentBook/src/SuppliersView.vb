' Shows suppliers in a Janus GridEX grid and implements IView, so a host can ask whether it can
' edit, add or print, switch named layouts, and call load, update and delete. Data goes from
' App.DataManager.FillSuppliers into dsAppointmentBook, is wrapped in the DataView held in mData,
' and is bound to the grid. Edits open through App.DataManager.EditSupplier, and UpdateSuppliers
' writes the changes back. Grid layouts come from a Suppliers.gxl file in App.GetLayoutDataPath,
' and every layout switch rebinds the grid to mData.
Imports Janus.Windows.GridEX
Imports System.IO

Partial Public Class SuppliersView
    Implements Cyrivik.AppointmentBook.IView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' This runs after InitializeComponent because it needs the grid to exist. If the file is
        ' missing, or reading it fails, the layouts set in the designer stay in place.
        LoadSavedLayout()
        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Data Binding Region "

    ''' <summary>
    ''' mData stays Nothing until LoadData runs, and LoadData uses that check so the suppliers are
    ''' filled only once per view.
    ''' </summary>
    Private mData As DataView
    Public ReadOnly Property Data() As DataView
        Get
            Return mData
        End Get
    End Property
    ''' <summary>
    ''' This binds the grid without touching mData, so the next layout change replaces this source
    ''' with mData.
    ''' </summary>
    Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
        jsgxSuppliers.SetDataBinding(dataSource, dataMember)
    End Sub

#End Region

#Region " CurrentView Region "

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return jsgxSuppliers.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            ' The current grid settings are committed to the outgoing layout before the switch, so
            ' they survive when that layout is picked again.
            If Not jsgxSuppliers.CurrentLayout Is Nothing Then
                jsgxSuppliers.CurrentLayout.Update()
            End If

            jsgxSuppliers.CurrentLayout = jsgxSuppliers.FindLayout(Value)

            ' A layout whose Tag is "COLLAPSE" shows its cards collapsed right after the switch.
            If jsgxSuppliers.CurrentLayout.Tag = "COLLAPSE" Then
                jsgxSuppliers.CollapseCards()
            End If
        End Set
    End Property

    Private Sub jsgxSuppliers_CurrentLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxSuppliers.CurrentLayoutChanged
        ' Each layout change rebinds to mData with an empty member, because the DataView itself is
        ' the list.
        jsgxSuppliers.SetDataBinding(mData, "")
    End Sub

#End Region

#Region " Edit Mode Region "

    Private Sub jsgxSuppliers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxSuppliers.DoubleClick
        ' Only double-clicks on data areas open the editor; headers and other parts of the grid
        ' are ignored. Edit still checks CanEdit, so a group row or card caption that is not a
        ' record does nothing.
        Dim area As GridArea = jsgxSuppliers.HitTest()
        If area = GridArea.Cell _
           Or area = GridArea.Row _
           Or area = GridArea.GroupRow _
           Or area = GridArea.Card _
           Or area = GridArea.CardCaption Then
            Edit()
        End If
    End Sub

#End Region

#Region " Print Region "

    Public ReadOnly Property GridEX() As Janus.Windows.GridEX.GridEX
        Get
            Return jsgxSuppliers
        End Get
    End Property
#End Region

#Region " Save/Load Layout "
    Private Sub SaveLayout()
        ' Creates or overwrites Suppliers.gxl, and any failure is silently ignored.
        Dim FolderName As String = App.GetLayoutDataPath
        Try
            Using dataStream As New FileStream(FolderName & "\Suppliers.gxl", FileMode.Create)
                jsgxSuppliers.SaveLayoutFile(dataStream)
                dataStream.Close()
            End Using
        Catch
        End Try
    End Sub
    Private Sub LoadSavedLayout()
        Dim FolderName As String = App.GetLayoutDataPath
        Dim FileInfo As New FileInfo(FolderName & "\Suppliers.gxl")

        If FileInfo.Exists Then
            Try
                If Not jsgxSuppliers.CurrentLayout Is Nothing Then
                    jsgxSuppliers.Update()
                End If
                Using dataStream As New FileStream(FileInfo.FullName, FileMode.Open)
                    jsgxSuppliers.LoadLayoutFile(dataStream)
                    dataStream.Close()
                End Using
            Catch
            End Try
        End If
    End Sub

#End Region

#Region " Edit "
    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            Try
                ' Only a record row counts as editable. Any exception, such as having no current
                ' row, makes this return False instead of being thrown.
                Dim row As GridEXRow = jsgxSuppliers.GetRow
                If row.RowType = RowType.Record Then
                    Return True
                End If
                Return False
            Catch
                Return False
            End Try
        End Get
    End Property

    Public Sub Edit() Implements IView.Edit
        If Not CanEdit Then
            Exit Sub
        End If

        ' Pending grid edits are committed first. If that commit returns False, the dialog is not
        ' opened. A record row's DataRow is a DataRowView from mData.
        If Not jsgxSuppliers.DataChanged OrElse jsgxSuppliers.UpdateData() Then
            App.DataManager.EditSupplier(CType(jsgxSuppliers.GetRow.DataRow, DataRowView))
        End If
    End Sub
#End Region


#Region " IView implementation "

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
        'Return Print helper class
        Return jspdSuppliers
    End Function

    Public Function GetGridEXHandler() As GridEXHandler Implements IView.GetGridEXHandler
        Return gxHandler
    End Function

    Public ReadOnly Property HasDefinedViews() As Boolean Implements IView.HasDefinedViews
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements IView.DefinedViews
        Get
            'Create List
            Dim List As New ArrayList

            'Fill list
            AddViews(jsgxSuppliers.Layouts, List)

            'Convert ArrayList to string array
            Dim RetVal(List.Count - 1) As String
            ' Keys are gathered depth first, with each parent before its children. For example,
            ' layout A with child B and layout C tagged "NOSHOW" with child D give A, B, D,
            ' because children of a hidden layout are still listed.
            Dim i As Integer

            For i = 0 To List.Count - 1
                RetVal(i) = List.Item(i)
            Next

            'Return string array
            Return RetVal
        End Get
    End Property

    'Helper function to iterate through layout data and captions
    Private Sub AddViews(ByVal layouts As GridEXLayoutCollection, ByVal list As ArrayList)
        Dim layout As GridEXLayout
        For Each layout In layouts
            ' Layouts tagged "NOSHOW" are left out, but the recursion below still visits their
            ' child layouts.
            If layout.Tag <> "NOSHOW" Then
                list.Add(layout.Key)
            End If
            AddViews(layout.ChildLayouts, list)
        Next
    End Sub

    ''' <summary>
    ''' Unsaved grid edits must commit before the dialog opens. EditSupplier receives Nothing
    ''' instead of a row, which is how this view asks for a new supplier.
    ''' </summary>
    Public Sub AddNew() Implements IView.AddNew
        'See if the data in the form has changed
        If jsgxSuppliers.DataChanged AndAlso _
           Not jsgxSuppliers.UpdateData Then Exit Sub


        'Call the data manager to add a new record from the editor dialog 
        App.DataManager.EditSupplier(Nothing)

    End Sub

    Public Sub LoadData() Implements IView.LoadData
        ' The grid is unbound while the table fills and then bound to a new DataView over
        ' Suppliers. Once mData is set, later calls do nothing.
        If mData Is Nothing Then
            'Turn off Binding of control
            jsgxSuppliers.SetDataBinding(Nothing, "")

            'Read Data into the Dataset
            App.DataManager.FillSuppliers(dsAppointmentBook)

            'Convert datatable to dataview for sorting and filtering
            mData = New DataView(dsAppointmentBook.Suppliers)

            'Rebind data
            jsgxSuppliers.SetDataBinding(mData, "")
        End If
    End Sub

    Public Function UpdateData() As Boolean Implements IView.UpdateData
        ' Writes all pending supplier changes in the dataset, including rows marked by Delete, and
        ' returns the data manager's result.
        Return App.DataManager.UpdateSuppliers(dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As Cyrivik.AppointmentBook.AppointmentBook Implements IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        ' The id is converted with CInt. An unknown id finds no row and does nothing. With
        ' ADO.NET, a found row is only marked deleted until UpdateData writes it back.
        Dim row As AppointmentBook.SuppliersRow = dsAppointmentBook.Suppliers.FindBySupplierID(CInt(id))
        If Not row Is Nothing Then
            row.Delete()
        End If
    End Sub

    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property
    Public ReadOnly Property [JanusControl]() As System.Windows.Forms.Control _
    Implements IView.JanusControl
        Get
            Return jsgxSuppliers
        End Get
    End Property


    ''' <summary>
    ''' Tells the host that this view is grid based, matching JanusControl, which returns the grid
    ''' itself.
    ''' </summary>
    Public ReadOnly Property ViewType() As ViewType _
        Implements IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property
#End Region

End Class
