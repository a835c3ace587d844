' Shows the dataset's Customers table in a Janus grid and connects it to the application's view
' framework through IView. LoadData fills the dataset once through App.DataManager and binds a
' DataView, and every later layout switch rebinds that same view. Edit and AddNew first commit
' pending grid edits, then pass the selected row, or Nothing, to the data manager. The grid layout
' is read from a Customers.gxl file in the layout folder when the view is built, and SaveLayout
' writes that same file.
Imports System.ComponentModel
Imports Janus.Windows.GridEX


Partial Public Class CustomersView
    Implements IView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent so that the grid built by the designer exists before a
        ' saved layout is applied to it.
        Me.LoadSavedLayout()
    End Sub

    ''' <summary>
    ''' Stays Nothing until the first LoadData, and that check keeps LoadData from filling the
    ''' dataset more than once.
    ''' </summary>
    Private mData As DataView

    Public ReadOnly Property Data() As System.Data.DataView
        Get
            Return Me.mData
        End Get
    End Property

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return Me.jsgCustomers.CurrentLayout.Key
        End Get

        Set(ByVal Value As String)
            ' Stores changes made to the outgoing layout before switching. The new layout is
            ' looked up by key, and the CurrentLayoutChanged handler below then rebinds the data.
            If Not Me.jsgCustomers.CurrentLayout Is Nothing Then
                Me.jsgCustomers.CurrentLayout.Update()
            End If
            Me.jsgCustomers.CurrentLayout = Me.jsgCustomers.FindLayout(Value)
        End Set
    End Property

    Private Sub jsgCustomers_CurrentLayoutChanged(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) _
                                             Handles jsgCustomers.CurrentLayoutChanged
        ' Rebinds to the already loaded DataView, so a new layout shows the same rows without a
        ' refill.
        Me.jsgCustomers.SetDataBinding(Me.mData, "")
    End Sub

    Private Sub jsgCustomers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgCustomers.DoubleClick
        Dim area As GridArea
        area = Me.jsgCustomers.HitTest()
        ' Only areas tied to a row open the editor. Double-clicks on headers or empty space do
        ' nothing.
        If area = GridArea.Cell Or area = GridArea.Row Or area = GridArea.GroupRow _
           Or area = GridArea.Card Or area = GridArea.CardCaption Then
            Me.Edit()
        End If
    End Sub

    Private Sub SaveLayout()
        'save current grid layout
        Dim layoutDirectory As String

        layoutDirectory = App.GetLayoutDataPath()
        Try
            ' FileMode.Create overwrites any earlier file. Any failure is swallowed, and the
            ' layout is simply not kept.
            Using s As New System.IO.FileStream(layoutDirectory & "\Customers.gxl", IO.FileMode.Create)
                Me.jsgCustomers.SaveLayoutFile(s)
                s.Close()
            End Using
        Catch
            'ignore errors
        End Try
    End Sub

    Private Sub LoadSavedLayout()
        Dim layoutDirectory As String
        Dim layoutFile As System.IO.FileInfo

        'load the custom grid layout 
        layoutDirectory = App.GetLayoutDataPath()
        layoutFile = New System.IO.FileInfo(layoutDirectory & "\Customers.gxl")
        ' When the file is missing, the designer's layouts stay in use. Load errors are shown to
        ' the user in full, and construction still continues.
        If layoutFile.Exists Then
            Try
                If Not Me.jsgCustomers.CurrentLayout Is Nothing Then
                    Me.jsgCustomers.Update()
                End If
                Using s As New System.IO.FileStream(layoutFile.FullName, IO.FileMode.Open)
                    Me.jsgCustomers.LoadLayoutFile(s)  'apply the layout
                    s.Close()
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
            End Try
        End If

    End Sub

    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            'can edit if a customer record is selected
            Dim r As GridEXRow
            ' If GetRow returns Nothing or throws, the Catch turns that into False. Group rows and
            ' other rows that are not records also give False.
            Try
                r = Me.jsgCustomers.GetRow()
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
        If Not Me.CanEdit Then
            Return
        Else
            ' Uncommitted grid edits are written first. If that commit fails, Edit stops without
            ' opening the editor.
            If Me.jsgCustomers.DataChanged Then
                If Not Me.jsgCustomers.UpdateData() Then
                    Return
                End If
            End If
            ' Because the grid is bound to a DataView, the DataRow of a record row is a
            ' DataRowView.
            App.DataManager.EditCustomer(CType(Me.jsgCustomers.GetRow().DataRow, DataRowView))
        End If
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
        Return Me.jspdCustomers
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
            Dim i As Integer
            Dim a As New ArrayList
            AddViews(Me.jsgCustomers.Layouts, a)
            ' When no layout is listed, a.Count is 0 and v(-1) gives an empty array.
            Dim v(a.Count - 1) As String
            For i = 0 To a.Count - 1
                v(i) = CStr(a(i))
            Next
            Return v
        End Get
    End Property

    Private Sub AddViews(ByVal layouts As Janus.Windows.GridEX.GridEXLayoutCollection, _
                         ByVal list As ArrayList)
        Dim l As Janus.Windows.GridEX.GridEXLayout
        For Each l In layouts
            ' A layout tagged NOSHOW is left out, but its children are still visited, so the list
            ' runs depth-first with each parent before its children. For example, A (NOSHOW) with
            ' child B, followed by C, gives B and C.
            If l.Tag <> "NOSHOW" Then
                list.Add(l.Key)
            End If
            AddViews(l.ChildLayouts, list)
        Next
    End Sub

    Public Sub AddNew() Implements IView.AddNew
        If Me.jsgCustomers.DataChanged Then
            If Not Me.jsgCustomers.UpdateData() Then
                Return
            End If
        End If
        ' Nothing is passed in place of a row, under the same commit-first rule as Edit.
        App.DataManager.EditCustomer(Nothing)
    End Sub

    Public Sub LoadData() Implements IView.LoadData
        If Me.mData Is Nothing Then
            ' The grid is unbound while FillCustomers loads the table, then bound to a new
            ' DataView over Customers.
            Me.jsgCustomers.SetDataBinding(Nothing, "")
            App.DataManager.FillCustomers(Me.dsAppointmentBook)
            Me.mData = New DataView(Me.dsAppointmentBook.Customers)
            Me.jsgCustomers.SetDataBinding(Me.mData, "")
        End If
    End Sub

    Public Function UpdateData() As Boolean Implements IView.UpdateData
        ' Sends the dataset's customer changes, including rows marked deleted, through the data
        ' manager and returns its success flag.
        Return App.DataManager.UpdateCustomers(Me.dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As Cyrivik.AppointmentBook.AppointmentBook Implements IView.DataSet
        Get
            Return Me.dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete

        Dim row As AppointmentBook.CustomersRow

        ' The id is converted with CStr before the key lookup, and an unknown id is ignored.
        ' Delete only marks the row in the dataset; storage changes when UpdateData runs.
        row = Me.dsAppointmentBook.Customers.FindByCustomerID(CStr(id))
        If Not row Is Nothing Then
            row.Delete()
        End If

    End Sub

    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property


    Public ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements Cyrivik.AppointmentBook.IView.JanusControl
        Get
            ' Returns the grid itself, while ViewControl returns the whole view.
            Return Me.jsgCustomers
        End Get
    End Property

End Class
