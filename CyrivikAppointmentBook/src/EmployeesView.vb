' Shows the employee table in a Janus GridEX grid and serves it to the rest of the application
' through IView. LoadData fills the dataset once through App.DataManager and binds a DataView over
' the Employees table. Each later layout switch rebinds the "ReportsTo" drop-down and the grid to
' that same view. Edit and AddNew first commit pending grid changes, then pass the current
' DataRow, or Nothing for a new employee, to App.DataManager.EditEmployee. Grid layouts are read
' from Employees.gxl in the layout data folder at construction, and SaveLayout writes that same
' file.
Imports System.IO
Imports Janus.Windows.GridEX

''' <summary>
''' Summary of EmployeesView.
''' </summary>
Public Class EmployeesView
    Implements IView

    '
    ' Constructor.
    '
    Public Sub New()
        MyBase.New()

        '
        ' The Windows Forms Designer requires the following call.
        '
        InitializeComponent()
        ' Must come after InitializeComponent, because it reads into jsgxEmployees, which the
        ' designer code creates.
        LoadSavedLayout()

    End Sub 'New

    ''' <summary>
    ''' Stays Nothing until LoadData runs, and that Nothing check is what makes LoadData fill the
    ''' dataset only once.
    ''' </summary>
    Private mData As DataView
    Public ReadOnly Property Data() As DataView
        Get
            Return mData
        End Get
    End Property
    Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
        jsgxEmployees.SetDataBinding(dataSource, dataMember)
    End Sub
    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            Return jsgxEmployees.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            ' Stores the grid's current settings into the outgoing layout before another one is
            ' selected.
            If jsgxEmployees.CurrentLayout IsNot Nothing Then jsgxEmployees.CurrentLayout.Update()
            jsgxEmployees.CurrentLayout = jsgxEmployees.FindLayout(Value)
        End Set
    End Property


    ' Set up column data sources during formatting layout 
    Private Sub jsgxEmployees_CurrentLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxEmployees.CurrentLayoutChanged
        ' Setting CurrentLayout to Nothing also raises this event, and then there is nothing to
        ' bind.
        If jsgxEmployees.CurrentLayout Is Nothing Then Return

        ' The drop-down is bound to the EmployeeList table filled in LoadData. If LoadData has not
        ' run yet, mData is Nothing and the grid is bound to nothing.
        DirectCast(jsgxEmployees.DropDowns("ReportsTo"), GridEX).SetDataBinding(dsAppointmentBook, "EmployeeList")
        jsgxEmployees.SetDataBinding(mData, "")
    End Sub


    ' handler for detecting and handling grid doubleclick 
    Private Sub jsgxEmployees_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxEmployees.DoubleClick
        Dim area As GridArea = jsgxEmployees.HitTest()
        ' Only hits on data areas start an edit, and Edit still checks CanEdit, so a group row hit
        ' does nothing unless the current row is a record.
        If area = GridArea.Cell Or area = GridArea.Row Or area = GridArea.GroupRow Or _
           area = GridArea.Card Or area = GridArea.CardCaption Then
            Edit()
        End If

    End Sub

    Public ReadOnly Property GridEX() As GridEX
        Get
            Return jsgxEmployees
        End Get
    End Property


    Private Sub SaveLayout()
        Dim CyrivikPath As String = App.GetLayoutDataPath()
        Try
            ' FileMode.Create overwrites an existing file. Any I/O error falls into the empty
            ' Catch, so the layout is simply not saved.
            Using oFileStream As New FileStream(CyrivikPath + "\Employees.gxl", FileMode.Create)
                jsgxEmployees.SaveLayoutFile(oFileStream)
                oFileStream.Close()
            End Using
        Catch
        End Try
    End Sub

    Private Sub LoadSavedLayout()
        Dim CyrivikPath As String = App.GetLayoutDataPath()
        Dim oFI As New FileInfo(CyrivikPath + "\Employees.gxl")
        ' Without a saved file, the designer's layouts stay in effect.
        If Not oFI.Exists Then Return
        Try
            If jsgxEmployees.CurrentLayout IsNot Nothing Then jsgxEmployees.Update()
            Using oFileStream As New FileStream(oFI.FullName, FileMode.Open)
                jsgxEmployees.LoadLayoutFile(oFileStream)
                oFileStream.Close()
            End Using
        Catch
        End Try
    End Sub

    ' true when the cell can be edited 
    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            Try
                ' Group and total rows give False. Any exception, for example when no row is
                ' current, also yields False.
                Dim oRow As GridEXRow = jsgxEmployees.GetRow
                If oRow.RowType = RowType.Record Then Return True
                Return False
            Catch
                Return False
            End Try
        End Get
    End Property

    Public Sub Edit() Implements IView.Edit
        If Not CanEdit Then Return

        ' Finish any pending updates 
        If jsgxEmployees.DataChanged Then
            ' If committing the pending change fails, the edit is abandoned and the user stays on
            ' the uncommitted row.
            If Not jsgxEmployees.UpdateData() Then Return
        End If

        ' Allow the user to edit the data 
        App.DataManager.EditEmployee(jsgxEmployees.GetRow.DataRow)
    End Sub

    'returns the control that holds the grids
    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
        Get
            ' Returns the whole user control, whereas JanusControl returns only the grid.
            Return Me
        End Get
    End Property

    Public ReadOnly Property CanPrint() As Boolean Implements IView.CanPrint
        Get
            Return True
        End Get
    End Property

    Public Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements IView.GetPrintDocument
        Return jspdEmployees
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
            Dim list As New ArrayList
            AddViews(jsgxEmployees.Layouts, list)
            ' With an empty list the upper bound is -1, which gives a zero-length array.
            Dim rv(list.Count - 1) As String
            Dim i As Integer
            For i = 0 To list.Count - 1
                rv(i) = CStr(list(i))
            Next
            Return rv
        End Get
    End Property
    Private Sub AddViews(ByVal layouts As GridEXLayoutCollection, ByVal list As ArrayList)
        Dim layout As GridEXLayout
        For Each layout In layouts
            ' A layout tagged "NOSHOW" is left out, but its children are still searched
            ' depth-first, with each parent listed before its children. For example, a "Table"
            ' layout with a "NOSHOW" child "Card" gives {"Table"}. A Tag of Nothing compares
            ' unequal and is listed.
            If layout.Tag <> "NOSHOW" Then
                list.Add(layout.Key)
            End If
            AddViews(layout.ChildLayouts, list)
        Next
    End Sub
    Private Sub jsgxEmployees_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jsgxEmployees.FormattingRow
        ' Card captions are set only outside table view and only for record rows. A row with
        ' LastName "Lee" and FirstName "Sam" gets "Employee: Lee, Sam".
        If jsgxEmployees.View <> Janus.Windows.GridEX.View.TableView AndAlso _
        e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            e.Row.CardCaptionText = "Employee: " & e.Row.Cells("LastName").Text & ", " & e.Row.Cells("FirstName").Text
        End If
    End Sub
    Public Sub AddNew() Implements IView.AddNew
        ' Finish any pending updates 
        If jsgxEmployees.DataChanged Then
            If Not jsgxEmployees.UpdateData() Then Return
        End If

        ' Allow the user to edit the data 
        App.DataManager.EditEmployee(Nothing)
    End Sub

    ' populates the dataset with the data needed to initialize the view 
    Public Sub LoadData() Implements IView.LoadData
        If mData Is Nothing Then
            ' The grid is detached while the tables are filled, then bound to a new view over
            ' Employees.
            jsgxEmployees.SetDataBinding(Nothing, "")
            App.DataManager.FillEmployees(dsAppointmentBook)
            App.DataManager.FillEmployeeList(dsAppointmentBook)
            mData = New DataView(dsAppointmentBook.Employees)
            jsgxEmployees.SetDataBinding(mData, "")
        End If
    End Sub

    ' updates the database after the user has made modifications to the data 
    Public Function UpdateData() As Boolean Implements IView.UpdateData
        ' Sends every pending dataset change to the database, including rows marked by Delete.
        Return App.DataManager.UpdateEmployees(dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        Dim row As AppointmentBook.EmployeesRow
        ' CInt throws for an id that cannot convert to Integer. An unknown id finds no row, so
        ' nothing happens. Deleting only marks the row; the database changes on UpdateData.
        row = dsAppointmentBook.Employees.FindByEmployeeID(CInt(id))
        If row IsNot Nothing Then row.Delete()
    End Sub

    ' true when a new object can be created 
    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property


    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return jsgxEmployees
        End Get
    End Property


    Public ReadOnly Property ViewType() As ViewType Implements IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property
End Class
