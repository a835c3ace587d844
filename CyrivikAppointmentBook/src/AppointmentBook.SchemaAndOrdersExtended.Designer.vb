Partial Public Class AppointmentBook
    Inherits DataSet

    Private Sub InitClass()
        Me.DataSetName = "AppointmentBook"
        Me.Prefix = ""
        Me.Namespace = "http://www.tempuri.org/AppointmentBook.xsd"
        Me.Locale = New System.Globalization.CultureInfo("en-AU")
        Me.CaseSensitive = False
        Me.EnforceConstraints = True
        Me.tableOrdersExtended = New OrdersExtendedDataTable()
        Me.Tables.Add(Me.tableOrdersExtended)
        Me.tableOrderDetailsInfo = New OrderDetailsInfoDataTable()
        Me.Tables.Add(Me.tableOrderDetailsInfo)
        Me.tableSuppliersList = New SuppliersListDataTable()
        Me.Tables.Add(Me.tableSuppliersList)
        Me.tableProductsList = New ProductsListDataTable()
        Me.Tables.Add(Me.tableProductsList)
        Me.tableCategories = New CategoriesDataTable()
        Me.Tables.Add(Me.tableCategories)
        Me.tablePaymentMethods = New PaymentMethodsDataTable()
        Me.Tables.Add(Me.tablePaymentMethods)
        Me.tablePurchaseCategories = New PurchaseCategoriesDataTable()
        Me.Tables.Add(Me.tablePurchaseCategories)
        Me.tableCustomers = New CustomersDataTable()
        Me.Tables.Add(Me.tableCustomers)
        Me.tableOrders = New OrdersDataTable()
        Me.Tables.Add(Me.tableOrders)
        Me.tableOrder_Details = New Order_DetailsDataTable()
        Me.Tables.Add(Me.tableOrder_Details)
        Me.tableShippers = New ShippersDataTable()
        Me.Tables.Add(Me.tableShippers)
        Me.tableCustomerList = New CustomerListDataTable()
        Me.Tables.Add(Me.tableCustomerList)
        Me.tablePurchases = New PurchasesDataTable()
        Me.Tables.Add(Me.tablePurchases)
        Me.tablePurchaseDetails = New PurchaseDetailsDataTable()
        Me.Tables.Add(Me.tablePurchaseDetails)
        Me.tableDiscounts = New DiscountsDataTable()
        Me.Tables.Add(Me.tableDiscounts)
        Me.tablePostcodeList = New PostcodeListDataTable()
        Me.Tables.Add(Me.tablePostcodeList)
        Me.tablePostcodes = New PostcodesDataTable()
        Me.Tables.Add(Me.tablePostcodes)
        Me.tableBusiness = New BusinessDataTable()
        Me.Tables.Add(Me.tableBusiness)
        Me.tableSuppliers = New SuppliersDataTable()
        Me.Tables.Add(Me.tableSuppliers)
        Me.tableEmployees = New EmployeesDataTable()
        Me.Tables.Add(Me.tableEmployees)
        Me.tableEmployeeList = New EmployeeListDataTable()
        Me.Tables.Add(Me.tableEmployeeList)
        Me.tableProductList = New ProductListDataTable()
        Me.Tables.Add(Me.tableProductList)
        Me.tableServiceSales = New ServiceSalesDataTable()
        Me.Tables.Add(Me.tableServiceSales)
        Me.tableProductSales = New ProductSalesDataTable()
        Me.Tables.Add(Me.tableProductSales)
        Me.tableServiceList = New ServiceListDataTable()
        Me.Tables.Add(Me.tableServiceList)
        Me.tableProducts = New ProductsDataTable()
        Me.Tables.Add(Me.tableProducts)
        Me.tableProductCategories = New ProductCategoriesDataTable()
        Me.Tables.Add(Me.tableProductCategories)
        Me.tableCustomerHistory = New CustomerHistoryDataTable()
        Me.Tables.Add(Me.tableCustomerHistory)
        Me.tableServices = New ServicesDataTable()
        Me.Tables.Add(Me.tableServices)
        Me.tableServiceCategories = New ServiceCategoriesDataTable()
        Me.Tables.Add(Me.tableServiceCategories)
        Me.tableAppointments = New AppointmentsDataTable()
        Me.Tables.Add(Me.tableAppointments)
        Dim fkc As ForeignKeyConstraint
        fkc = New ForeignKeyConstraint("CustomersOrders", New DataColumn() {Me.tableCustomers.CustomerIDColumn}, New DataColumn() {Me.tableOrders.CustomerIDColumn})
        Me.tableOrders.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New ForeignKeyConstraint("OrdersOrderDetails", New DataColumn() {Me.tableOrders.OrderIDColumn}, New DataColumn() {Me.tableOrder_Details.OrderIDColumn})
        Me.tableOrder_Details.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New ForeignKeyConstraint("CustomersPurchases", New DataColumn() {Me.tableCustomers.CustomerIDColumn}, New DataColumn() {Me.tablePurchases.CustomerIDColumn})
        Me.tablePurchases.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        fkc = New ForeignKeyConstraint("PurchasesPurchaseDetails", New DataColumn() {Me.tablePurchases.PurchaseIDColumn}, New DataColumn() {Me.tablePurchaseDetails.PurchaseIDColumn})
        Me.tablePurchaseDetails.Constraints.Add(fkc)
        fkc.AcceptRejectRule = System.Data.AcceptRejectRule.None
        fkc.DeleteRule = System.Data.Rule.Cascade
        fkc.UpdateRule = System.Data.Rule.Cascade
        'relation PurchasesPurchaseDetails
        Me.relationPurchasesPurchaseDetails = New DataRelation("PurchasesPurchaseDetails", New DataColumn() {Me.tablePurchases.PurchaseIDColumn}, New DataColumn() {Me.tablePurchaseDetails.PurchaseIDColumn}, False)
        Me.Relations.Add(Me.relationPurchasesPurchaseDetails)
        'relation CustomersPurchases
        Me.relationCustomersPurchases = New DataRelation("CustomersPurchases", New DataColumn() {Me.tableCustomers.CustomerIDColumn}, New DataColumn() {Me.tablePurchases.CustomerIDColumn}, False)
        Me.Relations.Add(Me.relationCustomersPurchases)
        'relation OrdersOrderDetails
        Me.relationOrdersOrderDetails = New DataRelation("OrdersOrderDetails", New DataColumn() {Me.tableOrders.OrderIDColumn}, New DataColumn() {Me.tableOrder_Details.OrderIDColumn}, False)
        Me.Relations.Add(Me.relationOrdersOrderDetails)
        'relation CustomersOrders
        Me.relationCustomersOrders = New DataRelation("CustomersOrders", New DataColumn() {Me.tableCustomers.CustomerIDColumn}, New DataColumn() {Me.tableOrders.CustomerIDColumn}, False)
        Me.Relations.Add(Me.relationCustomersOrders)
    End Sub

    Private Function ShouldSerializeOrdersExtended() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeOrderDetailsInfo() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeSuppliersList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeProductsList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeCategories() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePaymentMethods() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePurchaseCategories() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeCustomers() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeOrders() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeOrder_Details() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeShippers() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeCustomerList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePurchases() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePurchaseDetails() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeDiscounts() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePostcodeList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializePostcodes() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeBusiness() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeSuppliers() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeEmployees() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeEmployeeList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeProductList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeServiceSales() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeProductSales() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeServiceList() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeProducts() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeProductCategories() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeCustomerHistory() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeServices() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeServiceCategories() As Boolean
        Return False
    End Function

    Private Function ShouldSerializeAppointments() As Boolean
        Return False
    End Function

    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> Public Class OrdersExtendedDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnCustomerID As DataColumn
        Private columnEmployee As DataColumn

        Private columnOrderDate As DataColumn

        Private columnOrderID As DataColumn
        Private columnPaid As DataColumn

        Private columnShipVia As DataColumn

        Private columnAmount As DataColumn
        Public Event OrdersExtendedRowDeleted As OrdersExtendedRowChangeEventHandler
        Public Event OrdersExtendedRowChanged As OrdersExtendedRowChangeEventHandler
        Public Event OrdersExtendedRowChanging As OrdersExtendedRowChangeEventHandler
        Public Event OrdersExtendedRowDeleting As OrdersExtendedRowChangeEventHandler

        Friend Sub New()
            MyBase.New("OrdersExtended")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        <System.ComponentModel.Browsable(False)> Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property CustomerIDColumn() As DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property

        Friend ReadOnly Property EmployeeColumn() As DataColumn
            Get
                Return Me.columnEmployee
            End Get
        End Property

        Friend ReadOnly Property OrderDateColumn() As DataColumn
            Get
                Return Me.columnOrderDate
            End Get
        End Property

        Friend ReadOnly Property OrderIDColumn() As DataColumn
            Get
                Return Me.columnOrderID
            End Get
        End Property

        Friend ReadOnly Property PaidColumn() As DataColumn
            Get
                Return Me.columnPaid
            End Get
        End Property

        Friend ReadOnly Property ShipViaColumn() As DataColumn
            Get
                Return Me.columnShipVia
            End Get
        End Property

        Friend ReadOnly Property AmountColumn() As DataColumn
            Get
                Return Me.columnAmount
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As OrdersExtendedRow
            Get
                Return CType(Me.Rows(index), OrdersExtendedRow)
            End Get
        End Property

        Public Overloads Sub AddOrdersExtendedRow(ByVal row As OrdersExtendedRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddOrdersExtendedRow(ByVal CustomerID As String, ByVal Employee As String, ByVal OrderDate As Date, ByVal Paid As Boolean, ByVal ShipVia As String, ByVal Amount As Decimal) As OrdersExtendedRow
            Dim rowOrdersExtendedRow As OrdersExtendedRow = CType(Me.NewRow, OrdersExtendedRow)
            rowOrdersExtendedRow.ItemArray = New Object() {CustomerID, Employee, OrderDate, Nothing, Paid, ShipVia, Amount}
            Me.Rows.Add(rowOrdersExtendedRow)
            Return rowOrdersExtendedRow
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As OrdersExtendedDataTable = CType(MyBase.Clone, OrdersExtendedDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New OrdersExtendedDataTable
        End Function

        Friend Sub InitVars()
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnEmployee = MyBase.Columns("Employee")
            Me.columnOrderDate = MyBase.Columns("OrderDate")
            Me.columnOrderID = MyBase.Columns("OrderID")
            Me.columnPaid = MyBase.Columns("Paid")
            Me.columnShipVia = MyBase.Columns("ShipVia")
            Me.columnAmount = MyBase.Columns("Amount")
        End Sub

        Private Sub InitClass()
            Me.columnCustomerID = New DataColumn("CustomerID", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerID)
            Me.columnEmployee = New DataColumn("Employee", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEmployee)
            Me.columnOrderDate = New DataColumn("OrderDate", GetType(Date), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderDate)
            Me.columnOrderID = New DataColumn("OrderID", GetType(Integer), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrderID)
            Me.columnPaid = New DataColumn("Paid", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPaid)
            Me.columnShipVia = New DataColumn("ShipVia", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShipVia)
            Me.columnAmount = New DataColumn("Amount", GetType(Decimal), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAmount)
            Me.columnEmployee.ReadOnly = True
            Me.columnOrderID.AutoIncrement = True
        End Sub

        Public Function NewOrdersExtendedRow() As OrdersExtendedRow
            Return CType(Me.NewRow, OrdersExtendedRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New OrdersExtendedRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(OrdersExtendedRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.OrdersExtendedRowChangedEvent) Is Nothing) Then
                RaiseEvent OrdersExtendedRowChanged(Me, New OrdersExtendedRowChangeEvent(CType(e.Row, OrdersExtendedRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.OrdersExtendedRowChangingEvent) Is Nothing) Then
                RaiseEvent OrdersExtendedRowChanging(Me, New OrdersExtendedRowChangeEvent(CType(e.Row, OrdersExtendedRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.OrdersExtendedRowDeletedEvent) Is Nothing) Then
                RaiseEvent OrdersExtendedRowDeleted(Me, New OrdersExtendedRowChangeEvent(CType(e.Row, OrdersExtendedRow), e.Action))
            End If
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.OrdersExtendedRowDeletingEvent) Is Nothing) Then
                RaiseEvent OrdersExtendedRowDeleting(Me, New OrdersExtendedRowChangeEvent(CType(e.Row, OrdersExtendedRow), e.Action))
            End If
        End Sub

        Public Sub RemoveOrdersExtendedRow(ByVal row As OrdersExtendedRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> Public Class OrdersExtendedRow
        Inherits DataRow
        Private tableOrdersExtended As OrdersExtendedDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrdersExtended = CType(Me.Table, OrdersExtendedDataTable)
        End Sub

        Public Property CustomerID() As String
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.CustomerIDColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOrdersExtended.CustomerIDColumn) = value
            End Set
        End Property

        Public Property Employee() As String
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.EmployeeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOrdersExtended.EmployeeColumn) = value
            End Set
        End Property

        Public Property OrderDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.OrderDateColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableOrdersExtended.OrderDateColumn) = value
            End Set
        End Property

        Public Property OrderID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.OrderIDColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableOrdersExtended.OrderIDColumn) = value
            End Set
        End Property

        Public Property Paid() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.PaidColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tableOrdersExtended.PaidColumn) = value
            End Set
        End Property

        Public Property ShipVia() As String
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.ShipViaColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableOrdersExtended.ShipViaColumn) = value
            End Set
        End Property

        Public Property Amount() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableOrdersExtended.AmountColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableOrdersExtended.AmountColumn) = value
            End Set
        End Property

        Public Function IsCustomerIDNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.CustomerIDColumn)
        End Function

        Public Sub SetCustomerIDNull()
            Me(Me.tableOrdersExtended.CustomerIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEmployeeNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.EmployeeColumn)
        End Function

        Public Sub SetEmployeeNull()
            Me(Me.tableOrdersExtended.EmployeeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOrderDateNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.OrderDateColumn)
        End Function

        Public Sub SetOrderDateNull()
            Me(Me.tableOrdersExtended.OrderDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOrderIDNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.OrderIDColumn)
        End Function

        Public Sub SetOrderIDNull()
            Me(Me.tableOrdersExtended.OrderIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPaidNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.PaidColumn)
        End Function

        Public Sub SetPaidNull()
            Me(Me.tableOrdersExtended.PaidColumn) = System.Convert.DBNull
        End Sub

        Public Function IsShipViaNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.ShipViaColumn)
        End Function

        Public Sub SetShipViaNull()
            Me(Me.tableOrdersExtended.ShipViaColumn) = System.Convert.DBNull
        End Sub

        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableOrdersExtended.AmountColumn)
        End Function

        Public Sub SetAmountNull()
            Me(Me.tableOrdersExtended.AmountColumn) = System.Convert.DBNull
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> Public Class OrdersExtendedRowChangeEvent
        Inherits EventArgs

        Private eventRow As OrdersExtendedRow

        Private eventAction As DataRowAction

        Public Sub New(ByVal row As OrdersExtendedRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As OrdersExtendedRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> Partial Public Class OrderDetailsInfoDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnCategoryID As DataColumn

        Private columnDiscount As DataColumn

        Private columnOrderDate As DataColumn

        Private columnOrderID As DataColumn
        Private columnProductName As DataColumn

        Private columnQuantity As DataColumn

        Private columnUnitPrice As DataColumn
        Private columnCustomerID As DataColumn
        Private columnAmount As DataColumn
        Public Event OrderDetailsInfoRowChanged As OrderDetailsInfoRowChangeEventHandler
        Public Event OrderDetailsInfoRowDeleted As OrderDetailsInfoRowChangeEventHandler
        Public Event OrderDetailsInfoRowDeleting As OrderDetailsInfoRowChangeEventHandler
    End Class

End Class
