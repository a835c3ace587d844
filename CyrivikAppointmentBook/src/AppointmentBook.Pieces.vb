Partial Public Class AppointmentBook
    Inherits DataSet

    Partial Public Class ProductCategoriesDataTable
        Inherits DataTable

        ''' <summary>
        ''' Four change events for ProductCategories rows, typed with
        ''' ProductCategoriesRowChangeEventHandler.
        ''' </summary>
        Public Event ProductCategoriesRowChanged As ProductCategoriesRowChangeEventHandler
        Public Event ProductCategoriesRowChanging As ProductCategoriesRowChangeEventHandler
        Public Event ProductCategoriesRowDeleted As ProductCategoriesRowChangeEventHandler
        Public Event ProductCategoriesRowDeleting As ProductCategoriesRowChangeEventHandler

        ''' <summary>
        ''' Used when the table is built from scratch: the name is fixed to ProductCategories and
        ''' InitClass adds the schema.
        ''' </summary>
        Friend Sub New()
            MyBase.New("ProductCategories")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Used when the table is built from an existing DataTable: it takes that table's name and
        ''' passes both tables to InitTable.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Gives the ProductCategoryID column held in a field, so callers need not look the column
        ''' up by name.
        ''' </summary>
        Friend ReadOnly Property ProductCategoryIDColumn() As DataColumn
            Get
                Return Me.columnProductCategoryID
            End Get
        End Property
    End Class

    Partial Public Class OrderDetailsInfoDataTable
        Inherits DataTable

        Friend Sub New()
            MyBase.New("OrderDetailsInfo")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Implements IEnumerable over Rows, so For Each over the table yields its rows as plain
        ''' Object items that must be cast to OrderDetailsInfoRow.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' MyBase.Clone creates the new table through CreateInstance, so the cast holds. InitVars
        ''' then points the column fields at the clone's own columns, not at this table's.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As OrderDetailsInfoDataTable = CType(MyBase.Clone, OrderDetailsInfoDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' DataTable calls this whenever it needs a new empty table of the same kind, for example
        ''' in Clone, so the result stays typed.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New OrderDetailsInfoDataTable
        End Function

        ''' <summary>
        ''' Finds each column by name in the current Columns collection; a missing name returns
        ''' Nothing, so that field is left Nothing rather than raising an error.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnCategoryID = MyBase.Columns("CategoryID")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnOrderDate = MyBase.Columns("OrderDate")
            Me.columnOrderID = MyBase.Columns("OrderID")
            Me.columnProductName = MyBase.Columns("ProductName")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnUnitPrice = MyBase.Columns("UnitPrice")
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnAmount = MyBase.Columns("Amount")
        End Sub

        ''' <summary>
        ''' Builds the schema when the table is created from scratch: Discount is Single, Quantity
        ''' is Short, and UnitPrice and Amount are Decimal.
        ''' </summary>
        Private Sub InitClass()
            Me.columnCategoryID = MyBase.Columns.Add("CategoryID", GetType(Integer))
            Me.columnDiscount = MyBase.Columns.Add("Discount", GetType(Single))
            Me.columnOrderDate = MyBase.Columns.Add("OrderDate", GetType(Date))
            Me.columnOrderID = MyBase.Columns.Add("OrderID", GetType(Integer))
            Me.columnProductName = MyBase.Columns.Add("ProductName", GetType(String))
            Me.columnQuantity = MyBase.Columns.Add("Quantity", GetType(Short))
            Me.columnUnitPrice = MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            Me.columnCustomerID = MyBase.Columns.Add("CustomerID", GetType(String))
            Me.columnAmount = MyBase.Columns.Add("Amount", GetType(Decimal))
        End Sub

        ''' <summary>
        ''' NewRow and row loading go through this factory, so every row in the table is an
        ''' OrderDetailsInfoRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New OrderDetailsInfoRow(builder)
        End Function

        ''' <summary>
        ''' Tells DataTable the row class, so that the arrays of rows it builds are typed as
        ''' OrderDetailsInfoRow.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(OrderDetailsInfoRow)
        End Function
    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this class's code instead of into it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class OrderDetailsInfoRow
        Inherits DataRow

        ''' <summary>
        ''' Rows are created only by the table through a DataRowBuilder, never directly.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' Event-argument class for OrderDetailsInfo row changes; it adds no members to EventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class OrderDetailsInfoRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Typed table of discounts, with DiscountID as the primary key (set in InitClass), Discount
    ''' and CalcType as text, and Rate as Double.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DiscountsDataTable
        Inherits DataTable

        ''' <summary>
        ''' Column fields set by InitClass or InitVars and read through the Friend properties.
        ''' </summary>
        Private columnDiscountID As DataColumn
        Private columnDiscount As DataColumn
        Private columnCalcType As DataColumn
        Private columnRate As DataColumn

        Friend Sub New()
            MyBase.New("Discounts")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        Friend ReadOnly Property DiscountColumn() As DataColumn
            Get
                Return Me.columnDiscount
            End Get
        End Property

        Friend ReadOnly Property CalcTypeColumn() As DataColumn
            Get
                Return Me.columnCalcType
            End Get
        End Property

        Friend ReadOnly Property RateColumn() As DataColumn
            Get
                Return Me.columnRate
            End Get
        End Property

        ''' <summary>
        ''' Rows.Find needs the primary key set in InitClass and returns Nothing when no row
        ''' matches. For example, FindByDiscountID(3) gives the row whose DiscountID is 3, cast to
        ''' DiscountsRow.
        ''' </summary>
        Public Function FindByDiscountID(ByVal DiscountID As Integer) As DiscountsRow
            Return CType(Me.Rows.Find(New Object() {DiscountID}), DiscountsRow)
        End Function

        ''' <summary>
        ''' Same re-binding as the other tables' Clone: without InitVars, the clone's column fields
        ''' would not point at the clone's own columns.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As DiscountsDataTable = CType(MyBase.Clone, DiscountsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New DiscountsDataTable
        End Function

        ''' <summary>
        ''' Rebinds the four column fields by name, for use after Clone.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnDiscountID = MyBase.Columns("DiscountID")
            Me.columnDiscount = MyBase.Columns("Discount")
            Me.columnCalcType = MyBase.Columns("CalcType")
            Me.columnRate = MyBase.Columns("Rate")
        End Sub

        ''' <summary>
        ''' Adds the four columns in a fixed order, then the key on DiscountID.
        ''' </summary>
        Private Sub InitClass()
            Me.columnDiscountID = MyBase.Columns.Add("DiscountID", GetType(Integer))
            Me.columnDiscount = MyBase.Columns.Add("Discount", GetType(String))
            Me.columnCalcType = MyBase.Columns.Add("CalcType", GetType(String))
            Me.columnRate = MyBase.Columns.Add("Rate", GetType(Double))
            ' The final True makes Constraint1 the primary key, so DiscountID cannot be null and
            ' adding a second row with the same ID throws a ConstraintException.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnDiscountID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New DiscountsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(DiscountsRow)
        End Function
    End Class

    Partial Public Class DiscountsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The row keeps its table, cast to DiscountsDataTable, in tableDiscounts, so its
            ' members can reach the typed column fields without casting each time.
            Me.tableDiscounts = CType(Me.Table, DiscountsDataTable)
        End Sub
    End Class

    Partial Public Class BusinessDataTable
        Inherits DataTable

        ''' <summary>
        ''' Builds the Business table from scratch: the name is set to Business and InitClass adds
        ''' its twelve columns.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Business")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Lets For Each run straight over the Business rows, which come back as Object items.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As BusinessDataTable = CType(MyBase.Clone, BusinessDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New BusinessDataTable
        End Function

        ''' <summary>
        ''' Rebinds all twelve column fields by name; it must list the same names as InitClass, or a
        ''' field would stay Nothing after Clone.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAddress1 = MyBase.Columns("Address1")
            Me.columnAddress2 = MyBase.Columns("Address2")
            Me.columnBusinessABN = MyBase.Columns("BusinessABN")
            Me.columnBusinessName = MyBase.Columns("BusinessName")
            Me.columnCity = MyBase.Columns("City")
            Me.columneMail = MyBase.Columns("eMail")
            Me.columnFax = MyBase.Columns("Fax")
            Me.columnHomePage = MyBase.Columns("HomePage")
            Me.columnPhone1 = MyBase.Columns("Phone1")
            Me.columnPhone2 = MyBase.Columns("Phone2")
            Me.columnPostcode = MyBase.Columns("Postcode")
            Me.columnState = MyBase.Columns("State")
        End Sub

        ''' <summary>
        ''' All twelve columns are String, so values such as Postcode, Phone1 and BusinessABN keep
        ''' leading zeros and spacing exactly as entered.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAddress1 = MyBase.Columns.Add("Address1", GetType(String))
            Me.columnAddress2 = MyBase.Columns.Add("Address2", GetType(String))
            Me.columnBusinessABN = MyBase.Columns.Add("BusinessABN", GetType(String))
            Me.columnBusinessName = MyBase.Columns.Add("BusinessName", GetType(String))
            Me.columnCity = MyBase.Columns.Add("City", GetType(String))
            Me.columneMail = MyBase.Columns.Add("eMail", GetType(String))
            Me.columnFax = MyBase.Columns.Add("Fax", GetType(String))
            Me.columnHomePage = MyBase.Columns.Add("HomePage", GetType(String))
            Me.columnPhone1 = MyBase.Columns.Add("Phone1", GetType(String))
            Me.columnPhone2 = MyBase.Columns.Add("Phone2", GetType(String))
            Me.columnPostcode = MyBase.Columns.Add("Postcode", GetType(String))
            Me.columnState = MyBase.Columns.Add("State", GetType(String))
        End Sub

        ''' <summary>
        ''' Makes each new row a BusinessRow, the type that GetRowType below also reports.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New BusinessRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(BusinessRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BusinessRow
        Inherits DataRow

        ''' <summary>
        ''' Only the Business table creates these rows, through the DataRowBuilder it is given.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' Event-argument class for Business row changes; it adds nothing to EventArgs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class BusinessRowChangeEvent
        Inherits EventArgs
    End Class

End Class
