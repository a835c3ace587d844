Partial Public Class AppointmentBook
    Inherits DataSet

    ''' <summary>
    ''' Copies table-level settings from an existing table onto a newly built typed table. It reads
    ''' table.DataSet, so the source table must belong to a DataSet; otherwise the comparisons throw
    ''' NullReferenceException. No columns, rows or constraints are copied.
    ''' </summary>
    Private Shared Sub InitTable(ByVal t As DataTable, ByVal table As DataTable)
        ' Case sensitivity is copied only when the source differs from its DataSet. When they
        ' match, the new table keeps its own setting, and that setting follows its DataSet once it
        ' is added to one.
        If table.CaseSensitive <> table.DataSet.CaseSensitive Then t.CaseSensitive = table.CaseSensitive
        ' Locales are compared through their culture names. For example, "en-US" on the table
        ' against "en-US" on the DataSet copies nothing, while "fr-FR" against "en-US" copies the
        ' table's locale.
        If table.Locale.ToString <> table.DataSet.Locale.ToString Then t.Locale = table.Locale
        ' As with case sensitivity and locale, the namespace is taken over only when the source
        ' table overrides its DataSet's namespace.
        If table.Namespace <> table.DataSet.Namespace Then t.Namespace = table.Namespace
        ' Prefix, minimum capacity and display expression are copied whatever their values, with
        ' no comparison against the DataSet.
        t.Prefix = table.Prefix
        t.MinimumCapacity = table.MinimumCapacity
        t.DisplayExpression = table.DisplayExpression
    End Sub

    ''' <summary>
    ''' A typed table with three columns and no primary key, so it offers no Find method; rows can
    ''' only be reached by index or by search. The attribute makes the debugger step over the code
    ''' of this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SuppliersListDataTable
        Inherits DataTable

        ''' <summary>
        ''' Names the table "SuppliersList" and builds its columns. The name is what DataSet.Tables
        ''' and XML serialization use to identify it.
        ''' </summary>
        Friend Sub New()
            MyBase.New("SuppliersList")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Takes only the name and the settings copied by InitTable from an existing table.
        ''' InitClass is not called, so the new table starts with no columns.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' The base Clone obtains its new instance from CreateInstance, so the cast to this type
        ''' succeeds. InitVars then runs against the clone's own column set.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As SuppliersListDataTable = CType(MyBase.Clone, SuppliersListDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Gives the base class a fresh instance of this derived type whenever it must copy the
        ''' table, as in Clone.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New SuppliersListDataTable
        End Function

        ''' <summary>
        ''' This table caches no columns, so there is nothing to rebind. Clone still calls this
        ''' method so that it has the same shape as the other tables.
        ''' </summary>
        Friend Sub InitVars()
        End Sub

        ''' <summary>
        ''' Columns are added in this order, and their ordinals follow it: SupplierID is 0 and
        ''' Country is 2. Positional access such as ItemArray depends on this order.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("SupplierID", GetType(Integer))
            MyBase.Columns.Add("CompanyName", GetType(String))
            MyBase.Columns.Add("Country", GetType(String))
        End Sub

        ''' <summary>
        ''' The base table creates its rows through this method, for example in NewRow, Rows.Add
        ''' with values, and when loading. Every row it creates is therefore a SuppliersListRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SuppliersListRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type it holds, so that row arrays it builds are typed to
        ''' match NewRowFromBuilder.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SuppliersListRow)
        End Function
    End Class

    ''' <summary>
    ''' Declares no typed accessors, so values are read through the DataRow indexer by column name
    ''' or ordinal.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SuppliersListRow
        Inherits DataRow

        ''' <summary>
        ''' Row builders come only from the owning table, so rows are made by the table and never
        ''' constructed directly.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    ''' <summary>
    ''' Adds no members to EventArgs, and nothing in these classes raises it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SuppliersListRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A two-column typed table without a primary key, so it has no Find method. Cloning and row
    ''' creation work as in the other typed tables.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductsListDataTable
        Inherits DataTable

        Friend Sub New()
            MyBase.New("ProductsList")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' InitVars is empty here, so the clone needs nothing beyond what the base Clone sets up.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As ProductsListDataTable = CType(MyBase.Clone, ProductsListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ProductsListDataTable
        End Function

        Friend Sub InitVars()
        End Sub

        ''' <summary>
        ''' ProductID is ordinal 0 and ProductName is ordinal 1. The column names must match exactly
        ''' what any loading code uses.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("ProductID", GetType(Integer))
            MyBase.Columns.Add("ProductName", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ProductsListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProductsListRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductsListRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductsListRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A typed table keyed on CategoryID. The key allows lookup through FindByCategoryID, and new
    ''' rows receive negative keys automatically.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CategoriesDataTable
        Inherits DataTable

        ''' <summary>
        ''' Cached at construction and refreshed by InitVars. It supplies the key column to the
        ''' constraint in InitClass.
        ''' </summary>
        Private columnCategoryID As DataColumn

        Friend Sub New()
            MyBase.New("Categories")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Wraps the value in a one-element array because the primary key has a single column.
        ''' Rows.Find returns Nothing when no row has that key, and the cast keeps that as Nothing.
        ''' </summary>
        Public Function FindByCategoryID(ByVal CategoryID As Integer) As CategoriesRow
            Return CType(Me.Rows.Find(New Object() {CategoryID}), CategoriesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As CategoriesDataTable = CType(MyBase.Clone, CategoriesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New CategoriesDataTable
        End Function

        ''' <summary>
        ''' Looks the column up by name in the columns this instance actually holds. This matters
        ''' after Clone, because the clone's columns are copies and are not the objects created
        ''' earlier. A missing name yields Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnCategoryID = MyBase.Columns("CategoryID")
        End Sub

        Private Sub InitClass()
            ' Columns.Add returns the new column, so the same object is added and cached in one
            ' step for use by the constraint below.
            Me.columnCategoryID = MyBase.Columns.Add("CategoryID", GetType(Integer))
            MyBase.Columns.Add("CategoryName", GetType(String))
            MyBase.Columns.Add("Description", GetType(String))
            ' Picture and SmallPicture hold raw byte arrays. Nothing here checks or converts their
            ' contents.
            MyBase.Columns.Add("Picture", GetType(Byte()))
            MyBase.Columns.Add("SmallPicture", GetType(Byte()))
            ' Passing True makes CategoryID the table's primary key as well as unique. Rows.Find
            ' depends on this and throws MissingPrimaryKeyException on a table without a key.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnCategoryID}, True))
            ' Each new row gets a key from the table instead of the caller supplying one.
            Me.columnCategoryID.AutoIncrement = True
            ' The seed of -1 and step of -1 give new rows -1, -2, -3 and so on. These can never
            ' equal the zero or positive keys already loaded into the table.
            Me.columnCategoryID.AutoIncrementSeed = -1
            Me.columnCategoryID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CategoriesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CategoriesRow)
        End Function
    End Class

    ''' <summary>
    ''' Has no typed properties. Values are read through the base indexer, for example
    ''' row("CategoryName").
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CategoriesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CategoriesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Keyed on PaymentMethodID, but without auto-increment, so whoever adds a row must supply a
    ''' key that is not already used.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentMethodsDataTable
        Inherits DataTable

        Private columnPaymentMethodID As DataColumn

        Friend Sub New()
            MyBase.New("PaymentMethods")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Returns Nothing for an unknown ID. A duplicate cannot exist, because the unique
        ''' constraint rejects it when the row is added.
        ''' </summary>
        Public Function FindByPaymentMethodID(ByVal PaymentMethodID As Integer) As PaymentMethodsRow
            Return CType(Me.Rows.Find(New Object() {PaymentMethodID}), PaymentMethodsRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As PaymentMethodsDataTable = CType(MyBase.Clone, PaymentMethodsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PaymentMethodsDataTable
        End Function

        ''' <summary>
        ''' Rebinds the only cached column after Clone. The Description column is not cached, so it
        ''' is reached by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnPaymentMethodID = MyBase.Columns("PaymentMethodID")
        End Sub

        Private Sub InitClass()
            Me.columnPaymentMethodID = MyBase.Columns.Add("PaymentMethodID", GetType(Integer))
            MyBase.Columns.Add("Description", GetType(String))
            ' The second argument is a one-element array, so the constraint and the primary key
            ' cover PaymentMethodID alone. Adding a second row with the same ID raises
            ' ConstraintException.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnPaymentMethodID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PaymentMethodsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PaymentMethodsRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentMethodsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PaymentMethodsRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A keyed lookup table with an Icon byte-array column. Like PaymentMethods, it has no
    ''' auto-increment, so keys come from the data or the caller.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchaseCategoriesDataTable
        Inherits DataTable

        Private columnPurchaseCategoryID As DataColumn

        Friend Sub New()
            MyBase.New("PurchaseCategories")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Single-column key lookup that returns Nothing when no row matches.
        ''' </summary>
        Public Function FindByPurchaseCategoryID(ByVal PurchaseCategoryID As Integer) As PurchaseCategoriesRow
            Return CType(Me.Rows.Find(New Object() {PurchaseCategoryID}), PurchaseCategoriesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As PurchaseCategoriesDataTable = CType(MyBase.Clone, PurchaseCategoriesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PurchaseCategoriesDataTable
        End Function

        Friend Sub InitVars()
            Me.columnPurchaseCategoryID = MyBase.Columns("PurchaseCategoryID")
        End Sub

        Private Sub InitClass()
            Me.columnPurchaseCategoryID = MyBase.Columns.Add("PurchaseCategoryID", GetType(Integer))
            MyBase.Columns.Add("Name", GetType(String))
            MyBase.Columns.Add("Description", GetType(String))
            MyBase.Columns.Add("Icon", GetType(Byte()))
            ' Makes PurchaseCategoryID the primary key, which FindByPurchaseCategoryID relies on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnPurchaseCategoryID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PurchaseCategoriesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PurchaseCategoriesRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchaseCategoriesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchaseCategoriesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' The customer table with a string key and thirteen columns. Eight of them are cached in
    ''' fields, so the typed row can read them without a name lookup on each access.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomersDataTable
        Inherits DataTable

        ''' <summary>
        ''' Each field points at a column of this instance. InitClass sets them when the table is
        ''' built, and InitVars resets them after Clone.
        ''' </summary>
        Private columnCustomerID As DataColumn
        Private columnFirstName As DataColumn
        Private columnLastName As DataColumn
        Private columnAddress As DataColumn
        Private columnCity As DataColumn
        Private columnState As DataColumn
        Private columnPostCode As DataColumn
        Private columnCountry As DataColumn

        Friend Sub New()
            MyBase.New("Customers")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Same value as Rows.Count. Browsable(False) keeps it out of designer property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' These Friend accessors let CustomersRow read its columns through the cached objects,
        ''' without looking them up by name on every access.
        ''' </summary>
        Friend ReadOnly Property CustomerIDColumn() As DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property

        Friend ReadOnly Property FirstNameColumn() As DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        Friend ReadOnly Property LastNameColumn() As DataColumn
            Get
                Return Me.columnLastName
            End Get
        End Property

        Friend ReadOnly Property AddressColumn() As DataColumn
            Get
                Return Me.columnAddress
            End Get
        End Property

        Friend ReadOnly Property CityColumn() As DataColumn
            Get
                Return Me.columnCity
            End Get
        End Property

        Friend ReadOnly Property StateColumn() As DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Friend ReadOnly Property PostCodeColumn() As DataColumn
            Get
                Return Me.columnPostCode
            End Get
        End Property

        Friend ReadOnly Property CountryColumn() As DataColumn
            Get
                Return Me.columnCountry
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer over Rows. An index outside 0 to Count - 1 throws IndexOutOfRangeException
        ''' from the row collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As CustomersRow
            Get
                Return CType(Me.Rows(index), CustomersRow)
            End Get
        End Property

        ''' <summary>
        ''' The key is a string. Whether "abc" finds a row keyed "ABC" depends on the table's
        ''' CaseSensitive setting.
        ''' </summary>
        Public Function FindByCustomerID(ByVal CustomerID As String) As CustomersRow
            Return CType(Me.Rows.Find(New Object() {CustomerID}), CustomersRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As CustomersDataTable = CType(MyBase.Clone, CustomersDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New CustomersDataTable
        End Function

        ''' <summary>
        ''' Only the columns with typed accessors are rebound. Title, BirthDate, Phone, Fax and
        ''' Mobile are never cached and must be read by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnLastName = MyBase.Columns("LastName")
            Me.columnAddress = MyBase.Columns("Address")
            Me.columnCity = MyBase.Columns("City")
            Me.columnState = MyBase.Columns("State")
            Me.columnPostCode = MyBase.Columns("PostCode")
            Me.columnCountry = MyBase.Columns("Country")
        End Sub

        ''' <summary>
        ''' The cached columns are interleaved with uncached ones, so ordinals do not follow the
        ''' field list. For example, Address is ordinal 5 because Title and BirthDate come before
        ''' it.
        ''' </summary>
        Private Sub InitClass()
            Me.columnCustomerID = MyBase.Columns.Add("CustomerID", GetType(String))
            Me.columnFirstName = MyBase.Columns.Add("FirstName", GetType(String))
            Me.columnLastName = MyBase.Columns.Add("LastName", GetType(String))
            MyBase.Columns.Add("Title", GetType(String))
            ' BirthDate is a Date column, so assigning text that cannot convert to a date fails
            ' when the value is set.
            MyBase.Columns.Add("BirthDate", GetType(Date))
            Me.columnAddress = MyBase.Columns.Add("Address", GetType(String))
            Me.columnCity = MyBase.Columns.Add("City", GetType(String))
            Me.columnState = MyBase.Columns.Add("State", GetType(String))
            Me.columnPostCode = MyBase.Columns.Add("PostCode", GetType(String))
            Me.columnCountry = MyBase.Columns.Add("Country", GetType(String))
            MyBase.Columns.Add("Phone", GetType(String))
            MyBase.Columns.Add("Fax", GetType(String))
            MyBase.Columns.Add("Mobile", GetType(String))
            ' The customer key is a string, so there is no auto-increment. Each new row must carry
            ' a CustomerID that no other row has.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnCustomerID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CustomersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CustomersRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row over CustomersDataTable. Its string properties turn the InvalidCastException from
    ''' a DBNull value into a StrongTypingException.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomersRow
        Inherits DataRow

        ''' <summary>
        ''' The owning table, kept in its typed form so the properties can reach its Friend column
        ''' accessors.
        ''' </summary>
        Private tableCustomers As CustomersDataTable

        ''' <summary>
        ''' The base constructor attaches the row to the table the builder came from. That table is
        ''' a CustomersDataTable, because only its NewRowFromBuilder creates this row type, so the
        ''' cast holds.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomers = CType(Me.Table, CustomersDataTable)
        End Sub

        ''' <summary>
        ''' Reading a DBNull FirstName makes CType throw InvalidCastException. The catch re-throws
        ''' it as StrongTypingException with the original kept as the inner exception.
        ''' </summary>
        Public ReadOnly Property FirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.FirstNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same pattern as FirstName. Call IsLastNameNull first to avoid the exception on rows
        ''' without a last name.
        ''' </summary>
        Public ReadOnly Property LastName() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.LastNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Throws StrongTypingException for a DBNull address. IsAddressNull tests for that case
        ''' without throwing.
        ''' </summary>
        Public ReadOnly Property Address() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.AddressColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same wrapping of the cast failure. Pair it with IsCityNull when the city may be missing.
        ''' </summary>
        Public ReadOnly Property City() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.CityColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same DBNull handling as the other string properties. IsStateNull is the check that does
        ''' not throw.
        ''' </summary>
        Public ReadOnly Property State() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.StateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' PostCode is stored as a string, so codes keep any leading zeros or letters. DBNull still
        ''' throws StrongTypingException.
        ''' </summary>
        Public ReadOnly Property PostCode() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.PostCodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same pattern, with IsCountryNull as the check that does not throw.
        ''' </summary>
        Public ReadOnly Property Country() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomers.CountryColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Uses DataRow.IsNull on the cached column. There is no matching check for FirstName, so a
        ''' null first name shows up only as the exception from the property, or through IsNull
        ''' called directly.
        ''' </summary>
        Public Function IsLastNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomers.LastNameColumn)
        End Function

        ''' <summary>
        ''' True when Address holds DBNull, in which case the Address property would throw.
        ''' </summary>
        Public Function IsAddressNull() As Boolean
            Return Me.IsNull(Me.tableCustomers.AddressColumn)
        End Function

        ''' <summary>
        ''' True when City holds DBNull.
        ''' </summary>
        Public Function IsCityNull() As Boolean
            Return Me.IsNull(Me.tableCustomers.CityColumn)
        End Function

        ''' <summary>
        ''' True when State holds DBNull.
        ''' </summary>
        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tableCustomers.StateColumn)
        End Function

        ''' <summary>
        ''' True when PostCode holds DBNull.
        ''' </summary>
        Public Function IsPostCodeNull() As Boolean
            Return Me.IsNull(Me.tableCustomers.PostCodeColumn)
        End Function

        ''' <summary>
        ''' True when Country holds DBNull.
        ''' </summary>
        Public Function IsCountryNull() As Boolean
            Return Me.IsNull(Me.tableCustomers.CountryColumn)
        End Function
    End Class

    ''' <summary>
    ''' An EventArgs subclass with no members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomersRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' The order table keyed on an auto-incremented OrderID. Only OrderID and CustomerID are cached
    ''' for the typed row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class OrdersDataTable
        Inherits DataTable

        ''' <summary>
        ''' Both fields are set by InitClass and reset by InitVars. The remaining thirteen columns
        ''' are reached by name.
        ''' </summary>
        Private columnOrderID As DataColumn
        Private columnCustomerID As DataColumn

        Friend Sub New()
            MyBase.New("Orders")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Gives OrdersRow.OrderID the cached key column.
        ''' </summary>
        Friend ReadOnly Property OrderIDColumn() As DataColumn
            Get
                Return Me.columnOrderID
            End Get
        End Property

        ''' <summary>
        ''' Gives OrdersRow.CustomerID and IsCustomerIDNull their column.
        ''' </summary>
        Friend ReadOnly Property CustomerIDColumn() As DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property

        ''' <summary>
        ''' Looks up by the integer key. Rows added in memory have negative IDs from the
        ''' auto-increment, so they are found by those negative values.
        ''' </summary>
        Public Function FindByOrderID(ByVal OrderID As Integer) As OrdersRow
            Return CType(Me.Rows.Find(New Object() {OrderID}), OrdersRow)
        End Function

        ''' <summary>
        ''' Returns an OrdersDataTable whose cached fields point at its own columns, because
        ''' InitVars runs after the base copy.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As OrdersDataTable = CType(MyBase.Clone, OrdersDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New OrdersDataTable
        End Function

        ''' <summary>
        ''' Lookups are by name, so renaming a column in InitClass without changing it here leaves
        ''' the field Nothing after Clone.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnOrderID = MyBase.Columns("OrderID")
            Me.columnCustomerID = MyBase.Columns("CustomerID")
        End Sub

        ''' <summary>
        ''' Ordinals follow this order: OrderID 0, CustomerID 1 and so on, up to Paid at 14.
        ''' </summary>
        Private Sub InitClass()
            Me.columnOrderID = MyBase.Columns.Add("OrderID", GetType(Integer))
            Me.columnCustomerID = MyBase.Columns.Add("CustomerID", GetType(String))
            MyBase.Columns.Add("EmployeeID", GetType(Integer))
            MyBase.Columns.Add("OrderDate", GetType(Date))
            MyBase.Columns.Add("RequiredDate", GetType(Date))
            MyBase.Columns.Add("ShippedDate", GetType(Date))
            MyBase.Columns.Add("ShipVia", GetType(Integer))
            ' Freight is Decimal, which avoids binary rounding on money amounts.
            MyBase.Columns.Add("Freight", GetType(Decimal))
            MyBase.Columns.Add("ShipName", GetType(String))
            MyBase.Columns.Add("ShipAddress", GetType(String))
            MyBase.Columns.Add("ShipCity", GetType(String))
            MyBase.Columns.Add("ShipState", GetType(String))
            MyBase.Columns.Add("ShipPostCode", GetType(String))
            MyBase.Columns.Add("ShipCountry", GetType(String))
            ' Paid has no default value, so a new row holds DBNull here until it is set.
            MyBase.Columns.Add("Paid", GetType(Boolean))
            ' OrderID becomes the primary key, so FindByOrderID works and duplicate IDs are
            ' rejected.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnOrderID}, True))
            ' New orders receive -1, -2 and so on, distinct from any non-negative IDs already in
            ' the table.
            Me.columnOrderID.AutoIncrement = True
            Me.columnOrderID.AutoIncrementSeed = -1
            Me.columnOrderID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New OrdersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(OrdersRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for Orders, exposing the key and the customer reference.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class OrdersRow
        Inherits DataRow

        Private tableOrders As OrdersDataTable

        ''' <summary>
        ''' The cast holds because rows of this type come only from
        ''' OrdersDataTable.NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableOrders = CType(Me.Table, OrdersDataTable)
        End Sub

        ''' <summary>
        ''' Has no try/catch. A DBNull OrderID raises InvalidCastException directly, not
        ''' StrongTypingException, but auto-increment fills the key on every new row.
        ''' </summary>
        Public ReadOnly Property OrderID() As Integer
            Get
                Return CType(Me(Me.tableOrders.OrderIDColumn), Integer)
            End Get
        End Property

        ''' <summary>
        ''' A DBNull CustomerID becomes a StrongTypingException. Use IsCustomerIDNull for orders
        ''' that may have no customer.
        ''' </summary>
        Public ReadOnly Property CustomerID() As String
            Get
                Try
                    Return CType(Me(Me.tableOrders.CustomerIDColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' True when the order row holds no CustomerID.
        ''' </summary>
        Public Function IsCustomerIDNull() As Boolean
            Return Me.IsNull(Me.tableOrders.CustomerIDColumn)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class OrdersRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Line items for orders. The table has no primary key, so one OrderID may appear in many rows,
    ''' and there is no Find method.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class Order_DetailsDataTable
        Inherits DataTable

        Private columnOrderID As DataColumn

        Friend Sub New()
            ' The table name contains a space, so it differs from the class name. Code that finds
            ' it in DataSet.Tables must use "Order Details".
            MyBase.New("Order Details")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Exposes the cached OrderID column. Order_DetailsRow has no typed accessors of its own to
        ''' use it.
        ''' </summary>
        Friend ReadOnly Property OrderIDColumn() As DataColumn
            Get
                Return Me.columnOrderID
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim cln As Order_DetailsDataTable = CType(MyBase.Clone, Order_DetailsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New Order_DetailsDataTable
        End Function

        ''' <summary>
        ''' Rebinds only OrderID after Clone. The other columns are reached by name.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnOrderID = MyBase.Columns("OrderID")
        End Sub

        ''' <summary>
        ''' Five columns: OrderID 0, ProductID 1, UnitPrice 2, Quantity 3, Discount 4.
        ''' </summary>
        Private Sub InitClass()
            Me.columnOrderID = MyBase.Columns.Add("OrderID", GetType(Integer))
            MyBase.Columns.Add("ProductID", GetType(Integer))
            MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            ' Quantity is Short, so values must fit in -32768 to 32767. Assigning a larger number
            ' fails when it is converted.
            MyBase.Columns.Add("Quantity", GetType(Short))
            ' Discount is Single, a binary floating-point type, unlike the Decimal price. A value
            ' such as 0.1 is stored approximately.
            MyBase.Columns.Add("Discount", GetType(Single))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New Order_DetailsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(Order_DetailsRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row with no accessors. Fields are read through the base indexer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class Order_DetailsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class Order_DetailsRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Shipper table keyed on an auto-incremented ShipperID, with a SmallIcon byte-array column.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ShippersDataTable
        Inherits DataTable

        Private columnShipperID As DataColumn

        Friend Sub New()
            MyBase.New("Shippers")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Single-column key lookup that returns Nothing for an unknown ID.
        ''' </summary>
        Public Function FindByShipperID(ByVal ShipperID As Integer) As ShippersRow
            Return CType(Me.Rows.Find(New Object() {ShipperID}), ShippersRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ShippersDataTable = CType(MyBase.Clone, ShippersDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ShippersDataTable
        End Function

        Friend Sub InitVars()
            Me.columnShipperID = MyBase.Columns("ShipperID")
        End Sub

        Private Sub InitClass()
            ' The key column is kept so the constraint and auto-increment settings below can refer
            ' to it.
            Me.columnShipperID = MyBase.Columns.Add("ShipperID", GetType(Integer))
            MyBase.Columns.Add("CompanyName", GetType(String))
            MyBase.Columns.Add("Phone", GetType(String))
            ' SmallIcon holds raw bytes.
            MyBase.Columns.Add("SmallIcon", GetType(Byte()))
            ' Makes ShipperID the primary key, which FindByShipperID requires.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnShipperID}, True))
            ' With seed -1 and step -1, the first two shippers added in memory get -1 and -2.
            Me.columnShipperID.AutoIncrement = True
            Me.columnShipperID.AutoIncrementSeed = -1
            Me.columnShipperID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ShippersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ShippersRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ShippersRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ShippersRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Two-column list keyed on the string CustomerID. Only Name has a typed accessor on the row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomerListDataTable
        Inherits DataTable

        ''' <summary>
        ''' Both columns are cached. Only Name is exposed through a Friend property.
        ''' </summary>
        Private columnCustomerID As DataColumn
        Private columnName As DataColumn

        Friend Sub New()
            MyBase.New("CustomerList")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Used by CustomerListRow.Name.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' String key lookup, subject to the table's CaseSensitive setting. Returns Nothing when no
        ''' row matches.
        ''' </summary>
        Public Function FindByCustomerID(ByVal CustomerID As String) As CustomerListRow
            Return CType(Me.Rows.Find(New Object() {CustomerID}), CustomerListRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As CustomerListDataTable = CType(MyBase.Clone, CustomerListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New CustomerListDataTable
        End Function

        Friend Sub InitVars()
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnName = MyBase.Columns("Name")
        End Sub

        ''' <summary>
        ''' CustomerID is ordinal 0 and Name is ordinal 1. CustomerID is a primary key without
        ''' auto-increment, so callers supply the values.
        ''' </summary>
        Private Sub InitClass()
            Me.columnCustomerID = MyBase.Columns.Add("CustomerID", GetType(String))
            Me.columnName = MyBase.Columns.Add("Name", GetType(String))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnCustomerID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New CustomerListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(CustomerListRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row exposing only Name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomerListRow
        Inherits DataRow

        Private tableCustomerList As CustomerListDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Keeps the owning table so Name can use the cached column.
            Me.tableCustomerList = CType(Me.Table, CustomerListDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull Name throws StrongTypingException. There is no IsNameNull, so test with IsNull
        ''' on the column when names may be missing.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerList.NameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomerListRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Purchase header table keyed on an auto-incremented PurchaseID. Four columns are cached for
    ''' the typed row, and the rest are reached by name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchasesDataTable
        Inherits DataTable

        ''' <summary>
        ''' These four fields back the typed properties of PurchasesRow. Each must be rebound after
        ''' Clone.
        ''' </summary>
        Private columnPurchaseID As DataColumn
        Private columnCustomerID As DataColumn
        Private columnPurchaseDate As DataColumn
        Private columnTotalCost As DataColumn

        Friend Sub New()
            MyBase.New("Purchases")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Supplies PurchasesRow.PurchaseID with its column.
        ''' </summary>
        Friend ReadOnly Property PurchaseIDColumn() As DataColumn
            Get
                Return Me.columnPurchaseID
            End Get
        End Property

        ''' <summary>
        ''' Supplies PurchasesRow.CustomerID and IsCustomerIDNull.
        ''' </summary>
        Friend ReadOnly Property CustomerIDColumn() As DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property

        ''' <summary>
        ''' Supplies PurchasesRow.PurchaseDate.
        ''' </summary>
        Friend ReadOnly Property PurchaseDateColumn() As DataColumn
            Get
                Return Me.columnPurchaseDate
            End Get
        End Property

        ''' <summary>
        ''' Supplies PurchasesRow.TotalCost.
        ''' </summary>
        Friend ReadOnly Property TotalCostColumn() As DataColumn
            Get
                Return Me.columnTotalCost
            End Get
        End Property

        ''' <summary>
        ''' Finds a purchase by ID. IDs for purchases added in memory are negative.
        ''' </summary>
        Public Function FindByPurchaseID(ByVal PurchaseID As Integer) As PurchasesRow
            Return CType(Me.Rows.Find(New Object() {PurchaseID}), PurchasesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As PurchasesDataTable = CType(MyBase.Clone, PurchasesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PurchasesDataTable
        End Function

        ''' <summary>
        ''' The names here must match the names added in InitClass, or the fields become Nothing
        ''' after Clone.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnPurchaseID = MyBase.Columns("PurchaseID")
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnPurchaseDate = MyBase.Columns("PurchaseDate")
            Me.columnTotalCost = MyBase.Columns("TotalCost")
        End Sub

        ''' <summary>
        ''' Ordinals: PurchaseID 0, CustomerID 1, EmployeeID 2, PurchaseDate 3, PaymentMethod 4,
        ''' Freight 5, TotalCost 6, Paid 7.
        ''' </summary>
        Private Sub InitClass()
            Me.columnPurchaseID = MyBase.Columns.Add("PurchaseID", GetType(Integer))
            Me.columnCustomerID = MyBase.Columns.Add("CustomerID", GetType(String))
            MyBase.Columns.Add("EmployeeID", GetType(Integer))
            Me.columnPurchaseDate = MyBase.Columns.Add("PurchaseDate", GetType(Date))
            ' PaymentMethod is an Integer, but no relation or constraint ties it to
            ' PaymentMethodsDataTable here.
            MyBase.Columns.Add("PaymentMethod", GetType(Integer))
            MyBase.Columns.Add("Freight", GetType(Decimal))
            ' TotalCost is Decimal and is stored as given. Nothing in this table computes it from
            ' other columns.
            Me.columnTotalCost = MyBase.Columns.Add("TotalCost", GetType(Decimal))
            ' Paid has no default value, so it stays DBNull until set.
            MyBase.Columns.Add("Paid", GetType(Boolean))
            ' Makes PurchaseID the primary key, so duplicates are rejected and FindByPurchaseID
            ' works.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnPurchaseID}, True))
            ' New purchases get -1, -2, -3 and so on, which keeps them apart from any non-negative
            ' IDs already present.
            Me.columnPurchaseID.AutoIncrement = True
            Me.columnPurchaseID.AutoIncrementSeed = -1
            Me.columnPurchaseID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PurchasesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PurchasesRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for Purchases with key, customer, date and total accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchasesRow
        Inherits DataRow

        Private tablePurchases As PurchasesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast succeeds because PurchasesDataTable is the only creator of this row type.
            Me.tablePurchases = CType(Me.Table, PurchasesDataTable)
        End Sub

        ''' <summary>
        ''' Has no try/catch, so a DBNull here surfaces as a raw InvalidCastException.
        ''' Auto-increment assigns a value to every new row.
        ''' </summary>
        Public ReadOnly Property PurchaseID() As Integer
            Get
                Return CType(Me(Me.tablePurchases.PurchaseIDColumn), Integer)
            End Get
        End Property

        ''' <summary>
        ''' Wraps a DBNull cast failure in StrongTypingException. IsCustomerIDNull checks first
        ''' without throwing.
        ''' </summary>
        Public ReadOnly Property CustomerID() As String
            Get
                Try
                    Return CType(Me(Me.tablePurchases.CustomerIDColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' DBNull cannot be cast to Date, so an unset PurchaseDate throws StrongTypingException.
        ''' There is no null check method for it.
        ''' </summary>
        Public ReadOnly Property PurchaseDate() As Date
            Get
                Try
                    Return CType(Me(Me.tablePurchases.PurchaseDateColumn), Date)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same as PurchaseDate: a DBNull TotalCost throws StrongTypingException, and only IsNull
        ''' on the column tests it beforehand.
        ''' </summary>
        Public ReadOnly Property TotalCost() As Decimal
            Get
                Try
                    Return CType(Me(Me.tablePurchases.TotalCostColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' True when the purchase has no CustomerID.
        ''' </summary>
        Public Function IsCustomerIDNull() As Boolean
            Return Me.IsNull(Me.tablePurchases.CustomerIDColumn)
        End Function
    End Class

    ''' <summary>
    ''' An EventArgs subclass with no data.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchasesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Purchase lines with no primary key, so many rows may share a PurchaseID and there is no Find
    ''' method.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchaseDetailsDataTable
        Inherits DataTable

        Private columnPurchaseID As DataColumn

        Friend Sub New()
            MyBase.New("PurchaseDetails")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Exposes the cached PurchaseID column. PurchaseDetailsRow defines no typed properties
        ''' that use it.
        ''' </summary>
        Friend ReadOnly Property PurchaseIDColumn() As DataColumn
            Get
                Return Me.columnPurchaseID
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim cln As PurchaseDetailsDataTable = CType(MyBase.Clone, PurchaseDetailsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PurchaseDetailsDataTable
        End Function

        Friend Sub InitVars()
            Me.columnPurchaseID = MyBase.Columns("PurchaseID")
        End Sub

        ''' <summary>
        ''' Ordinals: PurchaseID 0, PurchaseType 1, ItemID 2, Quantity 3, UnitPrice 4, PurchasePrice
        ''' 5, DiscountID 6.
        ''' </summary>
        Private Sub InitClass()
            Me.columnPurchaseID = MyBase.Columns.Add("PurchaseID", GetType(Integer))
            ' PurchaseType is a plain Integer. Nothing in this table says what each value means or
            ' links ItemID to a particular table.
            MyBase.Columns.Add("PurchaseType", GetType(Integer))
            MyBase.Columns.Add("ItemID", GetType(Integer))
            ' Quantity is Integer here, unlike the Short used by Order Details.
            MyBase.Columns.Add("Quantity", GetType(Integer))
            MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            MyBase.Columns.Add("PurchasePrice", GetType(Decimal))
            MyBase.Columns.Add("DiscountID", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PurchaseDetailsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PurchaseDetailsRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchaseDetailsRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PurchaseDetailsRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Full supplier table keyed on an auto-incremented SupplierID. Only the key column is cached.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SuppliersDataTable
        Inherits DataTable

        Private columnSupplierID As DataColumn

        Friend Sub New()
            MyBase.New("Suppliers")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Single-column key lookup that returns Nothing for an unknown SupplierID.
        ''' </summary>
        Public Function FindBySupplierID(ByVal SupplierID As Integer) As SuppliersRow
            Return CType(Me.Rows.Find(New Object() {SupplierID}), SuppliersRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As SuppliersDataTable = CType(MyBase.Clone, SuppliersDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New SuppliersDataTable
        End Function

        Friend Sub InitVars()
            Me.columnSupplierID = MyBase.Columns("SupplierID")
        End Sub

        ''' <summary>
        ''' Twelve columns starting at SupplierID (ordinal 0). Every column except the key is a
        ''' string, including HomePage.
        ''' </summary>
        Private Sub InitClass()
            Me.columnSupplierID = MyBase.Columns.Add("SupplierID", GetType(Integer))
            MyBase.Columns.Add("CompanyName", GetType(String))
            MyBase.Columns.Add("ContactName", GetType(String))
            MyBase.Columns.Add("ContactTitle", GetType(String))
            MyBase.Columns.Add("Address", GetType(String))
            MyBase.Columns.Add("City", GetType(String))
            MyBase.Columns.Add("State", GetType(String))
            MyBase.Columns.Add("PostCode", GetType(String))
            MyBase.Columns.Add("Country", GetType(String))
            MyBase.Columns.Add("Phone", GetType(String))
            MyBase.Columns.Add("Fax", GetType(String))
            MyBase.Columns.Add("HomePage", GetType(String))
            ' Makes SupplierID the primary key and unique.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnSupplierID}, True))
            ' New suppliers get negative IDs: -1 first, then -2.
            Me.columnSupplierID.AutoIncrement = True
            Me.columnSupplierID.AutoIncrementSeed = -1
            Me.columnSupplierID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New SuppliersRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(SuppliersRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SuppliersRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class SuppliersRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Employee table keyed on an auto-incremented EmployeeID. It offers a typed indexer and Count,
    ''' and Inactive defaults to False.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeesDataTable
        Inherits DataTable

        Private columnEmployeeID As DataColumn

        Friend Sub New()
            MyBase.New("Employees")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' The same as Rows.Count, hidden from designer property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Returns the row at the index, cast to EmployeesRow. A bad index throws
        ''' IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As EmployeesRow
            Get
                Return CType(Me.Rows(index), EmployeesRow)
            End Get
        End Property

        ''' <summary>
        ''' Finds an employee by the integer key, or returns Nothing.
        ''' </summary>
        Public Function FindByEmployeeID(ByVal EmployeeID As Integer) As EmployeesRow
            Return CType(Me.Rows.Find(New Object() {EmployeeID}), EmployeesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As EmployeesDataTable = CType(MyBase.Clone, EmployeesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New EmployeesDataTable
        End Function

        Friend Sub InitVars()
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
        End Sub

        ''' <summary>
        ''' Eighteen columns. EmployeeID is ordinal 0 and Inactive is last at 17.
        ''' </summary>
        Private Sub InitClass()
            Me.columnEmployeeID = MyBase.Columns.Add("EmployeeID", GetType(Integer))
            MyBase.Columns.Add("FirstName", GetType(String))
            MyBase.Columns.Add("LastName", GetType(String))
            MyBase.Columns.Add("TitleOfCourtesy", GetType(String))
            MyBase.Columns.Add("Title", GetType(String))
            MyBase.Columns.Add("BirthDate", GetType(Date))
            MyBase.Columns.Add("HireDate", GetType(Date))
            ' ReportsTo is an Integer column. No relation to EmployeeID is defined here, so the
            ' table does not check its values.
            MyBase.Columns.Add("ReportsTo", GetType(Integer))
            MyBase.Columns.Add("Address", GetType(String))
            MyBase.Columns.Add("City", GetType(String))
            MyBase.Columns.Add("State", GetType(String))
            MyBase.Columns.Add("PostCode", GetType(String))
            MyBase.Columns.Add("Country", GetType(String))
            MyBase.Columns.Add("HomePhone", GetType(String))
            MyBase.Columns.Add("Extension", GetType(String))
            MyBase.Columns.Add("Notes", GetType(String))
            ' Photo holds raw bytes.
            MyBase.Columns.Add("Photo", GetType(Byte()))
            MyBase.Columns.Add("Inactive", GetType(Boolean))
            ' Makes EmployeeID the primary key, which FindByEmployeeID needs.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnEmployeeID}, True))
            ' Auto-increment with seed and step -1 gives new employees -1, -2 and so on.
            Me.columnEmployeeID.AutoIncrement = True
            Me.columnEmployeeID.AutoIncrementSeed = -1
            Me.columnEmployeeID.AutoIncrementStep = -1
            ' With a default of False, a new row that never sets Inactive reads False instead of
            ' DBNull. Code that casts it to Boolean therefore works on fresh rows.
            MyBase.Columns("Inactive").DefaultValue = False
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New EmployeesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EmployeesRow)
        End Function
    End Class

    ''' <summary>
    ''' Has no typed properties; fields are read by name through the base indexer.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' A four-column employee list keyed on EmployeeID. All four columns are cached and exposed to
    ''' the typed row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeeListDataTable
        Inherits DataTable

        ''' <summary>
        ''' Set in InitClass and reset by InitVars after Clone. The Friend properties below return
        ''' them to EmployeeListRow.
        ''' </summary>
        Private columnEmployeeID As DataColumn
        Private columnName As DataColumn
        Private columnPhoto As DataColumn
        Private columnInactive As DataColumn

        Friend Sub New()
            MyBase.New("EmployeeList")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Used by EmployeeListRow.EmployeeID.
        ''' </summary>
        Friend ReadOnly Property EmployeeIDColumn() As DataColumn
            Get
                Return Me.columnEmployeeID
            End Get
        End Property

        ''' <summary>
        ''' Used by EmployeeListRow.Name.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Used by EmployeeListRow.Photo.
        ''' </summary>
        Friend ReadOnly Property PhotoColumn() As DataColumn
            Get
                Return Me.columnPhoto
            End Get
        End Property

        ''' <summary>
        ''' Used by EmployeeListRow.Inactive.
        ''' </summary>
        Friend ReadOnly Property InactiveColumn() As DataColumn
            Get
                Return Me.columnInactive
            End Get
        End Property

        ''' <summary>
        ''' Finds by the integer key and returns Nothing when it is absent.
        ''' </summary>
        Public Function FindByEmployeeID(ByVal EmployeeID As Integer) As EmployeeListRow
            Return CType(Me.Rows.Find(New Object() {EmployeeID}), EmployeeListRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As EmployeeListDataTable = CType(MyBase.Clone, EmployeeListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New EmployeeListDataTable
        End Function

        ''' <summary>
        ''' Rebinds all four cached columns by name, so after Clone the typed row reads the clone's
        ''' own columns.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnEmployeeID = MyBase.Columns("EmployeeID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnPhoto = MyBase.Columns("Photo")
            Me.columnInactive = MyBase.Columns("Inactive")
        End Sub

        ''' <summary>
        ''' EmployeeID is a primary key here but not auto-incremented, so rows must arrive with
        ''' their IDs.
        ''' </summary>
        Private Sub InitClass()
            Me.columnEmployeeID = MyBase.Columns.Add("EmployeeID", GetType(Integer))
            Me.columnName = MyBase.Columns.Add("Name", GetType(String))
            Me.columnPhoto = MyBase.Columns.Add("Photo", GetType(Byte()))
            ' Unlike the Employees table, Inactive has no default value here, so a new row holds
            ' DBNull until set.
            Me.columnInactive = MyBase.Columns.Add("Inactive", GetType(Boolean))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnEmployeeID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New EmployeeListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(EmployeeListRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for the employee list. Every column has a property.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeeListRow
        Inherits DataRow

        Private tableEmployeeList As EmployeeListDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because EmployeeListDataTable creates all rows of this type.
            Me.tableEmployeeList = CType(Me.Table, EmployeeListDataTable)
        End Sub

        ''' <summary>
        ''' Has no try/catch, so a DBNull key raises InvalidCastException unwrapped. The key has no
        ''' auto-increment, so the row must have been given one.
        ''' </summary>
        Public ReadOnly Property EmployeeID() As Integer
            Get
                Return CType(Me(Me.tableEmployeeList.EmployeeIDColumn), Integer)
            End Get
        End Property

        ''' <summary>
        ''' A DBNull Name throws StrongTypingException.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableEmployeeList.NameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored byte array. A row with no photo throws StrongTypingException, not
        ''' Nothing.
        ''' </summary>
        Public ReadOnly Property Photo() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableEmployeeList.PhotoColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' DBNull cannot become a Boolean. Because this column has no default, reading it on a row
        ''' where it was never set throws StrongTypingException.
        ''' </summary>
        Public ReadOnly Property Inactive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tableEmployeeList.InactiveColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class EmployeeListRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Product list keyed on ProductID. Only UnitPrice has a typed accessor on the row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductListDataTable
        Inherits DataTable

        ''' <summary>
        ''' ProductID is cached for the constraint, and UnitPrice for the row property. Name is
        ''' reached by name only.
        ''' </summary>
        Private columnProductID As DataColumn
        Private columnUnitPrice As DataColumn

        Friend Sub New()
            MyBase.New("ProductList")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Used by ProductListRow.UnitPrice.
        ''' </summary>
        Friend ReadOnly Property UnitPriceColumn() As DataColumn
            Get
                Return Me.columnUnitPrice
            End Get
        End Property

        ''' <summary>
        ''' Finds by the integer key, or returns Nothing.
        ''' </summary>
        Public Function FindByProductID(ByVal ProductID As Integer) As ProductListRow
            Return CType(Me.Rows.Find(New Object() {ProductID}), ProductListRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ProductListDataTable = CType(MyBase.Clone, ProductListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ProductListDataTable
        End Function

        Friend Sub InitVars()
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnUnitPrice = MyBase.Columns("UnitPrice")
        End Sub

        ''' <summary>
        ''' Ordinals: ProductID 0, Name 1, UnitPrice 2. The key is not auto-incremented.
        ''' </summary>
        Private Sub InitClass()
            Me.columnProductID = MyBase.Columns.Add("ProductID", GetType(Integer))
            MyBase.Columns.Add("Name", GetType(String))
            Me.columnUnitPrice = MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnProductID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ProductListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProductListRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row exposing only UnitPrice.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductListRow
        Inherits DataRow

        Private tableProductList As ProductListDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableProductList = CType(Me.Table, ProductListDataTable)
        End Sub

        ''' <summary>
        ''' DBNull cannot be cast to Decimal, so a missing price throws StrongTypingException. There
        ''' is no null check method.
        ''' </summary>
        Public ReadOnly Property UnitPrice() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableProductList.UnitPriceColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductListRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Flat sales rows with no key and no cached columns. Values are reached by name or ordinal
    ''' only.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceSalesDataTable
        Inherits DataTable

        Friend Sub New()
            MyBase.New("ServiceSales")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Same as Rows.Count, hidden from property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Public Overrides Function Clone() As DataTable
            Dim cln As ServiceSalesDataTable = CType(MyBase.Clone, ServiceSalesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ServiceSalesDataTable
        End Function

        ''' <summary>
        ''' Nothing is cached, so there is nothing to rebind after Clone.
        ''' </summary>
        Friend Sub InitVars()
        End Sub

        ''' <summary>
        ''' Eleven columns, from PurchaseID (0) to PurchaseType (10). The names and types match
        ''' PurchaseDetails and Purchases where they overlap.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("PurchaseID", GetType(Integer))
            MyBase.Columns.Add("PurchaseDate", GetType(Date))
            MyBase.Columns.Add("FirstName", GetType(String))
            MyBase.Columns.Add("CustomerID", GetType(String))
            MyBase.Columns.Add("Quantity", GetType(Integer))
            MyBase.Columns.Add("ServiceCategoryName", GetType(String))
            MyBase.Columns.Add("ServiceName", GetType(String))
            MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            ' Discount is a String column here, although the purchase lines carry an Integer
            ' DiscountID. The values are stored as text exactly as supplied.
            MyBase.Columns.Add("Discount", GetType(String))
            MyBase.Columns.Add("PurchasePrice", GetType(Decimal))
            ' PurchaseType is an Integer, as in PurchaseDetails.
            MyBase.Columns.Add("PurchaseType", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ServiceSalesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ServiceSalesRow)
        End Function
    End Class

    ''' <summary>
    ''' Has no typed accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceSalesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceSalesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Has the same columns, in the same order and with the same types, as ServiceSales. A row's
    ''' ItemArray can therefore be assigned to a row of either table.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductSalesDataTable
        Inherits DataTable

        Friend Sub New()
            MyBase.New("ProductSales")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        Public Overrides Function Clone() As DataTable
            Dim cln As ProductSalesDataTable = CType(MyBase.Clone, ProductSalesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ProductSalesDataTable
        End Function

        Friend Sub InitVars()
        End Sub

        ''' <summary>
        ''' The column names, including ServiceCategoryName and ServiceName, are identical to those
        ''' of ServiceSales.
        ''' </summary>
        Private Sub InitClass()
            MyBase.Columns.Add("PurchaseID", GetType(Integer))
            MyBase.Columns.Add("PurchaseDate", GetType(Date))
            MyBase.Columns.Add("FirstName", GetType(String))
            MyBase.Columns.Add("CustomerID", GetType(String))
            MyBase.Columns.Add("Quantity", GetType(Integer))
            MyBase.Columns.Add("ServiceCategoryName", GetType(String))
            MyBase.Columns.Add("ServiceName", GetType(String))
            MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            ' Discount is a String column here, as in ServiceSales.
            MyBase.Columns.Add("Discount", GetType(String))
            MyBase.Columns.Add("PurchasePrice", GetType(Decimal))
            MyBase.Columns.Add("PurchaseType", GetType(Integer))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ProductSalesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProductSalesRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductSalesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductSalesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Service list keyed on ServiceID, with Name and Price exposed on the typed row.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceListDataTable
        Inherits DataTable

        ''' <summary>
        ''' All three are cached. Only Name and Price have Friend accessors.
        ''' </summary>
        Private columnServiceID As DataColumn
        Private columnName As DataColumn
        Private columnPrice As DataColumn

        Friend Sub New()
            MyBase.New("ServiceList")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Used by ServiceListRow.Name.
        ''' </summary>
        Friend ReadOnly Property NameColumn() As DataColumn
            Get
                Return Me.columnName
            End Get
        End Property

        ''' <summary>
        ''' Used by ServiceListRow.Price.
        ''' </summary>
        Friend ReadOnly Property PriceColumn() As DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property

        ''' <summary>
        ''' Finds by ServiceID, or returns Nothing.
        ''' </summary>
        Public Function FindByServiceID(ByVal ServiceID As Integer) As ServiceListRow
            Return CType(Me.Rows.Find(New Object() {ServiceID}), ServiceListRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ServiceListDataTable = CType(MyBase.Clone, ServiceListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ServiceListDataTable
        End Function

        Friend Sub InitVars()
            Me.columnServiceID = MyBase.Columns("ServiceID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnPrice = MyBase.Columns("Price")
        End Sub

        ''' <summary>
        ''' Ordinals: ServiceID 0, Name 1, Price 2. The key is not auto-incremented.
        ''' </summary>
        Private Sub InitClass()
            Me.columnServiceID = MyBase.Columns.Add("ServiceID", GetType(Integer))
            Me.columnName = MyBase.Columns.Add("Name", GetType(String))
            Me.columnPrice = MyBase.Columns.Add("Price", GetType(Decimal))
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnServiceID}, True))
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ServiceListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ServiceListRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for ServiceList.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceListRow
        Inherits DataRow

        Private tableServiceList As ServiceListDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tableServiceList = CType(Me.Table, ServiceListDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull Name throws StrongTypingException.
        ''' </summary>
        Public ReadOnly Property Name() As String
            Get
                Try
                    Return CType(Me(Me.tableServiceList.NameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' A DBNull Price throws StrongTypingException, because DBNull cannot become a Decimal.
        ''' </summary>
        Public ReadOnly Property Price() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableServiceList.PriceColumn), Decimal)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceListRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Product table keyed on an auto-incremented ProductID. Stock levels are Short, and
    ''' Discontinued and OnSale default to False.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductsDataTable
        Inherits DataTable

        ''' <summary>
        ''' ProductID is cached for the constraint. The other five back the typed ProductsRow
        ''' properties.
        ''' </summary>
        Private columnProductID As DataColumn
        Private columnProductName As DataColumn
        Private columnQuantityPerUnit As DataColumn
        Private columnUnitsInStock As DataColumn
        Private columnUnitsOnOrder As DataColumn
        Private columnReorderLevel As DataColumn

        Friend Sub New()
            MyBase.New("Products")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Same as Rows.Count, hidden from property grids.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' These Friend accessors feed ProductsRow. ProductID, UnitPrice and the flag columns have
        ''' no typed row property.
        ''' </summary>
        Friend ReadOnly Property ProductNameColumn() As DataColumn
            Get
                Return Me.columnProductName
            End Get
        End Property

        Friend ReadOnly Property QuantityPerUnitColumn() As DataColumn
            Get
                Return Me.columnQuantityPerUnit
            End Get
        End Property

        Friend ReadOnly Property UnitsInStockColumn() As DataColumn
            Get
                Return Me.columnUnitsInStock
            End Get
        End Property

        Friend ReadOnly Property UnitsOnOrderColumn() As DataColumn
            Get
                Return Me.columnUnitsOnOrder
            End Get
        End Property

        Friend ReadOnly Property ReorderLevelColumn() As DataColumn
            Get
                Return Me.columnReorderLevel
            End Get
        End Property

        ''' <summary>
        ''' Typed indexer. A bad index throws IndexOutOfRangeException.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As ProductsRow
            Get
                Return CType(Me.Rows(index), ProductsRow)
            End Get
        End Property

        ''' <summary>
        ''' Finds a product by key. Products added in memory have negative IDs.
        ''' </summary>
        Public Function FindByProductID(ByVal ProductID As Integer) As ProductsRow
            Return CType(Me.Rows.Find(New Object() {ProductID}), ProductsRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ProductsDataTable = CType(MyBase.Clone, ProductsDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ProductsDataTable
        End Function

        ''' <summary>
        ''' Rebinds the six cached columns by name after Clone.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnProductID = MyBase.Columns("ProductID")
            Me.columnProductName = MyBase.Columns("ProductName")
            Me.columnQuantityPerUnit = MyBase.Columns("QuantityPerUnit")
            Me.columnUnitsInStock = MyBase.Columns("UnitsInStock")
            Me.columnUnitsOnOrder = MyBase.Columns("UnitsOnOrder")
            Me.columnReorderLevel = MyBase.Columns("ReorderLevel")
        End Sub

        ''' <summary>
        ''' Twelve columns. ProductName is ordinal 1 and QuantityPerUnit is 4, because the two
        ''' integer ID columns sit between them.
        ''' </summary>
        Private Sub InitClass()
            Me.columnProductID = MyBase.Columns.Add("ProductID", GetType(Integer))
            Me.columnProductName = MyBase.Columns.Add("ProductName", GetType(String))
            MyBase.Columns.Add("ProductCategoryID", GetType(Integer))
            MyBase.Columns.Add("SupplierID", GetType(Integer))
            ' QuantityPerUnit is free text, not a number.
            Me.columnQuantityPerUnit = MyBase.Columns.Add("QuantityPerUnit", GetType(String))
            MyBase.Columns.Add("UnitPrice", GetType(Decimal))
            ' UnitsInStock, UnitsOnOrder and ReorderLevel are Short, limited to -32768 to 32767. A
            ' count above 32767 cannot be stored.
            Me.columnUnitsInStock = MyBase.Columns.Add("UnitsInStock", GetType(Short))
            Me.columnUnitsOnOrder = MyBase.Columns.Add("UnitsOnOrder", GetType(Short))
            Me.columnReorderLevel = MyBase.Columns.Add("ReorderLevel", GetType(Short))
            MyBase.Columns.Add("Discontinued", GetType(Boolean))
            MyBase.Columns.Add("OnSale", GetType(Boolean))
            ' Makes ProductID the primary key, which FindByProductID depends on.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnProductID}, True))
            ' Seed and step of -1 give new products -1, -2 and so on.
            Me.columnProductID.AutoIncrement = True
            Me.columnProductID.AutoIncrementSeed = -1
            Me.columnProductID.AutoIncrementStep = -1
            ' Both flags default to False, so a new product row reads False rather than DBNull
            ' until changed.
            MyBase.Columns("Discontinued").DefaultValue = False
            MyBase.Columns("OnSale").DefaultValue = False
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ProductsRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ProductsRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for Products with name and stock accessors.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductsRow
        Inherits DataRow

        Private tableProducts As ProductsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because ProductsDataTable creates every row of this type.
            Me.tableProducts = CType(Me.Table, ProductsDataTable)
        End Sub

        ''' <summary>
        ''' A DBNull ProductName throws StrongTypingException.
        ''' </summary>
        Public ReadOnly Property ProductName() As String
            Get
                Try
                    Return CType(Me(Me.tableProducts.ProductNameColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' A DBNull QuantityPerUnit throws StrongTypingException.
        ''' </summary>
        Public ReadOnly Property QuantityPerUnit() As String
            Get
                Try
                    Return CType(Me(Me.tableProducts.QuantityPerUnitColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' The value is cast straight to Short. DBNull throws StrongTypingException, and there is
        ''' no null check method for the stock columns.
        ''' </summary>
        Public ReadOnly Property UnitsInStock() As Short
            Get
                Try
                    Return CType(Me(Me.tableProducts.UnitsInStockColumn), Short)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same handling as UnitsInStock.
        ''' </summary>
        Public ReadOnly Property UnitsOnOrder() As Short
            Get
                Try
                    Return CType(Me(Me.tableProducts.UnitsOnOrderColumn), Short)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' Same handling as UnitsInStock, and it cannot hold levels above 32767.
        ''' </summary>
        Public ReadOnly Property ReorderLevel() As Short
            Get
                Try
                    Return CType(Me(Me.tableProducts.ReorderLevelColumn), Short)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductsRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Service table keyed on an auto-incremented ServiceID. Only the key column is cached.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServicesDataTable
        Inherits DataTable

        Private columnServiceID As DataColumn

        Friend Sub New()
            MyBase.New("Services")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Finds a service by ID. IDs for services added in memory are negative.
        ''' </summary>
        Public Function FindByServiceID(ByVal ServiceID As Integer) As ServicesRow
            Return CType(Me.Rows.Find(New Object() {ServiceID}), ServicesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ServicesDataTable = CType(MyBase.Clone, ServicesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ServicesDataTable
        End Function

        Friend Sub InitVars()
            Me.columnServiceID = MyBase.Columns("ServiceID")
        End Sub

        ''' <summary>
        ''' Ordinals: ServiceID 0, ServiceCategoryID 1, ServiceName 2, Price 3, Time 4, Break 5.
        ''' </summary>
        Private Sub InitClass()
            Me.columnServiceID = MyBase.Columns.Add("ServiceID", GetType(Integer))
            MyBase.Columns.Add("ServiceCategoryID", GetType(Integer))
            MyBase.Columns.Add("ServiceName", GetType(String))
            MyBase.Columns.Add("Price", GetType(Decimal))
            ' Time and Break are Date columns, so they hold full date-time values. Nothing here
            ' restricts them to a time of day.
            MyBase.Columns.Add("Time", GetType(Date))
            MyBase.Columns.Add("Break", GetType(Date))
            ' Makes ServiceID the primary key.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnServiceID}, True))
            ' New services get -1, then -2, and so on.
            Me.columnServiceID.AutoIncrement = True
            Me.columnServiceID.AutoIncrementSeed = -1
            Me.columnServiceID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ServicesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ServicesRow)
        End Function
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServicesRow
        Inherits DataRow

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServicesRowChangeEvent
        Inherits EventArgs
    End Class

    ''' <summary>
    ''' Service category table keyed on an auto-incremented ServiceCategoryID. The typed row exposes
    ''' the key, the icon and the background colour.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceCategoriesDataTable
        Inherits DataTable

        ''' <summary>
        ''' Set in InitClass and reset by InitVars after Clone. They back the Friend accessors
        ''' below.
        ''' </summary>
        Private columnServiceCategoryID As DataColumn
        Private columnSmallIcon As DataColumn
        Private columnBackColour As DataColumn

        Friend Sub New()
            MyBase.New("ServiceCategories")
            Me.InitClass()
        End Sub

        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            InitTable(Me, table)
        End Sub

        ''' <summary>
        ''' Used by ServiceCategoriesRow.ServiceCategoryID.
        ''' </summary>
        Friend ReadOnly Property ServiceCategoryIDColumn() As DataColumn
            Get
                Return Me.columnServiceCategoryID
            End Get
        End Property

        ''' <summary>
        ''' Used by ServiceCategoriesRow.SmallIcon.
        ''' </summary>
        Friend ReadOnly Property SmallIconColumn() As DataColumn
            Get
                Return Me.columnSmallIcon
            End Get
        End Property

        ''' <summary>
        ''' Used by ServiceCategoriesRow.BackColour.
        ''' </summary>
        Friend ReadOnly Property BackColourColumn() As DataColumn
            Get
                Return Me.columnBackColour
            End Get
        End Property

        ''' <summary>
        ''' Finds a category by key, or returns Nothing.
        ''' </summary>
        Public Function FindByServiceCategoryID(ByVal ServiceCategoryID As Integer) As ServiceCategoriesRow
            Return CType(Me.Rows.Find(New Object() {ServiceCategoryID}), ServiceCategoriesRow)
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As ServiceCategoriesDataTable = CType(MyBase.Clone, ServiceCategoriesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New ServiceCategoriesDataTable
        End Function

        ''' <summary>
        ''' Rebinds all three cached columns by name. ServiceCategoryName and Description are not
        ''' cached.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnServiceCategoryID = MyBase.Columns("ServiceCategoryID")
            Me.columnSmallIcon = MyBase.Columns("SmallIcon")
            Me.columnBackColour = MyBase.Columns("BackColour")
        End Sub

        ''' <summary>
        ''' Ordinals: ServiceCategoryID 0, ServiceCategoryName 1, Description 2, SmallIcon 3,
        ''' BackColour 4.
        ''' </summary>
        Private Sub InitClass()
            Me.columnServiceCategoryID = MyBase.Columns.Add("ServiceCategoryID", GetType(Integer))
            MyBase.Columns.Add("ServiceCategoryName", GetType(String))
            MyBase.Columns.Add("Description", GetType(String))
            Me.columnSmallIcon = MyBase.Columns.Add("SmallIcon", GetType(Byte()))
            ' BackColour is stored as a plain Integer. This table applies no conversion or range
            ' check to it.
            Me.columnBackColour = MyBase.Columns.Add("BackColour", GetType(Integer))
            ' Makes ServiceCategoryID the primary key, so FindByServiceCategoryID works and
            ' duplicates are rejected.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnServiceCategoryID}, True))
            ' Categories added in memory get -1, -2 and so on.
            Me.columnServiceCategoryID.AutoIncrement = True
            Me.columnServiceCategoryID.AutoIncrementSeed = -1
            Me.columnServiceCategoryID.AutoIncrementStep = -1
        End Sub

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New ServiceCategoriesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(ServiceCategoriesRow)
        End Function
    End Class

    ''' <summary>
    ''' Typed row for ServiceCategories.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceCategoriesRow
        Inherits DataRow

        Private tableServiceCategories As ServiceCategoriesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' The cast holds because ServiceCategoriesDataTable creates every row of this type.
            Me.tableServiceCategories = CType(Me.Table, ServiceCategoriesDataTable)
        End Sub

        ''' <summary>
        ''' Has no try/catch, so a DBNull key raises InvalidCastException directly. Auto-increment
        ''' fills it on new rows.
        ''' </summary>
        Public ReadOnly Property ServiceCategoryID() As Integer
            Get
                Return CType(Me(Me.tableServiceCategories.ServiceCategoryIDColumn), Integer)
            End Get
        End Property

        ''' <summary>
        ''' Returns the stored bytes. A category without an icon throws StrongTypingException, not
        ''' Nothing.
        ''' </summary>
        Public ReadOnly Property SmallIcon() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableServiceCategories.SmallIconColumn), Byte())
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property

        ''' <summary>
        ''' A DBNull BackColour throws StrongTypingException. Call IsNull on the column first when a
        ''' category may have no colour.
        ''' </summary>
        Public ReadOnly Property BackColour() As Integer
            Get
                Try
                    Return CType(Me(Me.tableServiceCategories.BackColourColumn), Integer)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
        End Property
    End Class

    ''' <summary>
    ''' An EventArgs subclass with no members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class ServiceCategoriesRowChangeEvent
        Inherits EventArgs
    End Class

End Class
