Option Strict On

''' <summary>
''' Shared application state: the main window, the connection string, the one DataManager and the
''' catalog tree. Also the entry point.
''' </summary>
Public Module App

    Public MainForm As frmMain
    Public DataManager As AppointmentBookDataManager
    Public ConnectionString As String
    Public RootCatalog As CatalogNode

    ' The folder of the program's assembly, where its database, schema script and Reports.xml lie.
    Private ReadOnly ProgramFolder As String = IO.Path.GetDirectoryName(GetType(App).Assembly.Location)

    <STAThread()> _
    Public Sub Main()
        Application.Run(New frmMain)
    End Sub

    ''' <summary>
    ''' Runs in frmMain's constructor before its InitializeComponent, so it must not touch the
    ''' form's controls. The connection string is set before the DataManager reads it.
    ''' </summary>
    Public Sub InitializeApp(ByVal form As frmMain)
        MainForm = form
        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ProgramFolder & "\AppointmentBook.mdb"
        DataManager = New AppointmentBookDataManager
        RootCatalog = New CatalogNode("Home", "Home", frmMain.siAppointmentBook, CatalogType.Home, _
            New CatalogNode("Task Views", "Group1", frmMain.siFolder, CatalogType.CatalogGroup1, _
                New CatalogNode("Schedule", "Schedule", frmMain.siSchedule, CatalogType.Schedule), _
                New CatalogNode("Timeline", "Timeline", frmMain.siTimeline, CatalogType.TimeLine), _
                New CatalogNode("Sales", "Sales", frmMain.siSale, CatalogType.Sale), _
                New CatalogNode("Reports", "Reports", frmMain.siReport, CatalogType.Report)), _
            New CatalogNode("Data Views", "Group2", frmMain.siFolder, CatalogType.CatalogGroup2, _
                New CatalogNode("Customers", "Customers1", frmMain.siCustomer, CatalogType.Customer), _
                New CatalogNode("Employees", "Employees1", frmMain.siEmployee, CatalogType.Employee), _
                New CatalogNode("Suppliers", "Suppliers1", frmMain.siSupplier, CatalogType.Supplier), _
                New CatalogNode("Products", "Products1", frmMain.siProduct, CatalogType.Product), _
                New CatalogNode("Orders", "Orders1", frmMain.siOrder, CatalogType.Order), _
                New CatalogNode("Services", "Services1", frmMain.siService, CatalogType.Service)))
    End Sub

    ''' <summary>
    ''' The folder of the saved view layouts (*.gxl) and Reports.xml: the program's folder, without
    ''' a trailing separator.
    ''' </summary>
    Public Function GetLayoutDataPath() As String
        Return ProgramFolder
    End Function

End Module
