''' <summary>
''' Defines what each view supplies: flags for whether adding, editing and printing apply, optional
''' named sub-views selected through CurrentView, its display control, and methods to load, add,
''' edit, delete and save appointment book data.
''' </summary>
Public Interface IView
    ReadOnly Property CanAdd() As Boolean
    ReadOnly Property CanEdit() As Boolean
    ReadOnly Property CanPrint() As Boolean
    ReadOnly Property HasDefinedViews() As Boolean
    ReadOnly Property DefinedViews() As String()
    Property CurrentView() As String
    ReadOnly Property ViewControl() As Control
    Sub Edit()
    Sub AddNew()
    Sub LoadData()
    ''' <summary>
    ''' The key is typed Object, so an implementer can take whatever key type its data uses.
    ''' </summary>
    Sub Delete(ByVal id As Object)
    Function UpdateData() As Boolean
    Function GetPrintDocument() As Printing.PrintDocument
    Function GetGridEXHandler() As GridEXHandler
    ReadOnly Property DataSet() As AppointmentBook
    ReadOnly Property ViewType() As ViewType
    ReadOnly Property JanusControl() As Control
End Interface

Public Enum ViewType
    GridEX
    Schedule
    TimeLine
    Reports
    Other
End Enum

''' <summary>
''' Members are numbered by declaration order from zero, so Home is 0, Sale is 4 and Service is 12.
''' </summary>
Public Enum CatalogType As Integer
    Home
    CatalogGroup1
    Schedule
    TimeLine
    Sale
    Report
    CatalogGroup2
    Customer
    Supplier
    Employee
    Product
    Order
    Service
End Enum

Public Enum CatalogFeature
    AddNew
    GetDataView
    RightPanelControl
End Enum
