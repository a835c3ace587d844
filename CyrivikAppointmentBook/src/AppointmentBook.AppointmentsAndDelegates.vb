' Defines the strongly typed appointments table for this DataSet, its typed row and event-argument
' classes, and one row-change delegate per table in the set. A table built with the parameterless
' constructor creates its twelve columns and the primary key on AppointmentID in InitClass; clones
' instead rebind the cached column fields by name through InitVars. Rows are made through
' NewRowFromBuilder, so each AppointmentsRow caches its owning table and reads and writes cells
' through that table's column fields. Every row-change override runs the base DataTable handler
' first and then raises the matching typed event, wrapping the row and action in an
' AppointmentsRowChangeEvent.
Partial Public Class AppointmentBook
    Inherits DataSet

#Region " Class Member Declarations "
#Region "Entities"


    ''' <summary>
    ''' The debugger steps over this class's members instead of entering them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class AppointmentsDataTable
        Inherits DataTable
        Implements IEnumerable

        ''' <summary>
        ''' Cached column references that the typed row properties use for cell access. InitClass
        ''' creates them and InitVars looks them up again by name, so a column rename has to be made
        ''' in both places.
        ''' </summary>
        Private columnAppointmentID As DataColumn
        Private columnSubject As DataColumn
        Private columnServiceCategoryID As DataColumn
        Private columnOwnerID As DataColumn
        Private columnDescription As DataColumn
        Private columnStartDate As DataColumn
        Private columnEndDate As DataColumn
        Private columnReminderDate As DataColumn
        Private columnCustomerID As DataColumn
        Private columnServiceID As DataColumn
        Private columnMemo As DataColumn
        ''' <summary>
        ''' Holds Boolean values; like every column other than AppointmentID it allows DBNull.
        ''' </summary>
        Private columnSaleDone As DataColumn

        ''' <summary>
        ''' Names the table "Appointments" and builds its schema at once, so rows can be added
        ''' straight after construction.
        ''' </summary>
        Friend Sub New()
            MyBase.New("Appointments")
            Me.InitClass()
        End Sub

        ''' <summary>
        ''' Copies only table-level settings from an existing table; no columns are created here and
        ''' InitClass is not called. The source table must belong to a DataSet, because each
        ''' comparison reads table.DataSet, and a Nothing DataSet throws NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal table As DataTable)
            MyBase.New(table.TableName)
            ' CaseSensitive, Locale and Namespace are copied only when they differ from the owning
            ' DataSet's values, so settings the table merely inherits stay inherited.
            If table.CaseSensitive <> table.DataSet.CaseSensitive Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names rather than by reference.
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

        ''' <summary>
        ''' Hidden from designer property grids; it returns the same value as Rows.Count.
        ''' </summary>
        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Int32
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property AppointmentIDColumn() As DataColumn
            Get
                Return Me.columnAppointmentID
            End Get
        End Property

        Friend ReadOnly Property SubjectColumn() As DataColumn
            Get
                Return Me.columnSubject
            End Get
        End Property

        Friend ReadOnly Property ServiceCategoryIDColumn() As DataColumn
            Get
                Return Me.columnServiceCategoryID
            End Get
        End Property

        Friend ReadOnly Property OwnerIDColumn() As DataColumn
            Get
                Return Me.columnOwnerID
            End Get
        End Property

        Friend ReadOnly Property DescriptionColumn() As DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property

        Friend ReadOnly Property StartDateColumn() As DataColumn
            Get
                Return Me.columnStartDate
            End Get
        End Property

        Friend ReadOnly Property EndDateColumn() As DataColumn
            Get
                Return Me.columnEndDate
            End Get
        End Property

        Friend ReadOnly Property ReminderDateColumn() As DataColumn
            Get
                Return Me.columnReminderDate
            End Get
        End Property

        Friend ReadOnly Property CustomerIDColumn() As DataColumn
            Get
                Return Me.columnCustomerID
            End Get
        End Property

        Friend ReadOnly Property ServiceIDColumn() As DataColumn
            Get
                Return Me.columnServiceID
            End Get
        End Property

        Friend ReadOnly Property MemoColumn() As DataColumn
            Get
                Return Me.columnMemo
            End Get
        End Property

        Friend ReadOnly Property SaleDoneColumn() As DataColumn
            Get
                Return Me.columnSaleDone
            End Get
        End Property

        ''' <summary>
        ''' Casts the row at a zero-based position to the typed row; an index outside 0 to Count - 1
        ''' throws from the Rows collection.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Int32) As AppointmentsRow
            Get
                Return CType(Me.Rows(index), AppointmentsRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events fire from the OnRow overrides below, after the untyped DataTable
        ''' events of the same kind.
        ''' </summary>
        Public Event AppointmentsRowDeleting As AppointmentsRowChangeEventHandler

        Public Event AppointmentsRowChanged As AppointmentsRowChangeEventHandler

        Public Event AppointmentsRowChanging As AppointmentsRowChangeEventHandler

        Public Event AppointmentsRowDeleted As AppointmentsRowChangeEventHandler

        ''' <summary>
        ''' Adds a row already created by NewAppointmentsRow; a row that belongs to another table,
        ''' or one already added, is rejected by the Rows collection.
        ''' </summary>
        Public Overloads Sub AddAppointmentsRow(ByVal row As AppointmentsRow)
            Me.Rows.Add(row)
        End Sub

        ''' <summary>
        ''' Builds, fills and adds a row in one call. The ItemArray order must match the column
        ''' order in InitClass: AppointmentID at index 0 through SaleDone at index 11, twelve values
        ''' in all.
        ''' </summary>
        Public Overloads Function AddAppointmentsRow(ByVal Subject As String, ByVal ServiceCategoryID As Int32, ByVal OwnerID As Int32, ByVal Description As String, ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal ReminderDate As DateTime, ByVal CustomerID As String, ByVal ServiceID As Int32, ByVal Memo As String, ByVal SaleDone As Boolean) As AppointmentsRow
            Dim rowAppointmentsRow As AppointmentsRow = CType(Me.NewRow, AppointmentsRow)
            ' Nothing in the AppointmentID slot leaves that cell to the auto-increment column.
            ' With the default seed 0 and step 1, rows added in turn get 0, 1 and 2. CustomerID is
            ' a String column, unlike the other ID columns, which are Int32.
            rowAppointmentsRow.ItemArray = New Object() {Nothing, Subject, ServiceCategoryID, OwnerID, Description, StartDate, EndDate, ReminderDate, CustomerID, ServiceID, Memo, SaleDone}
            Me.Rows.Add(rowAppointmentsRow)
            Return rowAppointmentsRow
        End Function

        ''' <summary>
        ''' Rows.Find searches the primary key set in InitClass. It returns Nothing when no row has
        ''' that ID, so callers must check the result before using it.
        ''' </summary>
        Public Function FindByAppointmentID(ByVal AppointmentID As Int32) As AppointmentsRow
            Return CType(Me.Rows.Find(New Object() {AppointmentID}), AppointmentsRow)
        End Function

        ''' <summary>
        ''' Enumerates the underlying Rows collection, so each item is typed Object and must be cast
        ''' to AppointmentsRow. Changing Rows while enumerating throws.
        ''' </summary>
        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        ''' <summary>
        ''' The base Clone copies the schema into a new instance from CreateInstance. InitVars then
        ''' points the cached column fields at the clone's own columns, so typed accessors on the
        ''' clone use its columns and not this table's.
        ''' </summary>
        Public Overrides Function Clone() As DataTable
            Dim cln As AppointmentsDataTable = CType(MyBase.Clone, AppointmentsDataTable)
            cln.InitVars()
            Return cln
        End Function

        ''' <summary>
        ''' Returning the typed class makes Clone and Copy produce AppointmentsDataTable instances
        ''' that the cast in Clone can accept.
        ''' </summary>
        Protected Overrides Function CreateInstance() As DataTable
            Return New AppointmentsDataTable
        End Function

        ''' <summary>
        ''' Each lookup is by column name. A name missing from Columns leaves its field as Nothing,
        ''' and every typed accessor using that field then fails.
        ''' </summary>
        Friend Sub InitVars()
            Me.columnAppointmentID = Me.Columns("AppointmentID")
            Me.columnSubject = Me.Columns("Subject")
            Me.columnServiceCategoryID = Me.Columns("ServiceCategoryID")
            Me.columnOwnerID = Me.Columns("OwnerID")
            Me.columnDescription = Me.Columns("Description")
            Me.columnStartDate = Me.Columns("StartDate")
            Me.columnEndDate = Me.Columns("EndDate")
            Me.columnReminderDate = Me.Columns("ReminderDate")
            Me.columnCustomerID = Me.Columns("CustomerID")
            Me.columnServiceID = Me.Columns("ServiceID")
            Me.columnMemo = Me.Columns("Memo")
            Me.columnSaleDone = Me.Columns("SaleDone")
        End Sub

        ''' <summary>
        ''' Creates all twelve columns in the order AddAppointmentsRow relies on, each mapped as an
        ''' XML element, and then sets up the key.
        ''' </summary>
        Private Sub InitClass()
            Me.columnAppointmentID = New DataColumn("AppointmentID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnAppointmentID)
            Me.columnSubject = New DataColumn("Subject", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSubject)
            Me.columnServiceCategoryID = New DataColumn("ServiceCategoryID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnServiceCategoryID)
            Me.columnOwnerID = New DataColumn("OwnerID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnOwnerID)
            Me.columnDescription = New DataColumn("Description", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDescription)
            Me.columnStartDate = New DataColumn("StartDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnStartDate)
            Me.columnEndDate = New DataColumn("EndDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnEndDate)
            Me.columnReminderDate = New DataColumn("ReminderDate", GetType(System.DateTime), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnReminderDate)
            Me.columnCustomerID = New DataColumn("CustomerID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCustomerID)
            Me.columnServiceID = New DataColumn("ServiceID", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnServiceID)
            Me.columnMemo = New DataColumn("Memo", GetType(System.String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMemo)
            Me.columnSaleDone = New DataColumn("SaleDone", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSaleDone)
            ' Passing True makes this unique constraint the table's primary key, which
            ' FindByAppointmentID and Rows.Find need.
            Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnAppointmentID}, True))
            ' AppointmentID is filled automatically and may not hold DBNull, which is why its
            ' typed getter needs no DBNull guard.
            Me.columnAppointmentID.AutoIncrement = True
            Me.columnAppointmentID.AllowDBNull = False
            Me.columnAppointmentID.Unique = True
        End Sub

        ''' <summary>
        ''' Creates a detached row with an auto-assigned AppointmentID and the column defaults. It
        ''' must be filled and then passed to AddAppointmentsRow before it belongs to Rows.
        ''' </summary>
        Public Function NewAppointmentsRow() As AppointmentsRow
            Return CType(Me.NewRow, AppointmentsRow)
        End Function

        ''' <summary>
        ''' The DataTable calls this for every new row, including rows loaded by adapters or merges,
        ''' so every row in this table is an AppointmentsRow.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New AppointmentsRow(builder)
        End Function

        ''' <summary>
        ''' Tells the base table which row type to expect, for example when it builds row arrays.
        ''' </summary>
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(AppointmentsRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            ' The base call raises the untyped RowChanged event before the typed one, so plain
            ' DataTable subscribers run first.
            MyBase.OnRowChanged(e)
            RaiseEvent AppointmentsRowChanged(Me, New AppointmentsRowChangeEvent(CType(e.Row, AppointmentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            ' Runs before the change is committed. An exception thrown by a subscriber to the
            ' untyped or typed event stops the change.
            MyBase.OnRowChanging(e)
            RaiseEvent AppointmentsRowChanging(Me, New AppointmentsRowChangeEvent(CType(e.Row, AppointmentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent AppointmentsRowDeleted(Me, New AppointmentsRowChangeEvent(CType(e.Row, AppointmentsRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent AppointmentsRowDeleting(Me, New AppointmentsRowChangeEvent(CType(e.Row, AppointmentsRow), e.Action))
        End Sub

        ''' <summary>
        ''' Rows.Remove takes the row out of the table at once rather than marking it Deleted, so no
        ''' pending delete is left for a later update.
        ''' </summary>
        Public Sub RemoveAppointmentsRow(ByVal row As AppointmentsRow)
            Me.Rows.Remove(row)
        End Sub

    End Class

    ''' <summary>
    ''' Each property reads or writes one cell through the owning table's cached column, and each
    ''' nullable column has a matching IsXNull and SetXNull pair.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class AppointmentsRow
        Inherits DataRow

        ''' <summary>
        ''' Set once in the constructor. The column fields it exposes must already be set, which
        ''' InitClass or InitVars does before any row exists.
        ''' </summary>
        Private tableAppointments As AppointmentsDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            ' Me.Table is already set by the base constructor from the builder, so the cast picks
            ' up the typed table that created this row.
            Me.tableAppointments = CType(Me.Table, AppointmentsDataTable)
        End Sub

        Public Property AppointmentID() As Int32
            Get
                ' No DBNull guard, because the AppointmentID column disallows nulls and is
                ' auto-filled.
                Return CType(Me(Me.tableAppointments.AppointmentIDColumn), Int32)
            End Get
            Set(ByVal Value As Int32)
                Me(Me.tableAppointments.AppointmentIDColumn) = Value
            End Set
        End Property

        Public Property Subject() As String
            Get
                ' Casting a DBNull cell to String throws InvalidCastException, which is rethrown
                ' as StrongTypingException with the original as inner exception. Callers should
                ' test IsSubjectNull first.
                Try
                    Return CType(Me(Me.tableAppointments.SubjectColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                ' Assigning Nothing stores a null cell just as SetSubjectNull does. Every setter
                ' raises the table's RowChanging and RowChanged events, and a ReadOnly column or a
                ' constraint can refuse the write.
                Me(Me.tableAppointments.SubjectColumn) = Value
            End Set
        End Property

        Public Property ServiceCategoryID() As Int32
            Get
                Try
                    ' A DBNull cell fails the Int32 cast, so a missing category surfaces as
                    ' StrongTypingException rather than as 0.
                    Return CType(Me(Me.tableAppointments.ServiceCategoryIDColumn), Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Int32)
                Me(Me.tableAppointments.ServiceCategoryIDColumn) = Value
            End Set
        End Property

        Public Property OwnerID() As Int32
            Get
                Try
                    Return CType(Me(Me.tableAppointments.OwnerIDColumn), Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Int32)
                Me(Me.tableAppointments.OwnerIDColumn) = Value
            End Set
        End Property

        Public Property Description() As String
            Get
                Try
                    Return CType(Me(Me.tableAppointments.DescriptionColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableAppointments.DescriptionColumn) = Value
            End Set
        End Property

        Public Property StartDate() As DateTime
            Get
                Try
                    ' Date getters behave the same way: a null cell throws instead of returning
                    ' DateTime.MinValue, so test IsStartDateNull before reading.
                    Return CType(Me(Me.tableAppointments.StartDateColumn), DateTime)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As DateTime)
                Me(Me.tableAppointments.StartDateColumn) = Value
            End Set
        End Property

        Public Property EndDate() As DateTime
            Get
                Try
                    Return CType(Me(Me.tableAppointments.EndDateColumn), DateTime)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As DateTime)
                Me(Me.tableAppointments.EndDateColumn) = Value
            End Set
        End Property

        Public Property ReminderDate() As DateTime
            Get
                Try
                    Return CType(Me(Me.tableAppointments.ReminderDateColumn), DateTime)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As DateTime)
                Me(Me.tableAppointments.ReminderDateColumn) = Value
            End Set
        End Property

        Public Property CustomerID() As String
            Get
                Try
                    ' CustomerID is stored as text, so the getter returns the string as stored
                    ' with no numeric conversion.
                    Return CType(Me(Me.tableAppointments.CustomerIDColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableAppointments.CustomerIDColumn) = Value
            End Set
        End Property

        Public Property ServiceID() As Int32
            Get
                Try
                    Return CType(Me(Me.tableAppointments.ServiceIDColumn), Int32)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Int32)
                Me(Me.tableAppointments.ServiceIDColumn) = Value
            End Set
        End Property

        Public Property Memo() As String
            Get
                Try
                    Return CType(Me(Me.tableAppointments.MemoColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableAppointments.MemoColumn) = Value
            End Set
        End Property

        Public Property SaleDone() As Boolean
            Get
                Try
                    ' A null SaleDone throws rather than reading as False, so callers must tell
                    ' "not set" apart from False by using IsSaleDoneNull.
                    Return CType(Me(Me.tableAppointments.SaleDoneColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tableAppointments.SaleDoneColumn) = Value
            End Set
        End Property

        ''' <summary>
        ''' Each IsXNull test is the way to read a nullable column without the getter throwing. Each
        ''' SetXNull writes DBNull, which the typed setters cannot do for value types such as Int32,
        ''' DateTime and Boolean.
        ''' </summary>
        Public Function IsSubjectNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.SubjectColumn)
        End Function

        Public Sub SetSubjectNull()
            Me(Me.tableAppointments.SubjectColumn) = System.Convert.DBNull
        End Sub

        Public Function IsServiceCategoryIDNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.ServiceCategoryIDColumn)
        End Function

        Public Sub SetServiceCategoryIDNull()
            Me(Me.tableAppointments.ServiceCategoryIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsOwnerIDNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.OwnerIDColumn)
        End Function

        Public Sub SetOwnerIDNull()
            Me(Me.tableAppointments.OwnerIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.DescriptionColumn)
        End Function

        Public Sub SetDescriptionNull()
            Me(Me.tableAppointments.DescriptionColumn) = System.Convert.DBNull
        End Sub

        Public Function IsStartDateNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.StartDateColumn)
        End Function

        Public Sub SetStartDateNull()
            Me(Me.tableAppointments.StartDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsEndDateNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.EndDateColumn)
        End Function

        Public Sub SetEndDateNull()
            Me(Me.tableAppointments.EndDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsReminderDateNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.ReminderDateColumn)
        End Function

        Public Sub SetReminderDateNull()
            Me(Me.tableAppointments.ReminderDateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCustomerIDNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.CustomerIDColumn)
        End Function

        Public Sub SetCustomerIDNull()
            Me(Me.tableAppointments.CustomerIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsServiceIDNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.ServiceIDColumn)
        End Function

        Public Sub SetServiceIDNull()
            Me(Me.tableAppointments.ServiceIDColumn) = System.Convert.DBNull
        End Sub

        Public Function IsMemoNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.MemoColumn)
        End Function

        Public Sub SetMemoNull()
            Me(Me.tableAppointments.MemoColumn) = System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Checks for DBNull in the SaleDone cell. The matching getter throws in that case.
        ''' </summary>
        Public Function IsSaleDoneNull() As Boolean
            Return Me.IsNull(Me.tableAppointments.SaleDoneColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull into the SaleDone cell; this raises the same change events as any other
        ''' write.
        ''' </summary>
        Public Sub SetSaleDoneNull()
            Me(Me.tableAppointments.SaleDoneColumn) = System.Convert.DBNull
        End Sub

    End Class

    ''' <summary>
    ''' Carries the typed row and the action for the AppointmentsRow events. Both are set only in
    ''' the constructor and exposed read-only.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class AppointmentsRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' The same row instance the table is changing; handlers of the Changing and Deleting
        ''' events see it before the change is applied.
        ''' </summary>
        Private eventRow As AppointmentsRow

        ''' <summary>
        ''' Values such as Add, Change or Delete come from the DataRowChangeEventArgs that the table
        ''' overrides pass through.
        ''' </summary>
        Private eventAction As DataRowAction

        Public Sub New(ByVal row As AppointmentsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As AppointmentsRow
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

    ''' <summary>
    ''' One delegate per table in this DataSet, each taking the sender and that table's typed
    ''' row-change arguments. The table classes declare their four row events with these types.
    ''' </summary>
    Public Delegate Sub OrderDetailsInfoRowChangeEventHandler(ByVal sender As Object, ByVal e As OrderDetailsInfoRowChangeEvent)

    Public Delegate Sub Order_DetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As Order_DetailsRowChangeEvent)

    Public Delegate Sub OrdersExtendedRowChangeEventHandler(ByVal sender As Object, ByVal e As OrdersExtendedRowChangeEvent)

    Public Delegate Sub OrdersRowChangeEventHandler(ByVal sender As Object, ByVal e As OrdersRowChangeEvent)

    Public Delegate Sub PaymentMethodsRowChangeEventHandler(ByVal sender As Object, ByVal e As PaymentMethodsRowChangeEvent)

    Public Delegate Sub PostcodesRowChangeEventHandler(ByVal sender As Object, ByVal e As PostcodesRowChangeEvent)

    Public Delegate Sub ProductCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As ProductCategoriesRowChangeEvent)

    Public Delegate Sub ProductsRowChangeEventHandler(ByVal sender As Object, ByVal e As ProductsRowChangeEvent)

    Public Delegate Sub PurchaseCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As PurchaseCategoriesRowChangeEvent)

    Public Delegate Sub PurchaseDetailsRowChangeEventHandler(ByVal sender As Object, ByVal e As PurchaseDetailsRowChangeEvent)

    Public Delegate Sub PurchasesRowChangeEventHandler(ByVal sender As Object, ByVal e As PurchasesRowChangeEvent)

    Public Delegate Sub ServiceCategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As ServiceCategoriesRowChangeEvent)

    Public Delegate Sub ServicesRowChangeEventHandler(ByVal sender As Object, ByVal e As ServicesRowChangeEvent)

    Public Delegate Sub ShippersRowChangeEventHandler(ByVal sender As Object, ByVal e As ShippersRowChangeEvent)

    Public Delegate Sub SuppliersRowChangeEventHandler(ByVal sender As Object, ByVal e As SuppliersRowChangeEvent)

    ''' <summary>
    ''' The handler type for the four events declared on AppointmentsDataTable. The sender passed to
    ''' it is the table itself.
    ''' </summary>
    Public Delegate Sub AppointmentsRowChangeEventHandler(ByVal sender As Object, ByVal e As AppointmentsRowChangeEvent)

    Public Delegate Sub BusinessRowChangeEventHandler(ByVal sender As Object, ByVal e As BusinessRowChangeEvent)

    Public Delegate Sub CategoriesRowChangeEventHandler(ByVal sender As Object, ByVal e As CategoriesRowChangeEvent)

    Public Delegate Sub CustomerHistoryRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomerHistoryRowChangeEvent)

    Public Delegate Sub CustomerListRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomerListRowChangeEvent)

    Public Delegate Sub CustomersRowChangeEventHandler(ByVal sender As Object, ByVal e As CustomersRowChangeEvent)

    Public Delegate Sub DiscountsRowChangeEventHandler(ByVal sender As Object, ByVal e As DiscountsRowChangeEvent)

    Public Delegate Sub EmployeeListRowChangeEventHandler(ByVal sender As Object, ByVal e As EmployeeListRowChangeEvent)

    Public Delegate Sub EmployeesRowChangeEventHandler(ByVal sender As Object, ByVal e As EmployeesRowChangeEvent)

    Public Delegate Sub PostcodeListRowChangeEventHandler(ByVal sender As Object, ByVal e As PostcodeListRowChangeEvent)

    Public Delegate Sub ProductListRowChangeEventHandler(ByVal sender As Object, ByVal e As ProductListRowChangeEvent)

    Public Delegate Sub ProductSalesRowChangeEventHandler(ByVal sender As Object, ByVal e As ProductSalesRowChangeEvent)

    Public Delegate Sub ProductsListRowChangeEventHandler(ByVal sender As Object, ByVal e As ProductsListRowChangeEvent)

    Public Delegate Sub ServiceListRowChangeEventHandler(ByVal sender As Object, ByVal e As ServiceListRowChangeEvent)

    Public Delegate Sub ServiceSalesRowChangeEventHandler(ByVal sender As Object, ByVal e As ServiceSalesRowChangeEvent)

    ''' <summary>
    ''' All of these delegates share the same two-argument shape, so one method can handle any
    ''' table's event only if its second parameter accepts that table's argument type.
    ''' </summary>
    Public Delegate Sub SuppliersListRowChangeEventHandler(ByVal sender As Object, ByVal e As SuppliersListRowChangeEvent)

#End Region
#End Region

End Class
