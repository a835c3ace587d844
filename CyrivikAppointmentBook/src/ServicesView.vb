Option Explicit On 

Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.CalendarCombo

Partial Public Class ServicesView
    Implements IView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs after InitializeComponent so a saved layout file replaces the designer's default
        ' layouts. If the file is missing or fails to load, the defaults stay.
        LoadSavedLayout()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' the data for this view
    Private mData As DataView
    ReadOnly Property Data() As DataView
        Get
            Return mData
        End Get
    End Property

    Property CurrentView() As String Implements IView.CurrentView
        Get
            Return jsgxServices.CurrentLayout.Key
        End Get
        Set(ByVal Value As String)
            If jsgxServices.CurrentLayout IsNot Nothing Then
                ' Stores the outgoing layout's changes so they come back when the user switches
                ' back to it.
                jsgxServices.CurrentLayout.Update()
            End If

            jsgxServices.CurrentLayout = jsgxServices.FindLayout(Value)
        End Set

    End Property

#Region " GridEX Event Handling "

    ' event handler when current layout has changed
    Private Sub jsgxServices_CurrentLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles jsgxServices.CurrentLayoutChanged
        ' The "Categories" drop-down is defined inside the layout data, so it and the grid are
        ' bound again after every layout switch.
        If Not jsgxServices.CurrentLayout Is Nothing Then
            jsgxServices.DropDowns.Item("Categories").SetDataBinding(dsAppointmentBook, "ServiceCategories")
            jsgxServices.SetDataBinding(mData, "")
        End If
    End Sub

    ' event handler when user double clicks in the GridEX
    Private Sub jsgxServices_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxServices.DoubleClick
        ' Double-clicks on headers, the group-by box or empty space do not open the editor.
        Dim area As GridArea = jsgxServices.HitTest

        ' only edit the service if we double click on the right row
        If area = GridArea.Cell Or area = GridArea.RecordHeader Or area = GridArea.GroupHeader Or area = GridArea.RowDragMark Or area = GridArea.Row Then
            Edit()
        End If
    End Sub

#End Region

    ReadOnly Property GridEX() As Janus.Windows.GridEX.GridEX
        Get
            Return jsgxServices
        End Get
    End Property

    Private Sub SaveLayout()
        Dim path As String = App.GetLayoutDataPath()
        Try

            ' FileMode.Create overwrites any earlier layout file. Errors are swallowed because
            ' this runs while the control is being disposed.
            Using strm As New System.IO.FileStream(path + "\Services.gxl", IO.FileMode.Create)
                jsgxServices.SaveLayoutFile(strm)
                strm.Close()
            End Using
        Catch
        End Try

    End Sub

    Private Sub LoadSavedLayout()
        ' Insert code to load the layout
        Dim path As String = App.GetLayoutDataPath()
        Dim filinfo As New System.IO.FileInfo(path + "\Services.gxl")
        If filinfo.Exists Then
            Try
                If Not jsgxServices.CurrentLayout Is Nothing Then
                    jsgxServices.Update()
                End If
                Using strm As New System.IO.FileStream(filinfo.FullName, IO.FileMode.Open)
                    jsgxServices.LoadLayoutFile(strm)
                    strm.Close()
                End Using
            Catch
            End Try
        End If
    End Sub

    ' returns whether the comtrol is in a state where it can be edited
    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            Try
                Dim row As GridEXRow = jsgxServices.GetRow
                ' Only data records can be edited, not group headers or other row types. A failure
                ' reading the current row also counts as not editable.
                If row.RowType = Janus.Windows.GridEX.RowType.Record Then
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

        ' edit the item in the selected row
        If jsgxServices.DataChanged Then
            ' update child datarows first
            If jsgxServices.UpdateData() = False Then
                Exit Sub   ' NOTE: can't edit the service until current changes to the database are aborted or committed
            End If
        End If

        ' Passes the selected record's DataRowView to the service editor.
        App.DataManager.EditService(CType(jsgxServices.GetRow.DataRow, DataRowView))
    End Sub

    ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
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
        Return jspdServices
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
            ' With no visible layouts, list.Count - 1 is -1 and the array below is declared empty.
            Dim list As New ArrayList
            AddViews(jsgxServices.Layouts, list)

            ' convert arraylist to array of strings
            Dim array(list.Count - 1) As String
            Dim i As Integer
            For i = 0 To list.Count - 1
                array(i) = CStr(list(i))

            Next

            Return array
        End Get

    End Property

    ' adds the layout views defined in this view to the list
    Private Sub AddViews(ByVal layouts As GridEXLayoutCollection, ByVal list As ArrayList)
        Dim layout As GridEXLayout
        ' Layouts tagged NOSHOW are left out, but their children are still walked. The root
        ' "Services" layout is NOSHOW, so the result is "Services List" and "By Category".
        For Each layout In layouts
            If Not layout.Tag = "NOSHOW" Then
                list.Add(layout.Key)
            End If

            ' recurse to children layouts
            AddViews(layout.ChildLayouts, list)
        Next
    End Sub


    Public Sub AddNew() Implements IView.AddNew
        ' add a new item to the view
        If jsgxServices.DataChanged Then
            ' update child datarows first
            If jsgxServices.UpdateData() = False Then
                ' A new service is opened only after pending grid edits have been saved. Passing
                ' Nothing asks for a new service.
                Exit Sub   ' NOTE: can't add a new service until current changes to the database are aborted or committed
            End If
        End If

        App.DataManager.EditService(Nothing)
    End Sub

    ' called when the view needs to make sure its data is loaded.
    Public Sub LoadData() Implements IView.LoadData

        ' ensure services and categories are filled before doing the GridEX databinding
        If mData Is Nothing Then
            ' Only the first call loads anything, because later calls find mData already set. The
            ' grid stays unbound while both tables are filled, and is bound again below.
            jsgxServices.SetDataBinding(Nothing, "")

            App.DataManager.FillServices(dsAppointmentBook)
            App.DataManager.FillServiceCategories(dsAppointmentBook)

            ' create the dataview over the table
            mData = New DataView(dsAppointmentBook.Services)
            jsgxServices.SetDataBinding(mData, "")
        End If
    End Sub

    ' updates the underlying datasource with the changes made to the data.
    ' returns false if databse save failed.
    Public Function UpdateData() As Boolean Implements IView.UpdateData
        ' Returns False when saving to the database fails.
        Return App.DataManager.UpdateServices(dsAppointmentBook)
    End Function

    Public ReadOnly Property DataSet() As AppointmentBook Implements IView.DataSet
        Get
            Return dsAppointmentBook
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        ' CInt fails on an id that can't be converted. An unknown id does nothing. Delete only
        ' marks the row, and the database changes on UpdateData.
        Dim row As AppointmentBook.ServicesRow = dsAppointmentBook.Services.FindByServiceID(CInt(id))
        If Not row Is Nothing Then
            row.Delete()
        End If
    End Sub

    ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return True
        End Get
    End Property

    ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return jsgxServices
        End Get
    End Property

    ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements Cyrivik.AppointmentBook.IView.ViewType
        Get
            Return Cyrivik.AppointmentBook.ViewType.GridEX
        End Get
    End Property
End Class
