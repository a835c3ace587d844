'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Diagnostics.DebuggerStepThrough(),  _
 Global.System.ComponentModel.ToolboxItem(true)>  _
Partial Public Class AppointmentBook
    Inherits Global.System.Data.DataSet
    
    Private tableOrdersExtended As OrdersExtendedDataTable
    
    Private tableOrderDetailsInfo As OrderDetailsInfoDataTable
    
    Private tableSuppliersList As SuppliersListDataTable
    
    Private tableProductsList As ProductsListDataTable
    
    Private tableCategories As CategoriesDataTable
    
    Private tablePaymentMethods As PaymentMethodsDataTable
    
    Private tablePurchaseCategories As PurchaseCategoriesDataTable
    
    Private tableCustomers As CustomersDataTable
    
    Private tableOrders As OrdersDataTable
    
    Private tableOrder_Details As Order_DetailsDataTable
    
    Private tableShippers As ShippersDataTable
    
    Private tableCustomerList As CustomerListDataTable
    
    Private tablePurchases As PurchasesDataTable
    
    Private tablePurchaseDetails As PurchaseDetailsDataTable
    
    Private tableDiscounts As DiscountsDataTable
    
    Private tablePostcodeList As PostcodeListDataTable
    
    Private tablePostcodes As PostcodesDataTable
    
    Private tableBusiness As BusinessDataTable
    
    Private tableSuppliers As SuppliersDataTable
    
    Private tableEmployees As EmployeesDataTable
    
    Private tableEmployeeList As EmployeeListDataTable
    
    Private tableProductList As ProductListDataTable
    
    Private tableServiceSales As ServiceSalesDataTable
    
    Private tableProductSales As ProductSalesDataTable
    
    Private tableServiceList As ServiceListDataTable
    
    Private tableProducts As ProductsDataTable
    
    Private tableProductCategories As ProductCategoriesDataTable
    
    Private tableCustomerHistory As CustomerHistoryDataTable
    
    Private tableServices As ServicesDataTable
    
    Private tableServiceCategories As ServiceCategoriesDataTable
    
    Private tableAppointments As AppointmentsDataTable
    
    Private relationPurchasesPurchaseDetails As Global.System.Data.DataRelation
    
    Private relationCustomersPurchases As Global.System.Data.DataRelation
    
    Private relationOrdersOrderDetails As Global.System.Data.DataRelation
    
    Private relationCustomersOrders As Global.System.Data.DataRelation
    
    Public Sub New()
        MyBase.New
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Not (strSchema) Is Nothing) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)) With {.XmlResolver = Nothing})
            If (Not (ds.Tables("OrdersExtended")) Is Nothing) Then
                Me.Tables.Add(New OrdersExtendedDataTable(ds.Tables("OrdersExtended")))
            End If
            If (Not (ds.Tables("OrderDetailsInfo")) Is Nothing) Then
                Me.Tables.Add(New OrderDetailsInfoDataTable(ds.Tables("OrderDetailsInfo")))
            End If
            If (Not (ds.Tables("SuppliersList")) Is Nothing) Then
                Me.Tables.Add(New SuppliersListDataTable(ds.Tables("SuppliersList")))
            End If
            If (Not (ds.Tables("ProductsList")) Is Nothing) Then
                Me.Tables.Add(New ProductsListDataTable(ds.Tables("ProductsList")))
            End If
            If (Not (ds.Tables("Categories")) Is Nothing) Then
                Me.Tables.Add(New CategoriesDataTable(ds.Tables("Categories")))
            End If
            If (Not (ds.Tables("PaymentMethods")) Is Nothing) Then
                Me.Tables.Add(New PaymentMethodsDataTable(ds.Tables("PaymentMethods")))
            End If
            If (Not (ds.Tables("PurchaseCategories")) Is Nothing) Then
                Me.Tables.Add(New PurchaseCategoriesDataTable(ds.Tables("PurchaseCategories")))
            End If
            If (Not (ds.Tables("Customers")) Is Nothing) Then
                Me.Tables.Add(New CustomersDataTable(ds.Tables("Customers")))
            End If
            If (Not (ds.Tables("Orders")) Is Nothing) Then
                Me.Tables.Add(New OrdersDataTable(ds.Tables("Orders")))
            End If
            If (Not (ds.Tables("Order Details")) Is Nothing) Then
                Me.Tables.Add(New Order_DetailsDataTable(ds.Tables("Order Details")))
            End If
            If (Not (ds.Tables("Shippers")) Is Nothing) Then
                Me.Tables.Add(New ShippersDataTable(ds.Tables("Shippers")))
            End If
            If (Not (ds.Tables("CustomerList")) Is Nothing) Then
                Me.Tables.Add(New CustomerListDataTable(ds.Tables("CustomerList")))
            End If
            If (Not (ds.Tables("Purchases")) Is Nothing) Then
                Me.Tables.Add(New PurchasesDataTable(ds.Tables("Purchases")))
            End If
            If (Not (ds.Tables("PurchaseDetails")) Is Nothing) Then
                Me.Tables.Add(New PurchaseDetailsDataTable(ds.Tables("PurchaseDetails")))
            End If
            If (Not (ds.Tables("Discounts")) Is Nothing) Then
                Me.Tables.Add(New DiscountsDataTable(ds.Tables("Discounts")))
            End If
            If (Not (ds.Tables("PostcodeList")) Is Nothing) Then
                Me.Tables.Add(New PostcodeListDataTable(ds.Tables("PostcodeList")))
            End If
            If (Not (ds.Tables("Postcodes")) Is Nothing) Then
                Me.Tables.Add(New PostcodesDataTable(ds.Tables("Postcodes")))
            End If
            If (Not (ds.Tables("Business")) Is Nothing) Then
                Me.Tables.Add(New BusinessDataTable(ds.Tables("Business")))
            End If
            If (Not (ds.Tables("Suppliers")) Is Nothing) Then
                Me.Tables.Add(New SuppliersDataTable(ds.Tables("Suppliers")))
            End If
            If (Not (ds.Tables("Employees")) Is Nothing) Then
                Me.Tables.Add(New EmployeesDataTable(ds.Tables("Employees")))
            End If
            If (Not (ds.Tables("EmployeeList")) Is Nothing) Then
                Me.Tables.Add(New EmployeeListDataTable(ds.Tables("EmployeeList")))
            End If
            If (Not (ds.Tables("ProductList")) Is Nothing) Then
                Me.Tables.Add(New ProductListDataTable(ds.Tables("ProductList")))
            End If
            If (Not (ds.Tables("ServiceSales")) Is Nothing) Then
                Me.Tables.Add(New ServiceSalesDataTable(ds.Tables("ServiceSales")))
            End If
            If (Not (ds.Tables("ProductSales")) Is Nothing) Then
                Me.Tables.Add(New ProductSalesDataTable(ds.Tables("ProductSales")))
            End If
            If (Not (ds.Tables("ServiceList")) Is Nothing) Then
                Me.Tables.Add(New ServiceListDataTable(ds.Tables("ServiceList")))
            End If
            If (Not (ds.Tables("Products")) Is Nothing) Then
                Me.Tables.Add(New ProductsDataTable(ds.Tables("Products")))
            End If
            If (Not (ds.Tables("ProductCategories")) Is Nothing) Then
                Me.Tables.Add(New ProductCategoriesDataTable(ds.Tables("ProductCategories")))
            End If
            If (Not (ds.Tables("CustomerHistory")) Is Nothing) Then
                Me.Tables.Add(New CustomerHistoryDataTable(ds.Tables("CustomerHistory")))
            End If
            If (Not (ds.Tables("Services")) Is Nothing) Then
                Me.Tables.Add(New ServicesDataTable(ds.Tables("Services")))
            End If
            If (Not (ds.Tables("ServiceCategories")) Is Nothing) Then
                Me.Tables.Add(New ServiceCategoriesDataTable(ds.Tables("ServiceCategories")))
            End If
            If (Not (ds.Tables("Appointments")) Is Nothing) Then
                Me.Tables.Add(New AppointmentsDataTable(ds.Tables("Appointments")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.InitClass
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrdersExtended() As OrdersExtendedDataTable
        Get
            Return Me.tableOrdersExtended
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property OrderDetailsInfo() As OrderDetailsInfoDataTable
        Get
            Return Me.tableOrderDetailsInfo
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SuppliersList() As SuppliersListDataTable
        Get
            Return Me.tableSuppliersList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductsList() As ProductsListDataTable
        Get
            Return Me.tableProductsList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Categories() As CategoriesDataTable
        Get
            Return Me.tableCategories
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PaymentMethods() As PaymentMethodsDataTable
        Get
            Return Me.tablePaymentMethods
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurchaseCategories() As PurchaseCategoriesDataTable
        Get
            Return Me.tablePurchaseCategories
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Customers() As CustomersDataTable
        Get
            Return Me.tableCustomers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Orders() As OrdersDataTable
        Get
            Return Me.tableOrders
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Order_Details() As Order_DetailsDataTable
        Get
            Return Me.tableOrder_Details
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Shippers() As ShippersDataTable
        Get
            Return Me.tableShippers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CustomerList() As CustomerListDataTable
        Get
            Return Me.tableCustomerList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Purchases() As PurchasesDataTable
        Get
            Return Me.tablePurchases
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PurchaseDetails() As PurchaseDetailsDataTable
        Get
            Return Me.tablePurchaseDetails
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Discounts() As DiscountsDataTable
        Get
            Return Me.tableDiscounts
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property PostcodeList() As PostcodeListDataTable
        Get
            Return Me.tablePostcodeList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Postcodes() As PostcodesDataTable
        Get
            Return Me.tablePostcodes
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Business() As BusinessDataTable
        Get
            Return Me.tableBusiness
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Suppliers() As SuppliersDataTable
        Get
            Return Me.tableSuppliers
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Employees() As EmployeesDataTable
        Get
            Return Me.tableEmployees
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property EmployeeList() As EmployeeListDataTable
        Get
            Return Me.tableEmployeeList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductList() As ProductListDataTable
        Get
            Return Me.tableProductList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiceSales() As ServiceSalesDataTable
        Get
            Return Me.tableServiceSales
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductSales() As ProductSalesDataTable
        Get
            Return Me.tableProductSales
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiceList() As ServiceListDataTable
        Get
            Return Me.tableServiceList
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Products() As ProductsDataTable
        Get
            Return Me.tableProducts
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ProductCategories() As ProductCategoriesDataTable
        Get
            Return Me.tableProductCategories
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CustomerHistory() As CustomerHistoryDataTable
        Get
            Return Me.tableCustomerHistory
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Services() As ServicesDataTable
        Get
            Return Me.tableServices
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ServiceCategories() As ServiceCategoriesDataTable
        Get
            Return Me.tableServiceCategories
        End Get
    End Property
    
    <Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Appointments() As AppointmentsDataTable
        Get
            Return Me.tableAppointments
        End Get
    End Property
    
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As AppointmentBook = CType(MyBase.Clone,AppointmentBook)
        cln.InitVars
        Return cln
    End Function
    
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        Me.Reset
        Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
        ds.ReadXml(reader)
        If (Not (ds.Tables("OrdersExtended")) Is Nothing) Then
            Me.Tables.Add(New OrdersExtendedDataTable(ds.Tables("OrdersExtended")))
        End If
        If (Not (ds.Tables("OrderDetailsInfo")) Is Nothing) Then
            Me.Tables.Add(New OrderDetailsInfoDataTable(ds.Tables("OrderDetailsInfo")))
        End If
        If (Not (ds.Tables("SuppliersList")) Is Nothing) Then
            Me.Tables.Add(New SuppliersListDataTable(ds.Tables("SuppliersList")))
        End If
        If (Not (ds.Tables("ProductsList")) Is Nothing) Then
            Me.Tables.Add(New ProductsListDataTable(ds.Tables("ProductsList")))
        End If
        If (Not (ds.Tables("Categories")) Is Nothing) Then
            Me.Tables.Add(New CategoriesDataTable(ds.Tables("Categories")))
        End If
        If (Not (ds.Tables("PaymentMethods")) Is Nothing) Then
            Me.Tables.Add(New PaymentMethodsDataTable(ds.Tables("PaymentMethods")))
        End If
        If (Not (ds.Tables("PurchaseCategories")) Is Nothing) Then
            Me.Tables.Add(New PurchaseCategoriesDataTable(ds.Tables("PurchaseCategories")))
        End If
        If (Not (ds.Tables("Customers")) Is Nothing) Then
            Me.Tables.Add(New CustomersDataTable(ds.Tables("Customers")))
        End If
        If (Not (ds.Tables("Orders")) Is Nothing) Then
            Me.Tables.Add(New OrdersDataTable(ds.Tables("Orders")))
        End If
        If (Not (ds.Tables("Order Details")) Is Nothing) Then
            Me.Tables.Add(New Order_DetailsDataTable(ds.Tables("Order Details")))
        End If
        If (Not (ds.Tables("Shippers")) Is Nothing) Then
            Me.Tables.Add(New ShippersDataTable(ds.Tables("Shippers")))
        End If
        If (Not (ds.Tables("CustomerList")) Is Nothing) Then
            Me.Tables.Add(New CustomerListDataTable(ds.Tables("CustomerList")))
        End If
        If (Not (ds.Tables("Purchases")) Is Nothing) Then
            Me.Tables.Add(New PurchasesDataTable(ds.Tables("Purchases")))
        End If
        If (Not (ds.Tables("PurchaseDetails")) Is Nothing) Then
            Me.Tables.Add(New PurchaseDetailsDataTable(ds.Tables("PurchaseDetails")))
        End If
        If (Not (ds.Tables("Discounts")) Is Nothing) Then
            Me.Tables.Add(New DiscountsDataTable(ds.Tables("Discounts")))
        End If
        If (Not (ds.Tables("PostcodeList")) Is Nothing) Then
            Me.Tables.Add(New PostcodeListDataTable(ds.Tables("PostcodeList")))
        End If
        If (Not (ds.Tables("Postcodes")) Is Nothing) Then
            Me.Tables.Add(New PostcodesDataTable(ds.Tables("Postcodes")))
        End If
        If (Not (ds.Tables("Business")) Is Nothing) Then
            Me.Tables.Add(New BusinessDataTable(ds.Tables("Business")))
        End If
        If (Not (ds.Tables("Suppliers")) Is Nothing) Then
            Me.Tables.Add(New SuppliersDataTable(ds.Tables("Suppliers")))
        End If
        If (Not (ds.Tables("Employees")) Is Nothing) Then
            Me.Tables.Add(New EmployeesDataTable(ds.Tables("Employees")))
        End If
        If (Not (ds.Tables("EmployeeList")) Is Nothing) Then
            Me.Tables.Add(New EmployeeListDataTable(ds.Tables("EmployeeList")))
        End If
        If (Not (ds.Tables("ProductList")) Is Nothing) Then
            Me.Tables.Add(New ProductListDataTable(ds.Tables("ProductList")))
        End If
        If (Not (ds.Tables("ServiceSales")) Is Nothing) Then
            Me.Tables.Add(New ServiceSalesDataTable(ds.Tables("ServiceSales")))
        End If
        If (Not (ds.Tables("ProductSales")) Is Nothing) Then
            Me.Tables.Add(New ProductSalesDataTable(ds.Tables("ProductSales")))
        End If
        If (Not (ds.Tables("ServiceList")) Is Nothing) Then
            Me.Tables.Add(New ServiceListDataTable(ds.Tables("ServiceList")))
        End If
        If (Not (ds.Tables("Products")) Is Nothing) Then
            Me.Tables.Add(New ProductsDataTable(ds.Tables("Products")))
        End If
        If (Not (ds.Tables("ProductCategories")) Is Nothing) Then
            Me.Tables.Add(New ProductCategoriesDataTable(ds.Tables("ProductCategories")))
        End If
        If (Not (ds.Tables("CustomerHistory")) Is Nothing) Then
            Me.Tables.Add(New CustomerHistoryDataTable(ds.Tables("CustomerHistory")))
        End If
        If (Not (ds.Tables("Services")) Is Nothing) Then
            Me.Tables.Add(New ServicesDataTable(ds.Tables("Services")))
        End If
        If (Not (ds.Tables("ServiceCategories")) Is Nothing) Then
            Me.Tables.Add(New ServiceCategoriesDataTable(ds.Tables("ServiceCategories")))
        End If
        If (Not (ds.Tables("Appointments")) Is Nothing) Then
            Me.Tables.Add(New AppointmentsDataTable(ds.Tables("Appointments")))
        End If
        Me.DataSetName = ds.DataSetName
        Me.Prefix = ds.Prefix
        Me.Namespace = ds.Namespace
        Me.Locale = ds.Locale
        Me.CaseSensitive = ds.CaseSensitive
        Me.EnforceConstraints = ds.EnforceConstraints
        Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
        Me.InitVars
    End Sub
    
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    Friend Sub InitVars()
        Me.tableOrdersExtended = CType(Me.Tables("OrdersExtended"),OrdersExtendedDataTable)
        If (Not (Me.tableOrdersExtended) Is Nothing) Then
            Me.tableOrdersExtended.InitVars
        End If
        Me.tableOrderDetailsInfo = CType(Me.Tables("OrderDetailsInfo"),OrderDetailsInfoDataTable)
        If (Not (Me.tableOrderDetailsInfo) Is Nothing) Then
            Me.tableOrderDetailsInfo.InitVars
        End If
        Me.tableSuppliersList = CType(Me.Tables("SuppliersList"),SuppliersListDataTable)
        If (Not (Me.tableSuppliersList) Is Nothing) Then
            Me.tableSuppliersList.InitVars
        End If
        Me.tableProductsList = CType(Me.Tables("ProductsList"),ProductsListDataTable)
        If (Not (Me.tableProductsList) Is Nothing) Then
            Me.tableProductsList.InitVars
        End If
        Me.tableCategories = CType(Me.Tables("Categories"),CategoriesDataTable)
        If (Not (Me.tableCategories) Is Nothing) Then
            Me.tableCategories.InitVars
        End If
        Me.tablePaymentMethods = CType(Me.Tables("PaymentMethods"),PaymentMethodsDataTable)
        If (Not (Me.tablePaymentMethods) Is Nothing) Then
            Me.tablePaymentMethods.InitVars
        End If
        Me.tablePurchaseCategories = CType(Me.Tables("PurchaseCategories"),PurchaseCategoriesDataTable)
        If (Not (Me.tablePurchaseCategories) Is Nothing) Then
            Me.tablePurchaseCategories.InitVars
        End If
        Me.tableCustomers = CType(Me.Tables("Customers"),CustomersDataTable)
        If (Not (Me.tableCustomers) Is Nothing) Then
            Me.tableCustomers.InitVars
        End If
        Me.tableOrders = CType(Me.Tables("Orders"),OrdersDataTable)
        If (Not (Me.tableOrders) Is Nothing) Then
            Me.tableOrders.InitVars
        End If
        Me.tableOrder_Details = CType(Me.Tables("Order Details"),Order_DetailsDataTable)
        If (Not (Me.tableOrder_Details) Is Nothing) Then
            Me.tableOrder_Details.InitVars
        End If
        Me.tableShippers = CType(Me.Tables("Shippers"),ShippersDataTable)
        If (Not (Me.tableShippers) Is Nothing) Then
            Me.tableShippers.InitVars
        End If
        Me.tableCustomerList = CType(Me.Tables("CustomerList"),CustomerListDataTable)
        If (Not (Me.tableCustomerList) Is Nothing) Then
            Me.tableCustomerList.InitVars
        End If
        Me.tablePurchases = CType(Me.Tables("Purchases"),PurchasesDataTable)
        If (Not (Me.tablePurchases) Is Nothing) Then
            Me.tablePurchases.InitVars
        End If
        Me.tablePurchaseDetails = CType(Me.Tables("PurchaseDetails"),PurchaseDetailsDataTable)
        If (Not (Me.tablePurchaseDetails) Is Nothing) Then
            Me.tablePurchaseDetails.InitVars
        End If
        Me.tableDiscounts = CType(Me.Tables("Discounts"),DiscountsDataTable)
        If (Not (Me.tableDiscounts) Is Nothing) Then
            Me.tableDiscounts.InitVars
        End If
        Me.tablePostcodeList = CType(Me.Tables("PostcodeList"),PostcodeListDataTable)
        If (Not (Me.tablePostcodeList) Is Nothing) Then
            Me.tablePostcodeList.InitVars
        End If
        Me.tablePostcodes = CType(Me.Tables("Postcodes"),PostcodesDataTable)
        If (Not (Me.tablePostcodes) Is Nothing) Then
            Me.tablePostcodes.InitVars
        End If
        Me.tableBusiness = CType(Me.Tables("Business"),BusinessDataTable)
        If (Not (Me.tableBusiness) Is Nothing) Then
            Me.tableBusiness.InitVars
        End If
        Me.tableSuppliers = CType(Me.Tables("Suppliers"),SuppliersDataTable)
        If (Not (Me.tableSuppliers) Is Nothing) Then
            Me.tableSuppliers.InitVars
        End If
        Me.tableEmployees = CType(Me.Tables("Employees"),EmployeesDataTable)
        If (Not (Me.tableEmployees) Is Nothing) Then
            Me.tableEmployees.InitVars
        End If
        Me.tableEmployeeList = CType(Me.Tables("EmployeeList"),EmployeeListDataTable)
        If (Not (Me.tableEmployeeList) Is Nothing) Then
            Me.tableEmployeeList.InitVars
        End If
        Me.tableProductList = CType(Me.Tables("ProductList"),ProductListDataTable)
        If (Not (Me.tableProductList) Is Nothing) Then
            Me.tableProductList.InitVars
        End If
        Me.tableServiceSales = CType(Me.Tables("ServiceSales"),ServiceSalesDataTable)
        If (Not (Me.tableServiceSales) Is Nothing) Then
            Me.tableServiceSales.InitVars
        End If
        Me.tableProductSales = CType(Me.Tables("ProductSales"),ProductSalesDataTable)
        If (Not (Me.tableProductSales) Is Nothing) Then
            Me.tableProductSales.InitVars
        End If
        Me.tableServiceList = CType(Me.Tables("ServiceList"),ServiceListDataTable)
        If (Not (Me.tableServiceList) Is Nothing) Then
            Me.tableServiceList.InitVars
        End If
        Me.tableProducts = CType(Me.Tables("Products"),ProductsDataTable)
        If (Not (Me.tableProducts) Is Nothing) Then
            Me.tableProducts.InitVars
        End If
        Me.tableProductCategories = CType(Me.Tables("ProductCategories"),ProductCategoriesDataTable)
        If (Not (Me.tableProductCategories) Is Nothing) Then
            Me.tableProductCategories.InitVars
        End If
        Me.tableCustomerHistory = CType(Me.Tables("CustomerHistory"),CustomerHistoryDataTable)
        If (Not (Me.tableCustomerHistory) Is Nothing) Then
            Me.tableCustomerHistory.InitVars
        End If
        Me.tableServices = CType(Me.Tables("Services"),ServicesDataTable)
        If (Not (Me.tableServices) Is Nothing) Then
            Me.tableServices.InitVars
        End If
        Me.tableServiceCategories = CType(Me.Tables("ServiceCategories"),ServiceCategoriesDataTable)
        If (Not (Me.tableServiceCategories) Is Nothing) Then
            Me.tableServiceCategories.InitVars
        End If
        Me.tableAppointments = CType(Me.Tables("Appointments"),AppointmentsDataTable)
        If (Not (Me.tableAppointments) Is Nothing) Then
            Me.tableAppointments.InitVars
        End If
        Me.relationPurchasesPurchaseDetails = Me.Relations("PurchasesPurchaseDetails")
        Me.relationCustomersPurchases = Me.Relations("CustomersPurchases")
        Me.relationOrdersOrderDetails = Me.Relations("OrdersOrderDetails")
        Me.relationCustomersOrders = Me.Relations("CustomersOrders")
    End Sub
    
End Class
