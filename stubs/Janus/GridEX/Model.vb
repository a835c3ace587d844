' Stand-in for the Janus grid object model (Janus.Windows.GridEX): the root table with its
' columns, groups, sort keys and format conditions, rows and cells, value lists, format styles
' and the event argument types.
Imports JanusStandIn

Namespace Janus.Windows.GridEX
    Public Delegate Sub RowLoadEventHandler(ByVal sender As Object, ByVal e As RowLoadEventArgs)
    Public Delegate Sub ColumnActionEventHandler(ByVal sender As Object, ByVal e As ColumnActionEventArgs)
    Public Delegate Sub DropDownHideEventHandler(ByVal sender As Object, ByVal e As DropDownHideEventArgs)

    Public Class RowLoadEventArgs
        Inherits EventArgs
        Public Sub New(ByVal row As GridEXRow)
            Me.Row = row
        End Sub
        Public ReadOnly Property Row As GridEXRow
    End Class

    Public Class ColumnActionEventArgs
        Inherits EventArgs
        Public Sub New(ByVal column As GridEXColumn)
            Me.Column = column
        End Sub
        Public ReadOnly Property Column As GridEXColumn
    End Class

    Public Class DropDownHideEventArgs
        Inherits EventArgs
        Public Sub New(ByVal column As GridEXColumn, ByVal valueSelected As Boolean)
            Me.Column = column : Me.ValueSelected = valueSelected
        End Sub
        Public ReadOnly Property Column As GridEXColumn
        Public ReadOnly Property ValueSelected As Boolean
    End Class

    ' Shared by every *FormatStyle property; format conditions use BackColor, ForeColor, FontBold.
    Public Class GridEXFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property ForeColor As Color = Color.Empty
        Public Property FontBold As TriState = TriState.Default
        Public Property FontStrikeout As TriState = TriState.Default
        Public Property Font As Font
        Public Property Blend As Single
        Public Property Alpha As Integer

        Friend Sub Load(ByVal x As XElement)
            If x Is Nothing Then Return
            Dim s As String = LayoutXml.Text(x, "BackColor")
            If s IsNot Nothing Then BackColor = Color.FromName(s)
            s = LayoutXml.Text(x, "ForeColor")
            If s IsNot Nothing Then ForeColor = Color.FromName(s)
            FontBold = LayoutXml.EnumVal(x, "FontBold", TriState.Default)
            FontStrikeout = LayoutXml.EnumVal(x, "FontStrikeout", TriState.Default)
        End Sub

        Friend Function ToXml(ByVal name As String) As XElement
            Dim x As New XElement(name)
            If Not BackColor.IsEmpty Then LayoutXml.Put(x, "BackColor", If(BackColor.IsNamedColor, BackColor.Name, BackColor.ToArgb().ToString()))
            If Not ForeColor.IsEmpty Then LayoutXml.Put(x, "ForeColor", If(ForeColor.IsNamedColor, ForeColor.Name, ForeColor.ToArgb().ToString()))
            If FontBold <> TriState.Default Then LayoutXml.Put(x, "FontBold", FontBold)
            If FontStrikeout <> TriState.Default Then LayoutXml.Put(x, "FontStrikeout", FontStrikeout)
            Return x
        End Function
    End Class

    Public Class GridEXControlStyle
        Public Property ButtonAppearance As ButtonAppearance
    End Class

    Public Class GridEXWatermarkImage
        Public Property Size As Size
        Public Property WashMode As WashMode
        Public Property Image As Image
    End Class

    Public Class GridEXValueListItem
        Public Sub New(ByVal value As Object, ByVal text As String, Optional ByVal image As Image = Nothing)
            Me.Value = value : Me.Text = text : Me.Image = image
        End Sub
        Public Property Value As Object
        Public Property Text As String
        Public Property Image As Image
        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    Public Class GridEXValueListItemCollection
        Inherits GridEXList(Of GridEXValueListItem)

        Public Overloads Sub Add(ByVal value As Object, ByVal text As String)
            Add(New GridEXValueListItem(value, text))
        End Sub

        Public Sub PopulateValueList(ByVal list As DataView, ByVal valueMember As String, ByVal displayMember As String)
            PopulateValueList(list, valueMember, displayMember, Nothing, Color.Empty, Size.Empty)
        End Sub

        ' Replaces the items with one per row; imageMember names a picture column held as bytes.
        Public Sub PopulateValueList(ByVal list As DataView, ByVal valueMember As String, ByVal displayMember As String, ByVal imageMember As String, ByVal transparentColor As Color, ByVal imageSize As Size)
            Items.Clear()
            For Each r As DataRowView In list
                Dim img As Image = Nothing
                If Not String.IsNullOrEmpty(imageMember) Then img = Util.ToImage(r(imageMember), transparentColor, imageSize)
                Items.Add(New GridEXValueListItem(r(valueMember), Util.ToText(r(displayMember)), img))
            Next
            OnChanged()
        End Sub

        Friend Function Find(ByVal value As Object) As GridEXValueListItem
            For Each i As GridEXValueListItem In Me
                If Util.SameValue(i.Value, value) Then Return i
            Next
            Return Nothing
        End Function
    End Class

    Public Class GridEXColumn
        Friend Table As GridEXTable
        Friend Src As XElement = New XElement("Column")
        Private mVisible As Boolean = True, mCaption As String, mWidth As Integer = 100, mPosition As Integer, mFormat As String

        Public Sub New()
        End Sub
        Public Sub New(ByVal key As String)
            Me.Key = key : DataMember = key
        End Sub

        Public Property Key As String
        Public Property DataMember As String
        Public Property Bound As Boolean = True
        Public Property EditType As EditType = EditType.TextBox
        Public Property ColumnType As String = "Text"
        Public Property DropDownIndex As Integer = -1
        Public Property HasValueList As Boolean
        Public ReadOnly Property ValueList As New GridEXValueListItemCollection
        Public Property DefaultValue As Object
        Public Property AggregateFunction As AggregateFunction
        Public Property ButtonStyle As String
        Public Property ImageIndex As Integer = -1
        Public Property Selectable As Boolean = True
        Public Property CompareTarget As ColumnCompareTarget
        Public Property DefaultGroupInterval As GroupInterval
        Public Property DefaultGroupPrefix As String

        Public Property Caption As String
            Get
                Return If(mCaption, Key)
            End Get
            Set(ByVal value As String)
                mCaption = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(ByVal value As Boolean)
                mVisible = value : Changed()
            End Set
        End Property
        Public Property Width As Integer
            Get
                Return mWidth
            End Get
            Set(ByVal value As Integer)
                mWidth = value : Changed()
            End Set
        End Property
        ' Display order; columns are shown by ascending Position.
        Public Property Position As Integer
            Get
                Return mPosition
            End Get
            Set(ByVal value As Integer)
                mPosition = value : Changed()
            End Set
        End Property
        Public Property FormatString As String
            Get
                Return mFormat
            End Get
            Set(ByVal value As String)
                mFormat = value : Changed()
            End Set
        End Property
        ' Index in RootTable.Columns (what layouts call ColIndex).
        Public ReadOnly Property Index As Integer
            Get
                If Table Is Nothing Then Return -1
                Return Table.Columns.IndexOf(Me)
            End Get
        End Property

        Private Sub Changed()
            If Table IsNot Nothing AndAlso Table.Grid IsNot Nothing Then Table.Grid.OnColumnsChanged()
        End Sub

        Friend ReadOnly Property IsBound As Boolean
            Get
                Return Bound AndAlso Not String.IsNullOrEmpty(DataMember)
            End Get
        End Property

        Friend Sub Load(ByVal x As XElement, ByVal index As Integer)
            Src = New XElement(x)
            Key = If(LayoutXml.Text(x, "Key"), CStr(x.Attribute("ID")))
            mCaption = LayoutXml.Text(x, "Caption")
            DataMember = LayoutXml.Text(x, "DataMember")
            mPosition = LayoutXml.Int(x, "Position", index)
            mWidth = LayoutXml.Int(x, "Width", 100)
            mVisible = LayoutXml.Bool(x, "Visible", True)
            Bound = LayoutXml.Bool(x, "Bound", True)
            mFormat = LayoutXml.Text(x, "FormatString")
            EditType = LayoutXml.EnumVal(x, "EditType", EditType.TextBox)
            ColumnType = LayoutXml.Text(x, "ColumnType", "Text")
            DropDownIndex = LayoutXml.Int(x, "DropDownIndex", -1)
            HasValueList = LayoutXml.Bool(x, "HasValueList", False)
            DefaultValue = LayoutXml.Text(x, "DefaultValue")
            AggregateFunction = LayoutXml.EnumVal(x, "AggregateFunction", AggregateFunction.None)
            ButtonStyle = LayoutXml.Text(x, "ButtonStyle")
            ImageIndex = LayoutXml.Int(x, "ImageIndex", -1)
            Selectable = LayoutXml.Bool(x, "Selectable", True)
            DefaultGroupInterval = LayoutXml.EnumVal(x, "DefaultGroupInterval", GroupInterval.Default)
            DefaultGroupPrefix = LayoutXml.Text(x, "DefaultGroupPrefix")
            ValueList.Clear()
            If x.Element("ValueList") IsNot Nothing Then
                For Each i As XElement In x.Element("ValueList").Elements()
                    ValueList.Add(LayoutXml.Text(i, "Value"), LayoutXml.Text(i, "Text", ""))
                Next
            End If
        End Sub

        Friend Function ToXml(ByVal index As Integer) As XElement
            Dim x As New XElement(Src)
            x.Name = "Column" & index
            x.SetAttributeValue("ID", Key)
            LayoutXml.Put(x, "Key", Key)
            LayoutXml.Put(x, "Caption", mCaption)
            LayoutXml.Put(x, "DataMember", DataMember)
            LayoutXml.Put(x, "Position", mPosition)
            LayoutXml.Put(x, "Width", mWidth)
            LayoutXml.Put(x, "Visible", mVisible)
            LayoutXml.Put(x, "FormatString", mFormat)
            Return x
        End Function
    End Class

    Public Class GridEXColumnCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXColumn)
        Private mTable As GridEXTable
        Friend Sub New(ByVal table As GridEXTable)
            mTable = table
        End Sub

        Default Public Overloads ReadOnly Property Item(ByVal key As String) As GridEXColumn
            Get
                For Each c As GridEXColumn In Me
                    If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
                Next
                Return Nothing
            End Get
        End Property

        Public Overloads Function Add(ByVal key As String) As GridEXColumn
            Dim c As New GridEXColumn(key) With {.Position = Count}
            Add(c)
            Return c
        End Function

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As GridEXColumn)
            item.Table = mTable
            MyBase.InsertItem(index, item)
            If mTable.Grid IsNot Nothing Then mTable.Grid.OnColumnsChanged()
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            If mTable.Grid IsNot Nothing Then mTable.Grid.OnColumnsChanged()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If mTable.Grid IsNot Nothing Then mTable.Grid.OnColumnsChanged()
        End Sub
    End Class

    ' Groups rows by a column's value under group-header rows.
    Public Class GridEXGroup
        Public Sub New()
        End Sub
        Public Sub New(ByVal column As GridEXColumn, ByVal sortOrder As SortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub
        Public Property Column As GridEXColumn
        Public Property SortOrder As SortOrder
        Public Property GroupInterval As GroupInterval
        Public Property GroupPrefix As String
    End Class

    Public Class GridEXSortKey
        Public Sub New()
        End Sub
        Public Sub New(ByVal column As GridEXColumn, ByVal sortOrder As SortOrder)
            Me.Column = column : Me.SortOrder = sortOrder
        End Sub
        Public Property Column As GridEXColumn
        Public Property SortOrder As SortOrder
    End Class

    ' Rows whose Column value compares to Value1 by ConditionOperator get FormatStyle.
    Public Class GridEXFormatCondition
        Public Sub New()
        End Sub
        Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
            Me.Column = column : Me.ConditionOperator = conditionOperator : Me.Value1 = value1
        End Sub
        Public Property Key As String
        Public Property Column As GridEXColumn
        Public Property ConditionOperator As ConditionOperator
        Public Property Value1 As Object
        Public Property Enabled As Boolean = True
        Public ReadOnly Property FormatStyle As New GridEXFormatStyle

        Friend Function Matches(ByVal row As GridEXRow) As Boolean
            If Not Enabled OrElse Column Is Nothing Then Return False
            Dim same As Boolean = Util.SameValue(row.Cells(Column).Value, Value1)
            ' Only Equal is tested as written. Every other ConditionOperator, such as GreaterThan
            ' or Between, acts as not-equal in this stub, unlike the library, which compares the
            ' value by the chosen operator.
            Return If(ConditionOperator = ConditionOperator.Equal, same, Not same)
        End Function
    End Class

    ' A list whose changes re-sort or regroup the grid.
    Public Class GridEXList(Of T)
        Inherits System.Collections.ObjectModel.Collection(Of T)
        Friend Changed As Action
        Protected Sub OnChanged()
            If Changed IsNot Nothing Then Changed()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : OnChanged()
        End Sub
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item) : OnChanged()
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index) : OnChanged()
        End Sub
        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            MyBase.SetItem(index, item) : OnChanged()
        End Sub
    End Class

    Public Class GridEXTable
        Friend Grid As GridEX
        Public ReadOnly Property Columns As GridEXColumnCollection
        Public ReadOnly Property Groups As New GridEXList(Of GridEXGroup)
        Public ReadOnly Property SortKeys As New GridEXList(Of GridEXSortKey)
        Public ReadOnly Property FormatConditions As New GridEXList(Of GridEXFormatCondition)
        Public Property CellLayoutMode As CellLayoutMode
        Public Property Caption As String
        Public Property Key As String
        Public Property AllowAddNew As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowEdit As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowDelete As InheritableBoolean = InheritableBoolean.Default
        Friend Src As XElement = New XElement("RootTable")

        Friend Sub New(ByVal grid As GridEX)
            Me.Grid = grid
            Columns = New GridEXColumnCollection(Me)
            Dim a As Action = Sub() If Me.Grid IsNot Nothing Then Me.Grid.OnRowsChanged()
            Groups.Changed = a : SortKeys.Changed = a : FormatConditions.Changed = a
        End Sub

        Private Function Col(ByVal x As XElement) As GridEXColumn
            Dim i As Integer = LayoutXml.Int(x, "ColIndex", -1)
            If i < 0 OrElse i >= Columns.Count Then Return Nothing
            Return Columns(i)
        End Function

        Friend Sub Load(ByVal x As XElement)
            If x Is Nothing Then x = New XElement("RootTable")
            Src = New XElement(x)
            Dim g As GridEX = Grid : Grid = Nothing
            Columns.Clear() : Groups.Clear() : SortKeys.Clear() : FormatConditions.Clear()
            Caption = LayoutXml.Text(x, "Caption") : Key = LayoutXml.Text(x, "Key")
            CellLayoutMode = LayoutXml.EnumVal(x, "CellLayoutMode", CellLayoutMode.Standard)
            AllowAddNew = LayoutXml.EnumVal(x, "AllowAddNew", InheritableBoolean.Default)
            AllowEdit = LayoutXml.EnumVal(x, "AllowEdit", InheritableBoolean.Default)
            AllowDelete = LayoutXml.EnumVal(x, "AllowDelete", InheritableBoolean.Default)
            If x.Element("Columns") IsNot Nothing Then
                For Each c As XElement In x.Element("Columns").Elements()
                    Dim gc As New GridEXColumn()
                    gc.Load(c, Columns.Count)
                    Columns.Add(gc)
                Next
            End If
            If x.Element("Groups") IsNot Nothing Then
                For Each e As XElement In x.Element("Groups").Elements()
                    If Col(e) IsNot Nothing Then Groups.Add(New GridEXGroup(Col(e), LayoutXml.EnumVal(e, "SortOrder", SortOrder.Ascending)) With {.GroupInterval = LayoutXml.EnumVal(e, "GroupInterval", Col(e).DefaultGroupInterval), .GroupPrefix = LayoutXml.Text(e, "GroupPrefix")})
                Next
            End If
            If x.Element("SortKeys") IsNot Nothing Then
                For Each e As XElement In x.Element("SortKeys").Elements()
                    If Col(e) IsNot Nothing Then SortKeys.Add(New GridEXSortKey(Col(e), LayoutXml.EnumVal(e, "SortOrder", SortOrder.Ascending)))
                Next
            End If
            If x.Element("FormatConditions") IsNot Nothing Then
                For Each e As XElement In x.Element("FormatConditions").Elements()
                    Dim fc As New GridEXFormatCondition(Col(e), LayoutXml.EnumVal(e, "ConditionOperator", ConditionOperator.Equal), LayoutXml.Text(e, "Value1"))
                    fc.Key = If(LayoutXml.Text(e, "Key"), CStr(e.Attribute("ID")))
                    fc.FormatStyle.Load(e.Element("FormatStyle"))
                    FormatConditions.Add(fc)
                Next
            End If
            Grid = g
        End Sub

        Friend Function ToXml() As XElement
            Dim x As New XElement(Src)
            LayoutXml.Put(x, "Caption", Caption) : LayoutXml.Put(x, "Key", Key)
            LayoutXml.Put(x, "CellLayoutMode", CellLayoutMode)
            For Each p As String In {"AllowAddNew", "AllowEdit", "AllowDelete"}
                Dim v As InheritableBoolean = CType(CallByName(Me, p, CallType.Get), InheritableBoolean)
                LayoutXml.Put(x, p, If(v = InheritableBoolean.Default, Nothing, CObj(v)))
            Next
            Dim cols As New XElement("Columns", New XAttribute("Collection", "true"))
            For i As Integer = 0 To Columns.Count - 1 : cols.Add(Columns(i).ToXml(i)) : Next
            Dim gs As New XElement("Groups", New XAttribute("Collection", "true"))
            For i As Integer = 0 To Groups.Count - 1
                Dim g As GridEXGroup = Groups(i)
                gs.Add(New XElement("Group" & i, New XAttribute("ID", "Group" & i), New XElement("ColIndex", Columns.IndexOf(g.Column)), New XElement("SortOrder", g.SortOrder), New XElement("GroupInterval", g.GroupInterval), New XElement("GroupPrefix", If(g.GroupPrefix, ""))))
            Next
            Dim ss As New XElement("SortKeys", New XAttribute("Collection", "true"))
            For i As Integer = 0 To SortKeys.Count - 1
                ss.Add(New XElement("SortKey" & i, New XAttribute("ID", "SortKey" & i), New XElement("ColIndex", Columns.IndexOf(SortKeys(i).Column)), New XElement("SortOrder", SortKeys(i).SortOrder)))
            Next
            Dim fs As New XElement("FormatConditions", New XAttribute("Collection", "true"))
            For i As Integer = 0 To FormatConditions.Count - 1
                Dim f As GridEXFormatCondition = FormatConditions(i)
                fs.Add(New XElement("Condition" & i, New XAttribute("ID", If(f.Key, "Condition" & i)), New XElement("ColIndex", Columns.IndexOf(f.Column)), New XElement("ConditionOperator", f.ConditionOperator), New XElement("Value1", Util.ToText(f.Value1)), New XElement("Key", If(f.Key, "")), f.FormatStyle.ToXml("FormatStyle")))
            Next
            For Each e As XElement In {cols, gs, ss, fs} : LayoutXml.Replace(x, e) : Next
            Return x
        End Function
    End Class

    Public Class GridEXCell
        Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn)
            Me.Row = row : Me.Column = column
        End Sub
        Public ReadOnly Property Row As GridEXRow
        Public ReadOnly Property Column As GridEXColumn
        Public Property Value As Object
            Get
                Return Row.GetValue(Column)
            End Get
            Set(ByVal v As Object)
                Row.SetValue(Column, v)
            End Set
        End Property
        ' The value as shown: a value-list or drop-down text, or the formatted value.
        Public ReadOnly Property Text As String
            Get
                Return Row.Grid.CellText(Column, Value)
            End Get
        End Property
    End Class

    Public Class GridEXCellCollection
        Implements IEnumerable
        Private mRow As GridEXRow
        Friend Sub New(ByVal row As GridEXRow)
            mRow = row
        End Sub
        Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
            Get
                Dim c As GridEXColumn = mRow.Grid.RootTable.Columns(key)
                If c Is Nothing Then Throw New ArgumentException("No column " & key)
                Return New GridEXCell(mRow, c)
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXCell
            Get
                Return New GridEXCell(mRow, mRow.Grid.RootTable.Columns(index))
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal column As GridEXColumn) As GridEXCell
            Get
                Return New GridEXCell(mRow, column)
            End Get
        End Property
        Public ReadOnly Property Count As Integer
            Get
                Return mRow.Grid.RootTable.Columns.Count
            End Get
        End Property
        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return (From c In mRow.Grid.RootTable.Columns Select New GridEXCell(mRow, c)).GetEnumerator()
        End Function
    End Class

    ' A displayed row: a record (DataRow is the bound list item), the new-record row or a
    ' group header. Unbound cell values live here.
    Public Class GridEXRow
        Friend Grid As GridEX
        Friend ReadOnly Unbound As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly Pending As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        ' The value-list columns' values and texts when the row was loaded (see GridEX.RowFor).
        Friend ReadOnly Loaded As New Dictionary(Of GridEXColumn, KeyValuePair(Of Object, String))

        Friend Sub New(ByVal grid As GridEX, ByVal type As RowType, ByVal item As Object)
            Me.Grid = grid : RowType = type : DataRow = item
            Cells = New GridEXCellCollection(Me)
        End Sub

        Public Property RowType As RowType
        Public Property DataRow As Object
        Public ReadOnly Property Cells As GridEXCellCollection
        Public Property CardCaptionText As String
        Public Property GroupCaption As String
        Public Property Expanded As Boolean = True
        Public Property Position As Integer = -1
        Friend GroupPath As String
        Friend Level As Integer

        Friend Function GetValue(ByVal c As GridEXColumn) As Object
            If RowType = RowType.GroupHeader Then Return Nothing
            If Not c.IsBound Then
                Dim v As Object = Nothing
                Unbound.TryGetValue(c.Key, v)
                Return v
            End If
            If DataRow Is Nothing Then
                If Pending.ContainsKey(c.DataMember) Then Return Pending(c.DataMember)
                Return Grid.DefaultOf(c)
            End If
            Return Util.ItemValue(DataRow, Member(c))
        End Function

        ' The column's DataMember, or its Key when the list has no such field but has the key.
        Private Function Member(ByVal c As GridEXColumn) As String
            Dim drv As DataRowView = TryCast(DataRow, DataRowView)
            If drv IsNot Nothing AndAlso Not drv.Row.Table.Columns.Contains(c.DataMember) AndAlso drv.Row.Table.Columns.Contains(c.Key) Then Return c.Key
            Return c.DataMember
        End Function

        Friend Sub SetValue(ByVal c As GridEXColumn, ByVal v As Object)
            If Not c.IsBound Then Unbound(c.Key) = v : Return
            If DataRow Is Nothing AndAlso RowType = RowType.NewRecord Then Grid.StartNewRecord(Me)
            If DataRow Is Nothing Then Pending(c.DataMember) = v : Return
            Dim drv As DataRowView = TryCast(DataRow, DataRowView)
            If drv IsNot Nothing Then
                Dim dc As DataColumn = drv.Row.Table.Columns(Member(c))
                If dc Is Nothing Then Return
                drv.BeginEdit()
                drv(dc.ColumnName) = Util.ConvertTo(v, dc.DataType)
            Else
                Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(DataRow)(c.DataMember)
                If p IsNot Nothing Then p.SetValue(DataRow, Util.ConvertTo(v, p.PropertyType))
            End If
            Grid.MarkEdited(Me)
        End Sub
    End Class

    Public Class GridEXDropDownCollection
        Inherits System.Collections.ObjectModel.Collection(Of GridEXDropDown)
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As GridEXDropDown
            Get
                For Each d As GridEXDropDown In Me
                    If String.Equals(d.Key, key, StringComparison.OrdinalIgnoreCase) Then Return d
                Next
                Return Nothing
            End Get
        End Property
    End Class

    ' A look-up list for columns with a DropDownIndex: shows DisplayMember for a ValueMember.
    Public Class GridEXDropDown
        Inherits GridEX
        Public Property Key As String
        Public Property DisplayMember As String
        Public Property ValueMember As String

        Friend Function Items() As List(Of GridEXValueListItem)
            Dim r As New List(Of GridEXValueListItem)
            Dim l As IList = BoundList
            If l Is Nothing OrElse String.IsNullOrEmpty(ValueMember) Then Return r
            For Each o As Object In l
                r.Add(New GridEXValueListItem(Util.ItemValue(o, ValueMember), Util.ToText(Util.ItemValue(o, If(DisplayMember, ValueMember)))))
            Next
            Return r
        End Function
    End Class
End Namespace

Namespace JanusStandIn
    Friend Module Util
        Function ItemValue(ByVal item As Object, ByVal member As String) As Object
            Try
                Dim drv As DataRowView = TryCast(item, DataRowView)
                If drv IsNot Nothing Then
                    If Not drv.Row.Table.Columns.Contains(member) Then Return Nothing
                    Return drv(member)
                End If
                If item Is Nothing Then Return Nothing
                Dim p As PropertyDescriptor = TypeDescriptor.GetProperties(item)(member)
                If p Is Nothing Then Return Nothing
                Return p.GetValue(item)
            Catch ex As Exception When TypeOf ex Is DeletedRowInaccessibleException OrElse TypeOf ex Is RowNotInTableException OrElse TypeOf ex Is IndexOutOfRangeException
                Return Nothing
            End Try
        End Function

        Function IsEmpty(ByVal v As Object) As Boolean
            Return v Is Nothing OrElse Convert.IsDBNull(v)
        End Function

        Function ToText(ByVal v As Object) As String
            If IsEmpty(v) Then Return ""
            Return Convert.ToString(v)
        End Function

        Function SameValue(ByVal a As Object, ByVal b As Object) As Boolean
            If IsEmpty(a) OrElse IsEmpty(b) Then Return IsEmpty(a) AndAlso IsEmpty(b)
            If a.Equals(b) Then Return True
            Return String.Equals(ToText(a), ToText(b), StringComparison.OrdinalIgnoreCase)
        End Function

        Function Compare(ByVal a As Object, ByVal b As Object) As Integer
            If IsEmpty(a) OrElse IsEmpty(b) Then Return If(IsEmpty(a), 0, 1) - If(IsEmpty(b), 0, 1)
            If a.GetType() Is b.GetType() AndAlso TypeOf a Is IComparable Then Return DirectCast(a, IComparable).CompareTo(b)
            Return String.Compare(ToText(a), ToText(b), StringComparison.CurrentCultureIgnoreCase)
        End Function

        ' Converts a value to a data column's type; pictures become bytes for byte-array columns.
        Function ConvertTo(ByVal v As Object, ByVal t As Type) As Object
            If IsEmpty(v) Then Return DBNull.Value
            If t.IsInstanceOfType(v) Then Return v
            If TypeOf v Is Image AndAlso t Is GetType(Byte()) Then
                Using ms As New IO.MemoryStream()
                    DirectCast(v, Image).Save(ms, Imaging.ImageFormat.Png)
                    Return ms.ToArray()
                End Using
            End If
            If TypeOf v Is String AndAlso DirectCast(v, String).Trim() = "" Then Return DBNull.Value
            Return Convert.ChangeType(v, t)
        End Function

        Function ToImage(ByVal v As Object, ByVal transparent As Color, ByVal size As Size) As Image
            Dim img As Image = TryCast(v, Image)
            Dim b As Byte() = TryCast(v, Byte())
            Try
                If img Is Nothing AndAlso b IsNot Nothing AndAlso b.Length > 0 Then img = Image.FromStream(New IO.MemoryStream(b))
            Catch ex As ArgumentException
                Return Nothing
            End Try
            If img Is Nothing Then Return Nothing
            Dim bmp As New Bitmap(img, If(size.IsEmpty, img.Size, size))
            If Not transparent.IsEmpty Then bmp.MakeTransparent(transparent)
            Return bmp
        End Function
    End Module
End Namespace
