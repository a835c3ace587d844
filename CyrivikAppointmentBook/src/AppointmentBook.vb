' Defines a typed DataSet with two tables. The product-category table is keyed by an auto-numbered
' integer that counts down from -1. The customer-history table has no key and holds one priced,
' dated service per row. Each table class builds its columns in InitClass, caches them in fields
' that InitVars can look up again by name, and creates rows of its own row class through
' NewRowFromBuilder. Each row class reads and writes cells through those cached columns; reading a
' DBNull cell throws a StrongTypingException, so callers check the matching IsXNull method first.
' Row change and delete notifications are raised again as typed events that carry the typed row
' and the action.
Partial Public Class AppointmentBook
    Inherits Global.System.Data.DataSet

    Partial Public Class ProductCategoriesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' The column fields are filled by InitClass when the table builds its schema, and filled
        ''' again by InitVars after Clone. The row class reaches every cell through these fields, so
        ''' all of them must point at columns of this very table instance.
        ''' </summary>
        Private columnProductCategoryID As Global.System.Data.DataColumn

        Private columnDescription As Global.System.Data.DataColumn

        ''' <summary>
        ''' Picture, SmallIcon and LargeIcon are Byte() columns with no size limit or format check
        ''' set here, so any array, including an empty one, is accepted.
        ''' </summary>
        Private columnPicture As Global.System.Data.DataColumn

        Private columnSmallIcon As Global.System.Data.DataColumn

        Private columnLargeIcon As Global.System.Data.DataColumn

        Private columnProductCategoryName As Global.System.Data.DataColumn

        ''' <summary>
        ''' The Friend column accessors let the row class inside this assembly index cells by
        ''' DataColumn object rather than by name, which skips a name lookup on each read.
        ''' </summary>
        Friend ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Friend ReadOnly Property PictureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPicture
            End Get
        End Property

        Friend ReadOnly Property SmallIconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSmallIcon
            End Get
        End Property

        Friend ReadOnly Property LargeIconColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLargeIcon
            End Get
        End Property

        Friend ReadOnly Property ProductCategoryNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProductCategoryName
            End Get
        End Property

        ''' <summary>
        ''' Casts the untyped row at that position to the typed row; an index outside 0 to
        ''' Rows.Count - 1 throws from the Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As ProductCategoriesRow
            Get
                Return CType(Me.Rows(index), ProductCategoriesRow)
            End Get
        End Property

        ''' <summary>
        ''' The row must come from NewProductCategoriesRow on this same table and must not be added
        ''' yet; a row from another table, or one added twice, is rejected by Rows.Add.
        ''' </summary>
        Public Overloads Sub AddProductCategoriesRow(ByVal row As ProductCategoriesRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one step. On an empty table the first call yields
        ''' ProductCategoryID -1 and the second -2. Duplicate names or descriptions are allowed,
        ''' because only the ID column is unique.
        ''' </summary>
        Public Overloads Function AddProductCategoriesRow(ByVal Description As String, ByVal Picture As Byte(), ByVal SmallIcon As Byte(), ByVal LargeIcon As Byte(), ByVal ProductCategoryName As String) As ProductCategoriesRow
            Dim rowProductCategoriesRow As ProductCategoriesRow = CType(Me.NewRow, ProductCategoriesRow)
            ' The leading Nothing leaves ProductCategoryID at the AutoIncrement key that NewRow
            ' already gave it. The array order must match the column order in InitClass:
            ' Description, Picture, SmallIcon, LargeIcon, ProductCategoryName.
            rowProductCategoriesRow.ItemArray = New Object() {Nothing, Description, Picture, SmallIcon, LargeIcon, ProductCategoryName}
            ' Adding runs the unique-key check and raises the changing and changed events, so
            ' handlers see the new row before it is returned to the caller.
            Me.Rows.Add(rowProductCategoriesRow)
            Return rowProductCategoriesRow
        End Function

        ''' <summary>
        ''' Rows.Find works only because InitClass makes ProductCategoryID the primary key. It
        ''' returns Nothing when no row has that ID, so FindByProductCategoryID(5) on a table
        ''' holding only -1 and -2 gives Nothing rather than throwing.
        ''' </summary>
        Public Function FindByProductCategoryID(ByVal ProductCategoryID As Integer) As ProductCategoriesRow
            Return CType(Me.Rows.Find(New Object() {ProductCategoryID}), ProductCategoriesRow)
        End Function

        ''' <summary>
        ''' Enumerates the Rows collection, so each item arrives typed as Object and must be cast to
        ''' ProductCategoriesRow by the caller.
        ''' </summary>
        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a fresh instance from CreateInstance. InitVars
        ''' then looks each column up again by name, so that the copy's fields point at the copy's
        ''' own columns and not at columns it does not hold.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As ProductCategoriesDataTable = CType(MyBase.Clone, ProductCategoriesDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' DataTable calls this when it needs a blank table of the same type, as in Clone, so
        ''' copies stay ProductCategoriesDataTable instead of plain DataTable.
        ''' </summary>
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ProductCategoriesDataTable
        End Function

        ''' <summary>
        ''' Looks columns up by their schema names; if a name were changed in InitClass but not
        ''' here, the field would end up Nothing and every row accessor for that column would fail.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnProductCategoryID = MyBase.Columns("ProductCategoryID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnPicture = MyBase.Columns("Picture")
            Me.columnSmallIcon = MyBase.Columns("SmallIcon")
            Me.columnLargeIcon = MyBase.Columns("LargeIcon")
            Me.columnProductCategoryName = MyBase.Columns("ProductCategoryName")
        End Sub

        ''' <summary>
        ''' The Add calls fix the column order that AddProductCategoriesRow's ItemArray relies on,
        ''' so adding or moving a column means editing both places.
        ''' </summary>
        Private Sub InitClass()
            Me.columnProductCategoryID = New Global.System.Data.DataColumn("ProductCategoryID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductCategoryID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnPicture = New Global.System.Data.DataColumn("Picture", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPicture)
            Me.columnSmallIcon = New Global.System.Data.DataColumn("SmallIcon", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSmallIcon)
            Me.columnLargeIcon = New Global.System.Data.DataColumn("LargeIcon", GetType(Byte()), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLargeIcon)
            Me.columnProductCategoryName = New Global.System.Data.DataColumn("ProductCategoryName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProductCategoryName)
            ' Passing True makes this constraint the primary key, which is what
            ' FindByProductCategoryID needs for Rows.Find.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProductCategoryID}, True))
            Me.columnProductCategoryID.AutoIncrement = True
            ' With seed -1 and step -1, new rows get -1, -2, -3 and so on, so keys made in memory
            ' do not collide with zero or positive IDs put into the table.
            Me.columnProductCategoryID.AutoIncrementSeed = -1
            Me.columnProductCategoryID.AutoIncrementStep = -1
            ' Keeps the key from ever holding DBNull, which is why the ProductCategoryID getter
            ' has no DBNull handling of its own.
            Me.columnProductCategoryID.AllowDBNull = False
            Me.columnProductCategoryID.Unique = True
        End Sub

        ''' <summary>
        ''' Gives a detached row that already has its next negative ID but is not yet in Rows; it
        ''' must be passed to AddProductCategoriesRow to join the table.
        ''' </summary>
        Public Function NewProductCategoriesRow() As ProductCategoriesRow
            Return CType(Me.NewRow, ProductCategoriesRow)
        End Function

        ''' <summary>
        ''' DataTable calls this for every row it creates, including rows loaded or merged in, so
        ''' every row in this table is a ProductCategoriesRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ProductCategoriesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ProductCategoriesRow)
        End Function

        ''' <summary>
        ''' The base call runs first, so handlers of the plain DataTable RowChanged event are called
        ''' before the typed event fires.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent ProductCategoriesRowChanged(Me, New ProductCategoriesRowChangeEvent(CType(e.Row, ProductCategoriesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Both the untyped and the typed changing handlers run before the change is committed; an
        ''' exception thrown from either one stops the change.
        ''' </summary>
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent ProductCategoriesRowChanging(Me, New ProductCategoriesRowChangeEvent(CType(e.Row, ProductCategoriesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent ProductCategoriesRowDeleted(Me, New ProductCategoriesRowChangeEvent(CType(e.Row, ProductCategoriesRow), e.Action))
        End Sub

        ''' <summary>
        ''' The same order applies to deletes: the base DataTable event runs first, then the typed
        ''' event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent ProductCategoriesRowDeleting(Me, New ProductCategoriesRowChangeEvent(CType(e.Row, ProductCategoriesRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the collection at once, unlike DataRow.Delete, which
        ''' only marks it as Deleted and keeps it until changes are accepted.
        ''' </summary>
        Public Sub RemoveProductCategoriesRow(ByVal row As ProductCategoriesRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductCategoriesRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Caches the owning table so each accessor can use its typed column properties without
        ''' casting Me.Table on every call.
        ''' </summary>
        Private tableProductCategories As ProductCategoriesDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The table is cast once here; a row built for any other table type would fail at this
            ' cast.
            Me.tableProductCategories = CType(Me.Table, ProductCategoriesDataTable)
        End Sub

        ''' <summary>
        ''' ProductCategoryID is the only getter with no DBNull guard, since its column has
        ''' AllowDBNull = False.
        ''' </summary>
        Public Property ProductCategoryID() As Integer
            Get
                Return CType(Me(Me.tableProductCategories.ProductCategoryIDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableProductCategories.ProductCategoryIDColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' The nullable accessors all follow the same pattern: a DBNull cell makes the CType fail
        ''' with InvalidCastException, and the getter throws it again as StrongTypingException with
        ''' the original kept as the inner exception.
        ''' </summary>
        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableProductCategories.DescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' For example, reading Description on a row built with Nothing for Description
                    ' ends up here; calling IsDescriptionNull first avoids the exception.
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProductCategories.DescriptionColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the array held in the cell; changes made to it are not reported to the table as
        ''' row changes.
        ''' </summary>
        Public Property Picture() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableProductCategories.PictureColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableProductCategories.PictureColumn) = value
            End Set
        End Property

        Public Property SmallIcon() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableProductCategories.SmallIconColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableProductCategories.SmallIconColumn) = value
            End Set
        End Property

        Public Property LargeIcon() As Byte()
            Get
                Try
                    Return CType(Me(Me.tableProductCategories.LargeIconColumn), Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Byte())
                Me(Me.tableProductCategories.LargeIconColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Setting Nothing through this property is not the same as calling
        ''' SetProductCategoryNameNull, which stores DBNull explicitly.
        ''' </summary>
        Public Property ProductCategoryName() As String
            Get
                Try
                    Return CType(Me(Me.tableProductCategories.ProductCategoryNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableProductCategories.ProductCategoryNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXNull/SetXNull pair checks or stores DBNull in its column, and is the only safe
        ''' way to test a cell before calling a getter that throws on DBNull.
        ''' </summary>
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableProductCategories.DescriptionColumn)
        End Function

        ''' <summary>
        ''' Storing DBNull raises the same changing and changed events as any other value change.
        ''' </summary>
        Public Sub SetDescriptionNull()
            Me(Me.tableProductCategories.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsPictureNull() As Boolean
            Return Me.IsNull(Me.tableProductCategories.PictureColumn)
        End Function

        Public Sub SetPictureNull()
            Me(Me.tableProductCategories.PictureColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsSmallIconNull() As Boolean
            Return Me.IsNull(Me.tableProductCategories.SmallIconColumn)
        End Function

        Public Sub SetSmallIconNull()
            Me(Me.tableProductCategories.SmallIconColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsLargeIconNull() As Boolean
            Return Me.IsNull(Me.tableProductCategories.LargeIconColumn)
        End Function

        Public Sub SetLargeIconNull()
            Me(Me.tableProductCategories.LargeIconColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsProductCategoryNameNull() As Boolean
            Return Me.IsNull(Me.tableProductCategories.ProductCategoryNameColumn)
        End Function

        Public Sub SetProductCategoryNameNull()
            Me(Me.tableProductCategories.ProductCategoryNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class ProductCategoriesRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' The row and the action are set once in the constructor and exposed read-only, so
        ''' handlers cannot swap the row they are told about.
        ''' </summary>
        Private eventRow As ProductCategoriesRow

        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Created by the table's OnRow* overrides with the row cast to the typed row and the
        ''' DataRowAction taken from the base event.
        ''' </summary>
        Public Sub New(ByVal row As ProductCategoriesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As ProductCategoriesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomerHistoryDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable

        ''' <summary>
        ''' The four typed events fire from the OnRow* overrides after the matching base DataTable
        ''' event.
        ''' </summary>
        Public Event CustomerHistoryRowDeleting As CustomerHistoryRowChangeEventHandler

        Public Event CustomerHistoryRowDeleted As CustomerHistoryRowChangeEventHandler

        Public Event CustomerHistoryRowChanging As CustomerHistoryRowChangeEventHandler

        Public Event CustomerHistoryRowChanged As CustomerHistoryRowChangeEventHandler

        ''' <summary>
        ''' This table defines no primary key or unique constraint, so duplicate rows are allowed
        ''' and it has no Find method.
        ''' </summary>
        Private columnCustomer As Global.System.Data.DataColumn

        Private columnCustomerID As Global.System.Data.DataColumn

        Private columnFirstName As Global.System.Data.DataColumn

        Private columnPrice As Global.System.Data.DataColumn

        Private columnStartDate As Global.System.Data.DataColumn

        Private columnMemo As Global.System.Data.DataColumn

        Private columnServiceCategoryName As Global.System.Data.DataColumn

        Private columnServiceName As Global.System.Data.DataColumn

        ''' <summary>
        ''' Builds the schema under the fixed name CustomerHistory; the no-argument constructor is
        ''' the one CreateInstance uses.
        ''' </summary>
        Friend Sub New()
            MyBase.New("CustomerHistory")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies the table-level settings of an existing table but adds no columns, so InitVars
        ''' must run afterwards, once columns exist, before any row accessor is used.
        ''' </summary>
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New(table.TableName)
            ' Case sensitivity, locale and namespace are copied only where the source table
            ' differs from its DataSet, so a table that inherits these settings keeps inheriting
            ' them.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their culture names, so two CultureInfo objects for the same
            ' culture count as equal.
            If table.Locale.ToString <> table.DataSet.Locale.ToString Then
                Me.Locale = table.Locale
            End If
            If table.Namespace <> table.DataSet.Namespace Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix, MinimumCapacity and DisplayExpression are always copied, with no check
            ' against the DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
            Me.DisplayExpression = table.DisplayExpression
        End Sub

        ''' <summary>
        ''' Browsable(False) hides Count from designers and property grids; its value is just
        ''' Rows.Count.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property CustomerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomer
            End Get
        End Property

        Friend ReadOnly Property CustomerIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property

        Friend ReadOnly Property FirstNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFirstName
            End Get
        End Property

        Friend ReadOnly Property PriceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrice
            End Get
        End Property

        Friend ReadOnly Property StartDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStartDate
            End Get
        End Property

        Friend ReadOnly Property MemoColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Friend ReadOnly Property ServiceCategoryNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceCategoryName
            End Get
        End Property

        Friend ReadOnly Property ServiceNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceName
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at that index; an out-of-range index throws from the Rows collection.
        ''' </summary>
        Public Default ReadOnly Property Item(ByVal index As Integer) As CustomerHistoryRow
            Get
                Return CType(Me.Rows(index), CustomerHistoryRow)
            End Get
        End Property

        ''' <summary>
        ''' Accepts only a detached row created by this table; there is no key check, so any number
        ''' of equal rows can be added.
        ''' </summary>
        Public Overloads Sub AddCustomerHistoryRow(ByVal row As CustomerHistoryRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' With no auto-numbered column, every cell comes from the arguments. Price and StartDate
        ''' are value types here, so this overload cannot store DBNull in them; SetPriceNull or
        ''' SetStartDateNull on the returned row can.
        ''' </summary>
        Public Overloads Function AddCustomerHistoryRow(ByVal Customer As String, ByVal CustomerID As String, ByVal FirstName As String, ByVal Price As Decimal, ByVal StartDate As Date, ByVal Memo As String, ByVal ServiceCategoryName As String, ByVal ServiceName As String) As CustomerHistoryRow
            Dim rowCustomerHistoryRow As CustomerHistoryRow = CType(Me.NewRow, CustomerHistoryRow)
            ' The array order must match the column order in InitClass: Customer, CustomerID,
            ' FirstName, Price, StartDate, Memo, ServiceCategoryName, ServiceName.
            rowCustomerHistoryRow.ItemArray = New Object() {Customer, CustomerID, FirstName, Price, StartDate, Memo, ServiceCategoryName, ServiceName}
            Me.Rows.Add(rowCustomerHistoryRow)
            Return rowCustomerHistoryRow
        End Function

        Public Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' As in the category table, InitVars rebinds the cached column fields to the clone's own
        ''' columns after the base copy.
        ''' </summary>
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As CustomerHistoryDataTable = CType(MyBase.Clone, CustomerHistoryDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CustomerHistoryDataTable
        End Function

        ''' <summary>
        ''' Looks each column up by the name given in InitClass; a name left out of step makes the
        ''' matching field Nothing.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnCustomer = MyBase.Columns("Customer")
            Me.columnCustomerID = MyBase.Columns("CustomerID")
            Me.columnFirstName = MyBase.Columns("FirstName")
            Me.columnPrice = MyBase.Columns("Price")
            Me.columnStartDate = MyBase.Columns("StartDate")
            Me.columnMemo = MyBase.Columns("Memo")
            Me.columnServiceCategoryName = MyBase.Columns("ServiceCategoryName")
            Me.columnServiceName = MyBase.Columns("ServiceName")
        End Sub

        ''' <summary>
        ''' Column order here is the order AddCustomerHistoryRow's ItemArray depends on.
        ''' </summary>
        Private Sub InitClass()
            Me.columnCustomer = New Global.System.Data.DataColumn("Customer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomer)
            Me.columnCustomerID = New Global.System.Data.DataColumn("CustomerID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCustomerID)
            Me.columnFirstName = New Global.System.Data.DataColumn("FirstName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFirstName)
            ' Price is Decimal, so amounts keep exact decimal digits; 19.99 is stored as 19.99 and
            ' not as a nearby binary fraction.
            Me.columnPrice = New Global.System.Data.DataColumn("Price", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPrice)
            Me.columnStartDate = New Global.System.Data.DataColumn("StartDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnStartDate)
            Me.columnMemo = New Global.System.Data.DataColumn("Memo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMemo)
            Me.columnServiceCategoryName = New Global.System.Data.DataColumn("ServiceCategoryName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceCategoryName)
            Me.columnServiceName = New Global.System.Data.DataColumn("ServiceName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServiceName)
            ' ReadOnly makes ADO.NET reject edits to Customer on a row that already belongs to the
            ' table, so the value has to be in place when the row is built or loaded; the Customer
            ' setter fails on attached rows.
            Me.columnCustomer.ReadOnly = True
        End Sub

        ''' <summary>
        ''' Returns a detached row with every cell DBNull, since no column here has a default or
        ''' auto-number.
        ''' </summary>
        Public Function NewCustomerHistoryRow() As CustomerHistoryRow
            Return CType(Me.NewRow, CustomerHistoryRow)
        End Function

        ''' <summary>
        ''' Makes every row this table creates, including loaded ones, a CustomerHistoryRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CustomerHistoryRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CustomerHistoryRow)
        End Function

        ''' <summary>
        ''' The base event is raised first, then the typed event with the same row and action.
        ''' </summary>
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent CustomerHistoryRowChanged(Me, New CustomerHistoryRowChangeEvent(CType(e.Row, CustomerHistoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent CustomerHistoryRowChanging(Me, New CustomerHistoryRowChangeEvent(CType(e.Row, CustomerHistoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent CustomerHistoryRowDeleted(Me, New CustomerHistoryRowChangeEvent(CType(e.Row, CustomerHistoryRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent CustomerHistoryRowDeleting(Me, New CustomerHistoryRowChangeEvent(CType(e.Row, CustomerHistoryRow), e.Action))
        End Sub

        ''' <summary>
        ''' Removes the row outright rather than marking it Deleted, so no pending deletion is left
        ''' behind for it.
        ''' </summary>
        Public Sub RemoveCustomerHistoryRow(ByVal row As CustomerHistoryRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomerHistoryRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' Set once in the constructor so each accessor reaches the typed column properties without
        ''' casting Me.Table again.
        ''' </summary>
        Private tableCustomerHistory As CustomerHistoryDataTable

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableCustomerHistory = CType(Me.Table, CustomerHistoryDataTable)
        End Sub

        ''' <summary>
        ''' Although public, this setter is rejected for rows already in the table, because
        ''' InitClass marks the Customer column read-only.
        ''' </summary>
        Public Property Customer() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.CustomerColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomerHistory.CustomerColumn) = value
            End Set
        End Property

        Public Property CustomerID() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.CustomerIDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomerHistory.CustomerIDColumn) = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.FirstNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomerHistory.FirstNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' A DBNull Price cannot be turned into Decimal, so the getter throws StrongTypingException
        ''' instead of returning 0; check IsPriceNull first.
        ''' </summary>
        Public Property Price() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.PriceColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableCustomerHistory.PriceColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' StartDate follows the same rule: a DBNull cell throws instead of yielding a default
        ''' Date, so IsStartDateNull is the guard.
        ''' </summary>
        Public Property StartDate() As Date
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.StartDateColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableCustomerHistory.StartDateColumn) = value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.MemoColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomerHistory.MemoColumn) = value
            End Set
        End Property

        Public Property ServiceCategoryName() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.ServiceCategoryNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomerHistory.ServiceCategoryNameColumn) = value
            End Set
        End Property

        Public Property ServiceName() As String
            Get
                Try
                    Return CType(Me(Me.tableCustomerHistory.ServiceNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableCustomerHistory.ServiceNameColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Customer is the one column whose null state can be checked but, once the row is
        ''' attached, not changed, since SetCustomerNull writes through the same read-only column.
        ''' </summary>
        Public Function IsCustomerNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.CustomerColumn)
        End Function

        Public Sub SetCustomerNull()
            Me(Me.tableCustomerHistory.CustomerColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCustomerIDNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.CustomerIDColumn)
        End Function

        Public Sub SetCustomerIDNull()
            Me(Me.tableCustomerHistory.CustomerIDColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsFirstNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.FirstNameColumn)
        End Function

        Public Sub SetFirstNameNull()
            Me(Me.tableCustomerHistory.FirstNameColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Price and StartDate need these helpers most, because their typed setters take value
        ''' types and so can never store DBNull.
        ''' </summary>
        Public Function IsPriceNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.PriceColumn)
        End Function

        Public Sub SetPriceNull()
            Me(Me.tableCustomerHistory.PriceColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableCustomerHistory.StartDateColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsMemoNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.MemoColumn)
        End Function

        Public Sub SetMemoNull()
            Me(Me.tableCustomerHistory.MemoColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsServiceCategoryNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.ServiceCategoryNameColumn)
        End Function

        Public Sub SetServiceCategoryNameNull()
            Me(Me.tableCustomerHistory.ServiceCategoryNameColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsServiceNameNull() As Boolean
            Return Me.IsNull(Me.tableCustomerHistory.ServiceNameColumn)
        End Function

        Public Sub SetServiceNameNull()
            Me(Me.tableCustomerHistory.ServiceNameColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Public Class CustomerHistoryRowChangeEvent
        Inherits Global.System.EventArgs

        ''' <summary>
        ''' Holds the row and the action passed in by the table's OnRow* overrides; neither can be
        ''' changed after construction.
        ''' </summary>
        Private eventRow As CustomerHistoryRow

        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' The row passed in is the one the base event reported, cast to CustomerHistoryRow, and
        ''' the action is that event's DataRowAction.
        ''' </summary>
        Public Sub New(ByVal row As CustomerHistoryRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As CustomerHistoryRow
            Get
                Return Me.eventRow
            End Get
        End Property

        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

End Class
