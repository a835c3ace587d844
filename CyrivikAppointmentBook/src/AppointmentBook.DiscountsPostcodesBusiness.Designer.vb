Partial Public Class AppointmentBook
    Inherits DataSet

    Partial Public Class DiscountsRow
        Inherits DataRow

        Private tableDiscounts As DiscountsDataTable

        Public Property Discount() As String
            Get
                Try
                    Return CType(Me(Me.tableDiscounts.DiscountColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDiscounts.DiscountColumn) = Value
            End Set
        End Property

        Public Property CalcType() As String
            Get
                Try
                    Return CType(Me(Me.tableDiscounts.CalcTypeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tableDiscounts.CalcTypeColumn) = Value
            End Set
        End Property

        Public Property Rate() As Double
            Get
                Try
                    Return CType(Me(Me.tableDiscounts.RateColumn), Double)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Double)
                Me(Me.tableDiscounts.RateColumn) = Value
            End Set
        End Property

        Public Function IsDiscountNull() As Boolean
            Return Me.IsNull(Me.tableDiscounts.DiscountColumn)
        End Function

        Public Sub SetDiscountNull()
            Me(Me.tableDiscounts.DiscountColumn) = System.Convert.DBNull
        End Sub

        Public Function IsCalcTypeNull() As Boolean
            Return Me.IsNull(Me.tableDiscounts.CalcTypeColumn)
        End Function

        Public Sub SetCalcTypeNull()
            Me(Me.tableDiscounts.CalcTypeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsRateNull() As Boolean
            Return Me.IsNull(Me.tableDiscounts.RateColumn)
        End Function

        Public Sub SetRateNull()
            Me(Me.tableDiscounts.RateColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class DiscountsRowChangeEvent
        Inherits EventArgs

        Private eventRow As DiscountsRow
        Private eventAction As DataRowAction
        Public Sub New(ByVal row As DiscountsRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As DiscountsRow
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

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PostcodeListDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnSuburb As DataColumn
        Private columnState As DataColumn
        Private columnPostcode As DataColumn
        Private columnKey As DataColumn

        Friend Sub New()
            MyBase.New("PostcodeList")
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

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property SuburbColumn() As DataColumn
            Get
                Return Me.columnSuburb
            End Get
        End Property

        Friend ReadOnly Property StateColumn() As DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Friend ReadOnly Property PostcodeColumn() As DataColumn
            Get
                Return Me.columnPostcode
            End Get
        End Property

        Friend ReadOnly Property KeyColumn() As DataColumn
            Get
                Return Me.columnKey
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As PostcodeListRow
            Get
                Return CType(Me.Rows(index), PostcodeListRow)
            End Get
        End Property

        Public Event PostcodeListRowChanged As PostcodeListRowChangeEventHandler

        Public Event PostcodeListRowChanging As PostcodeListRowChangeEventHandler

        Public Event PostcodeListRowDeleted As PostcodeListRowChangeEventHandler

        Public Event PostcodeListRowDeleting As PostcodeListRowChangeEventHandler

        Public Overloads Sub AddPostcodeListRow(ByVal row As PostcodeListRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddPostcodeListRow(ByVal Suburb As String, ByVal State As String, ByVal Postcode As String, ByVal Key As String) As PostcodeListRow
            Dim rowPostcodeListRow As PostcodeListRow = CType(Me.NewRow, PostcodeListRow)
            rowPostcodeListRow.ItemArray = New Object() {Suburb, State, Postcode, Key}
            Me.Rows.Add(rowPostcodeListRow)
            Return rowPostcodeListRow
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As PostcodeListDataTable = CType(MyBase.Clone, PostcodeListDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PostcodeListDataTable
        End Function

        Friend Sub InitVars()
            Me.columnSuburb = Me.Columns("Suburb")
            Me.columnState = Me.Columns("State")
            Me.columnPostcode = Me.Columns("Postcode")
            Me.columnKey = Me.Columns("Key")
        End Sub

        Private Sub InitClass()
            Me.columnSuburb = New DataColumn("Suburb", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSuburb)
            Me.columnState = New DataColumn("State", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnState)
            Me.columnPostcode = New DataColumn("Postcode", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPostcode)
            Me.columnKey = New DataColumn("Key", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnKey)
            Me.columnKey.ReadOnly = True
        End Sub

        Public Function NewPostcodeListRow() As PostcodeListRow
            Return CType(Me.NewRow, PostcodeListRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PostcodeListRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PostcodeListRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PostcodeListRowChanged(Me, New PostcodeListRowChangeEvent(CType(e.Row, PostcodeListRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PostcodeListRowChanging(Me, New PostcodeListRowChangeEvent(CType(e.Row, PostcodeListRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PostcodeListRowDeleted(Me, New PostcodeListRowChangeEvent(CType(e.Row, PostcodeListRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PostcodeListRowDeleting(Me, New PostcodeListRowChangeEvent(CType(e.Row, PostcodeListRow), e.Action))
        End Sub

        Public Sub RemovePostcodeListRow(ByVal row As PostcodeListRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PostcodeListRow
        Inherits DataRow

        Private tablePostcodeList As PostcodeListDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePostcodeList = CType(Me.Table, PostcodeListDataTable)
        End Sub

        Public Property Suburb() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodeList.SuburbColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodeList.SuburbColumn) = Value
            End Set
        End Property

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodeList.StateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodeList.StateColumn) = Value
            End Set
        End Property

        Public Property Postcode() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodeList.PostcodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodeList.PostcodeColumn) = Value
            End Set
        End Property

        Public Property Key() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodeList.KeyColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodeList.KeyColumn) = Value
            End Set
        End Property

        Public Function IsSuburbNull() As Boolean
            Return Me.IsNull(Me.tablePostcodeList.SuburbColumn)
        End Function

        Public Sub SetSuburbNull()
            Me(Me.tablePostcodeList.SuburbColumn) = System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tablePostcodeList.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tablePostcodeList.StateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPostcodeNull() As Boolean
            Return Me.IsNull(Me.tablePostcodeList.PostcodeColumn)
        End Function

        Public Sub SetPostcodeNull()
            Me(Me.tablePostcodeList.PostcodeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsKeyNull() As Boolean
            Return Me.IsNull(Me.tablePostcodeList.KeyColumn)
        End Function

        Public Sub SetKeyNull()
            Me(Me.tablePostcodeList.KeyColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PostcodeListRowChangeEvent
        Inherits EventArgs

        Private eventRow As PostcodeListRow
        Private eventAction As DataRowAction
        Public Sub New(ByVal row As PostcodeListRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PostcodeListRow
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

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PostcodesDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnInactive As DataColumn
        Private columnPostcode As DataColumn
        Private columnState As DataColumn
        Private columnSuburb As DataColumn

        Friend Sub New()
            MyBase.New("Postcodes")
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

        <System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        Friend ReadOnly Property InactiveColumn() As DataColumn
            Get
                Return Me.columnInactive
            End Get
        End Property

        Friend ReadOnly Property PostcodeColumn() As DataColumn
            Get
                Return Me.columnPostcode
            End Get
        End Property

        Friend ReadOnly Property StateColumn() As DataColumn
            Get
                Return Me.columnState
            End Get
        End Property

        Friend ReadOnly Property SuburbColumn() As DataColumn
            Get
                Return Me.columnSuburb
            End Get
        End Property

        Public Default ReadOnly Property Item(ByVal index As Integer) As PostcodesRow
            Get
                Return CType(Me.Rows(index), PostcodesRow)
            End Get
        End Property

        Public Event PostcodesRowChanged As PostcodesRowChangeEventHandler

        Public Event PostcodesRowChanging As PostcodesRowChangeEventHandler

        Public Event PostcodesRowDeleted As PostcodesRowChangeEventHandler

        Public Event PostcodesRowDeleting As PostcodesRowChangeEventHandler

        Public Overloads Sub AddPostcodesRow(ByVal row As PostcodesRow)
            Me.Rows.Add(row)
        End Sub

        Public Overloads Function AddPostcodesRow(ByVal Inactive As Boolean, ByVal Postcode As String, ByVal State As String, ByVal Suburb As String) As PostcodesRow
            Dim rowPostcodesRow As PostcodesRow = CType(Me.NewRow, PostcodesRow)
            rowPostcodesRow.ItemArray = New Object() {Inactive, Postcode, State, Suburb}
            Me.Rows.Add(rowPostcodesRow)
            Return rowPostcodesRow
        End Function

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        Public Overrides Function Clone() As DataTable
            Dim cln As PostcodesDataTable = CType(MyBase.Clone, PostcodesDataTable)
            cln.InitVars()
            Return cln
        End Function

        Protected Overrides Function CreateInstance() As DataTable
            Return New PostcodesDataTable
        End Function

        Friend Sub InitVars()
            Me.columnInactive = Me.Columns("Inactive")
            Me.columnPostcode = Me.Columns("Postcode")
            Me.columnState = Me.Columns("State")
            Me.columnSuburb = Me.Columns("Suburb")
        End Sub

        Private Sub InitClass()
            Me.columnInactive = New DataColumn("Inactive", GetType(Boolean), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnInactive)
            Me.columnPostcode = New DataColumn("Postcode", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPostcode)
            Me.columnState = New DataColumn("State", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnState)
            Me.columnSuburb = New DataColumn("Suburb", GetType(String), Nothing, System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSuburb)
        End Sub

        Public Function NewPostcodesRow() As PostcodesRow
            Return CType(Me.NewRow, PostcodesRow)
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New PostcodesRow(builder)
        End Function

        Protected Overrides Function GetRowType() As System.Type
            Return GetType(PostcodesRow)
        End Function

        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent PostcodesRowChanged(Me, New PostcodesRowChangeEvent(CType(e.Row, PostcodesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent PostcodesRowChanging(Me, New PostcodesRowChangeEvent(CType(e.Row, PostcodesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent PostcodesRowDeleted(Me, New PostcodesRowChangeEvent(CType(e.Row, PostcodesRow), e.Action))
        End Sub

        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent PostcodesRowDeleting(Me, New PostcodesRowChangeEvent(CType(e.Row, PostcodesRow), e.Action))
        End Sub

        Public Sub RemovePostcodesRow(ByVal row As PostcodesRow)
            Me.Rows.Remove(row)
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PostcodesRow
        Inherits DataRow

        Private tablePostcodes As PostcodesDataTable

        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tablePostcodes = CType(Me.Table, PostcodesDataTable)
        End Sub

        Public Property Inactive() As Boolean
            Get
                Try
                    Return CType(Me(Me.tablePostcodes.InactiveColumn), Boolean)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As Boolean)
                Me(Me.tablePostcodes.InactiveColumn) = Value
            End Set
        End Property

        Public Property Postcode() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodes.PostcodeColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodes.PostcodeColumn) = Value
            End Set
        End Property

        Public Property State() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodes.StateColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodes.StateColumn) = Value
            End Set
        End Property

        Public Property Suburb() As String
            Get
                Try
                    Return CType(Me(Me.tablePostcodes.SuburbColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("Cannot get value because it is DBNull.", e)
                End Try
            End Get
            Set(ByVal Value As String)
                Me(Me.tablePostcodes.SuburbColumn) = Value
            End Set
        End Property

        Public Function IsInactiveNull() As Boolean
            Return Me.IsNull(Me.tablePostcodes.InactiveColumn)
        End Function

        Public Sub SetInactiveNull()
            Me(Me.tablePostcodes.InactiveColumn) = System.Convert.DBNull
        End Sub

        Public Function IsPostcodeNull() As Boolean
            Return Me.IsNull(Me.tablePostcodes.PostcodeColumn)
        End Function

        Public Sub SetPostcodeNull()
            Me(Me.tablePostcodes.PostcodeColumn) = System.Convert.DBNull
        End Sub

        Public Function IsStateNull() As Boolean
            Return Me.IsNull(Me.tablePostcodes.StateColumn)
        End Function

        Public Sub SetStateNull()
            Me(Me.tablePostcodes.StateColumn) = System.Convert.DBNull
        End Sub

        Public Function IsSuburbNull() As Boolean
            Return Me.IsNull(Me.tablePostcodes.SuburbColumn)
        End Function

        Public Sub SetSuburbNull()
            Me(Me.tablePostcodes.SuburbColumn) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Class PostcodesRowChangeEvent
        Inherits EventArgs

        Private eventRow As PostcodesRow
        Private eventAction As DataRowAction
        Public Sub New(ByVal row As PostcodesRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As PostcodesRow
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

    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Partial Public Class BusinessDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        Private columnAddress1 As DataColumn
        Private columnAddress2 As DataColumn
        Private columnBusinessABN As DataColumn
        Private columnBusinessName As DataColumn
        Private columnCity As DataColumn
        Private columneMail As DataColumn
        Private columnFax As DataColumn
        Private columnHomePage As DataColumn
        Private columnPhone1 As DataColumn
        Private columnPhone2 As DataColumn
        Private columnPostcode As DataColumn
        Private columnState As DataColumn

        Public Event BusinessRowChanging As BusinessRowChangeEventHandler

        Public Event BusinessRowDeleting As BusinessRowChangeEventHandler

    End Class

End Class
