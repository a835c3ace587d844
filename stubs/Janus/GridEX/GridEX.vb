' Stand-in for the Janus grid control (Janus.Windows.GridEX.GridEX): a control hosting a
' DataGridView that shows the rows of its bound list through the current layout's columns,
' with groups, sort keys, format conditions, value lists and drop-downs, the current-row API
' and the grid events the program handles.
Imports JanusStandIn

Namespace Janus.Windows.GridEX
    Public Class GridEX
        Inherits Control
        Implements ISupportInitialize

        Public Const emptyCurrentRow As Integer = -1
        Private Shared ReadOnly Blank As New Bitmap(1, 1)

        Public Event CurrentLayoutChanged As EventHandler
        Public Event SelectionChanged As EventHandler
        Public Event RecordAdded As EventHandler
        Public Event RecordUpdated As EventHandler
        Public Event RecordsDeleted As EventHandler
        Public Event LoadingRow As RowLoadEventHandler
        Public Event FormattingRow As RowLoadEventHandler
        Public Event CellUpdated As ColumnActionEventHandler
        Public Event ColumnButtonClick As ColumnActionEventHandler
        Public Event DropDownHide As DropDownHideEventHandler

        Private WithEvents mGrid As New DataGridView
        ' The Group By box: a plain strip above the rows naming the grouped columns.
        Private mGroupStrip As New Label With {.Dock = DockStyle.Top, .Visible = False, .BackColor = SystemColors.ControlDark, .ForeColor = SystemColors.ControlLightLight, .TextAlign = ContentAlignment.MiddleLeft}
        Private WithEvents mCombo As ComboBox
        Private WithEvents mEditTimer As New Timer()
        Private WithEvents mCM As CurrencyManager
        Private WithEvents mParentCM As CurrencyManager
        Private mList As IList, mRelation As String, mParentRow As Object
        Private WithEvents mBL As IBindingList
        Private mOwnBC As BindingContext
        Private mSource As Object, mMember As String = ""
        Private mCurrent As GridEXLayout, mDesign As GridEXLayout, mApplied As XElement
        Private mRows As New List(Of GridEXRow)
        Private mCache As New Dictionary(Of Object, GridEXRow)
        Private mNewRow As GridEXRow, mEditRow As GridEXRow
        Private mRow As Integer = -1, mQuiet As Integer, mSelDepth As Integer
        Private mInit, mBuilding, mPending, mCollapseAll, mMoving As Boolean
        Private mColsDirty As Boolean = True
        Private mCollapsed As New HashSet(Of String)
        Private mView As View, mGridLines As GridLines = GridLines.Both, mGroupBox As Boolean
        ' The designer's settings, which a layout without them keeps.
        Private mDefView As View, mDefLines As GridLines = GridLines.Both, mDefGroupBox As Boolean
        Private mComboRow As GridEXRow, mComboCol As GridEXColumn, mComboPicked As Boolean, mComboStart As Integer
        Private mDgvStart As New Dictionary(Of GridEXRow, Integer)
        Private mDgvCol As New List(Of GridEXColumn)
        Private mCardCols As New List(Of GridEXColumn)

        Public Sub New()
            RootTable = New GridEXTable(Me)
            Layouts = New GridEXLayoutCollection(Me, Nothing)
            mGrid.Dock = DockStyle.Fill
            mGrid.AllowUserToAddRows = False
            mGrid.AllowUserToDeleteRows = False
            mGrid.AllowUserToResizeRows = False
            mGrid.RowHeadersWidth = 24
            mGrid.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            mGrid.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            mGrid.BackgroundColor = SystemColors.Window
            Controls.Add(mGrid)
            Controls.Add(mGroupStrip)
        End Sub

#Region "Binding and layouts"
        Public ReadOnly Property RootTable As GridEXTable
        Public ReadOnly Property Layouts As GridEXLayoutCollection
        Public ReadOnly Property DropDowns As New GridEXDropDownCollection

        Public Property DataSource As Object
            Get
                Return mSource
            End Get
            Set(ByVal value As Object)
                mSource = value : Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mMember
            End Get
            Set(ByVal value As String)
                mMember = If(value, "") : Bind()
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mSource = dataSource : mMember = If(dataMember, "")
            Bind()
        End Sub

        Public Property DesignTimeLayout As GridEXLayout
            Get
                Return mDesign
            End Get
            Set(ByVal value As GridEXLayout)
                mDesign = value
                If Not mInit AndAlso value IsNot Nothing AndAlso mCurrent Is Nothing Then ApplyLayout(value.Resolve())
            End Set
        End Property

        ' Setting it applies the layout and raises CurrentLayoutChanged.
        Public Property CurrentLayout As GridEXLayout
            Get
                Return mCurrent
            End Get
            Set(ByVal value As GridEXLayout)
                mCurrent = value
                If mInit Then Return
                If value IsNot Nothing Then ApplyLayout(value.Resolve())
                RaiseEvent CurrentLayoutChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Public Function FindLayout(ByVal key As String) As GridEXLayout
            Return Layouts.Find(key)
        End Function

        ' Writes every layout (the current one updated from the grid) to a plain XML stream.
        Public Sub SaveLayoutFile(ByVal stream As IO.Stream)
            If mCurrent IsNot Nothing Then mCurrent.Update()
            Dim x As New XElement("GridEXLayoutFile", Layouts.ToXml(mCurrent))
            x.Save(stream)
        End Sub

        ' Replaces the layouts with those of a file written by SaveLayoutFile; other files are ignored.
        Public Sub LoadLayoutFile(ByVal stream As IO.Stream)
            Dim x As XElement
            Try
                x = XElement.Load(stream)
            Catch ex As Xml.XmlException
                Return
            End Try
            If x.Name.LocalName <> "GridEXLayoutFile" Then Return
            Layouts.Clear()
            Layouts.FromXml(x)
            CurrentLayout = Layouts.FindCurrent()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInit = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInit = False
            mDefView = mView : mDefLines = mGridLines : mDefGroupBox = mGroupBox
            If mCurrent Is Nothing Then mCurrent = Layouts.FindCurrent()
            If mCurrent IsNot Nothing Then
                ApplyLayout(mCurrent.Resolve())
            ElseIf mDesign IsNot Nothing Then
                ApplyLayout(mDesign.Resolve())
            End If
            Bind()
            If mCurrent IsNot Nothing Then RaiseEvent CurrentLayoutChanged(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnBindingContextChanged(ByVal e As EventArgs)
            MyBase.OnBindingContextChanged(e)
            If mSource IsNot Nothing Then Bind()
        End Sub

        ' The bound list (rows of the DataView, table or relation).
        Friend ReadOnly Property BoundList As IList
            Get
                Return mList
            End Get
        End Property

        Private Sub Bind()
            If mInit Then Return
            mCM = Nothing : mBL = Nothing : mParentCM = Nothing : mList = Nothing
            mCache.Clear() : mNewRow = Nothing : mEditRow = Nothing
            If mSource IsNot Nothing Then
                Dim bc As BindingContext = BindingContext
                If bc Is Nothing Then
                    If mOwnBC Is Nothing Then mOwnBC = New BindingContext()
                    bc = mOwnBC
                End If
                Dim dot As Integer = mMember.IndexOf("."c)
                If TypeOf mSource Is DataSet AndAlso dot > 0 Then
                    ' A relation path: the child rows of the parent list's current row.
                    mRelation = mMember.Substring(dot + 1)
                    mParentCM = TryCast(bc(mSource, mMember.Substring(0, dot)), CurrencyManager)
                    mParentRow = Nothing
                    mList = ChildList()
                Else
                    mCM = TryCast(bc(mSource, mMember), CurrencyManager)
                    If mCM IsNot Nothing Then mList = mCM.List
                End If
                mBL = TryCast(mList, IBindingList)
            End If
            If RootTable.Columns.Count = 0 Then AutoColumns()
            mRow = -1
            Rebuild()
            Dim i As Integer = 0
            If mCM IsNot Nothing AndAlso mCM.Position >= 0 AndAlso mCM.Position < mCM.Count Then i = Math.Max(0, IndexOfItem(mCM.List(mCM.Position)))
            If mRows.Count > 0 Then SetCurrent(i, True)
        End Sub

        Private Function ChildList() As IList
            Dim rel As DataRelation = DirectCast(mSource, DataSet).Relations(mRelation)
            If mParentCM Is Nothing OrElse rel Is Nothing Then Return Nothing
            Dim p As DataRowView = Nothing
            If mParentCM.Position >= 0 AndAlso mParentCM.Position < mParentCM.Count Then p = TryCast(mParentCM.List(mParentCM.Position), DataRowView)
            mParentRow = If(p Is Nothing, Nothing, p.Row)
            If p IsNot Nothing Then Return p.CreateChildView(rel)
            Return New DataView(rel.ChildTable, "", "", DataViewRowState.None) With {.AllowNew = False}
        End Function

        Private Sub OnParentMoved(ByVal sender As Object, ByVal e As EventArgs) Handles mParentCM.PositionChanged, mParentCM.CurrentChanged, mParentCM.ItemChanged
            Dim p As Object = Nothing
            If mParentCM.Position >= 0 AndAlso mParentCM.Position < mParentCM.Count Then p = TryCast(mParentCM.List(mParentCM.Position), DataRowView)
            If p IsNot Nothing Then p = DirectCast(p, DataRowView).Row
            If p Is mParentRow AndAlso mList IsNot Nothing Then Return
            If mEditRow IsNot Nothing Then UpdateData()
            mList = ChildList() : mBL = TryCast(mList, IBindingList)
            mCache.Clear() : mNewRow = Nothing : mEditRow = Nothing : mRow = -1
            Rebuild()
            If mRows.Count > 0 Then SetCurrent(0, True)
        End Sub

        Private mProps As PropertyDescriptorCollection, mPropsOf As IList

        Private Function ItemProperties() As PropertyDescriptorCollection
            If mList Is Nothing Then Return New PropertyDescriptorCollection(Nothing)
            If mPropsOf IsNot mList Then mProps = ListBindingHelper.GetListItemProperties(mList) : mPropsOf = mList
            Return mProps
        End Function

        ' A column's layout DefaultValue converted to its field's type.
        Friend Function DefaultOf(ByVal c As GridEXColumn) As Object
            Dim p As PropertyDescriptor = ItemProperties()(c.DataMember)
            If c.DefaultValue Is Nothing OrElse p Is Nothing Then Return If(c.DefaultValue, DBNull.Value)
            Try
                Return Util.ConvertTo(c.DefaultValue, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException
                Return c.DefaultValue
            End Try
        End Function

        Private Sub AutoColumns()
            If mList Is Nothing Then Return
            mQuiet += 1
            For Each p As PropertyDescriptor In ItemProperties()
                If GetType(IList).IsAssignableFrom(p.PropertyType) Then Continue For
                Dim c As GridEXColumn = RootTable.Columns.Add(p.Name)
                If p.PropertyType Is GetType(Byte()) Then c.ColumnType = "BoundImage"
            Next
            mQuiet -= 1
            mColsDirty = True
        End Sub

        Friend Sub ApplyLayout(ByVal x As XElement)
            mApplied = New XElement(x)
            mQuiet += 1
            Try
                RootTable.Load(x.Element("RootTable"))
                mView = LayoutXml.EnumVal(x, "View", mDefView)
                mGridLines = LayoutXml.EnumVal(x, "GridLines", mDefLines)
                mGroupBox = LayoutXml.Bool(x, "GroupByBoxVisible", mDefGroupBox)
                AllowEdit = LayoutXml.EnumVal(x, "AllowEdit", AllowEdit)
                AllowAddNew = LayoutXml.EnumVal(x, "AllowAddNew", AllowAddNew)
                AllowDelete = LayoutXml.EnumVal(x, "AllowDelete", AllowDelete)
                If LayoutXml.EnumVal(x, "GroupMode", GroupMode.Expanded) = GroupMode.Collapsed Then mCollapseAll = True
                Dim f As String = LayoutXml.Text(x, "Font")
                If f IsNot Nothing Then
                    Try
                        Font = CType(TypeDescriptor.GetConverter(GetType(Font)).ConvertFromInvariantString(f), Font)
                    Catch ex As Exception When TypeOf ex Is ArgumentException OrElse TypeOf ex Is NotSupportedException
                    End Try
                End If
                Dim dds As New List(Of GridEXDropDown)
                If x.Element("DropDowns") IsNot Nothing Then
                    For Each d As XElement In x.Element("DropDowns").Elements()
                        Dim key As String = LayoutXml.Text(d, "Key")
                        Dim dd As GridEXDropDown = If(DropDowns(key), New GridEXDropDown())
                        dd.Key = key
                        dd.DisplayMember = LayoutXml.Text(d, "DisplayMember")
                        dd.ValueMember = LayoutXml.Text(d, "ValueMember")
                        dd.ApplyLayout(d)
                        dds.Add(dd)
                    Next
                End If
                DropDowns.Clear()
                For Each dd As GridEXDropDown In dds : DropDowns.Add(dd) : Next
            Finally
                mQuiet -= 1
            End Try
            mColsDirty = True
            If RootTable.Columns.Count = 0 Then AutoColumns()
            Rebuild()
        End Sub

        ' The grid's present state as layout XML (used by GridEXLayout.Update).
        Friend Function GetLayoutXml() As XElement
            Dim x As New XElement(If(mApplied, New XElement("GridEXLayoutData")))
            x.SetAttributeValue("Incremental", Nothing)
            LayoutXml.Replace(x, RootTable.ToXml())
            LayoutXml.Put(x, "View", mView)
            LayoutXml.Put(x, "GridLines", mGridLines)
            LayoutXml.Put(x, "GroupByBoxVisible", mGroupBox)
            LayoutXml.Put(x, "Font", TypeDescriptor.GetConverter(GetType(Font)).ConvertToInvariantString(Font))
            Return x
        End Function
#End Region

#Region "Rows"
        Private Function KeyOf(ByVal item As Object) As Object
            Dim drv As DataRowView = TryCast(item, DataRowView)
            Return If(drv IsNot Nothing, CObj(drv.Row), item)
        End Function

        Private Function IndexOfItem(ByVal item As Object) As Integer
            Dim k As Object = KeyOf(item)
            For i As Integer = 0 To mRows.Count - 1
                If mRows(i).DataRow IsNot Nothing AndAlso KeyOf(mRows(i).DataRow) Is k Then Return i
            Next
            Return -1
        End Function

        ' The row object for a list item, kept across rebuilds so unbound values persist.
        Private Function RowFor(ByVal item As Object, ByVal cache As Dictionary(Of Object, GridEXRow)) As GridEXRow
            If mNewRow IsNot Nothing AndAlso mNewRow.DataRow Is item Then Return mNewRow
            Dim r As GridEXRow = Nothing
            If Not mCache.TryGetValue(KeyOf(item), r) Then r = New GridEXRow(Me, RowType.Record, item)
            r.DataRow = item
            If cache IsNot Nothing Then cache(KeyOf(item)) = r
            RaiseEvent LoadingRow(Me, New RowLoadEventArgs(r))
            ' A value list may be refilled for each row in LoadingRow: the row shows the text of
            ' its value in the list as it was then.
            r.Loaded.Clear()
            For Each c As GridEXColumn In RootTable.Columns
                If c.ValueList.Count > 0 Then r.Loaded(c) = New KeyValuePair(Of Object, String)(r.GetValue(c), CellText(c, r.GetValue(c)))
            Next
            Return r
        End Function

        Private Function Items() As List(Of Object)
            Dim l As New List(Of Object)
            If BoundList IsNot Nothing Then
                For Each o As Object In BoundList
                    If mNewRow Is Nothing OrElse o IsNot mNewRow.DataRow Then l.Add(o)
                Next
            End If
            Return l
        End Function

        Private ReadOnly Property CanAddNew As Boolean
            Get
                If mBL Is Nothing OrElse Not mBL.AllowNew Then Return False
                Return AllowAddNew = InheritableBoolean.True OrElse (AllowAddNew = InheritableBoolean.Default AndAlso RootTable.AllowAddNew = InheritableBoolean.True)
            End Get
        End Property

        Private Function GroupText(ByVal g As GridEXGroup, ByVal r As GridEXRow) As String
            Dim v As Object = r.GetValue(g.Column)
            Dim t As String = CellText(g.Column, v)
            Select Case If(g.GroupInterval = GroupInterval.Default, g.Column.DefaultGroupInterval, g.GroupInterval)
                Case GroupInterval.Alphabetical
                    Return If(t.Length > 0, t.Substring(0, 1).ToUpper(), "")
                Case GroupInterval.Month
                    If TypeOf v Is Date Then Return CDate(v).ToString("MMMM yyyy")
            End Select
            Return t
        End Function

        Private Function SortCompare(ByVal a As GridEXRow, ByVal b As GridEXRow) As Integer
            For Each g As GridEXGroup In RootTable.Groups
                Dim c As Integer = String.Compare(GroupText(g, a), GroupText(g, b), StringComparison.CurrentCultureIgnoreCase)
                If c <> 0 Then Return If(g.SortOrder = SortOrder.Descending, -c, c)
            Next
            For Each s As GridEXSortKey In RootTable.SortKeys
                If s.Column Is Nothing Then Continue For
                Dim c As Integer = Util.Compare(a.GetValue(s.Column), b.GetValue(s.Column))
                If c <> 0 Then Return If(s.SortOrder = SortOrder.Descending, -c, c)
            Next
            Return 0
        End Function

        ' Rebuilds the displayed rows from the bound list: LoadingRow for each row, sort, groups.
        Friend Sub Rebuild()
            If mInit OrElse mBuilding Then Return
            mBuilding = True : mPending = False
            Try
                Dim cur As GridEXRow = GetRow()
                Dim cache As New Dictionary(Of Object, GridEXRow)
                Dim recs As List(Of GridEXRow) = Items().Select(Function(o) RowFor(o, cache)).ToList()
                mCache = cache
                If RootTable.Groups.Count + RootTable.SortKeys.Count > 0 Then
                    Dim idx As Integer() = Enumerable.Range(0, recs.Count).ToArray()
                    Array.Sort(idx, Function(a, b)
                                        Dim c As Integer = SortCompare(recs(a), recs(b))
                                        Return If(c <> 0, c, a.CompareTo(b))
                                    End Function)
                    recs = idx.Select(Function(i) recs(i)).ToList()
                End If
                Dim groups As List(Of GridEXGroup) = RootTable.Groups.Where(Function(g) g.Column IsNot Nothing).ToList()
                Dim rows As New List(Of GridEXRow)
                If groups.Count = 0 Then
                    rows.AddRange(recs)
                Else
                    Dim paths As New List(Of String())
                    Dim counts As New Dictionary(Of String, Integer)
                    For Each r As GridEXRow In recs
                        Dim p(groups.Count - 1) As String, s As String = ""
                        For l As Integer = 0 To groups.Count - 1
                            s &= ChrW(1) & GroupText(groups(l), r) : p(l) = s
                            counts(s) = If(counts.ContainsKey(s), counts(s), 0) + 1
                        Next
                        paths.Add(p)
                    Next
                    If mCollapseAll Then
                        For Each k As String In counts.Keys : mCollapsed.Add(k) : Next
                    End If
                    Dim prev(groups.Count - 1) As String
                    For i As Integer = 0 To recs.Count - 1
                        Dim hidden As Boolean = False
                        For l As Integer = 0 To groups.Count - 1
                            Dim p As String = paths(i)(l)
                            If prev(l) <> p Then
                                prev(l) = p
                                For k As Integer = l + 1 To groups.Count - 1 : prev(k) = Nothing : Next
                                Dim g As GridEXGroup = groups(l)
                                Dim h As New GridEXRow(Me, RowType.GroupHeader, Nothing) With {.GroupPath = p, .Level = l, .Expanded = Not mCollapsed.Contains(p)}
                                Dim prefix As String = If(g.GroupPrefix, If(g.Column.DefaultGroupPrefix, g.Column.Caption & ":"))
                                h.GroupCaption = (prefix & " " & GroupText(g, recs(i))).Trim() & " (" & counts(p) & If(counts(p) = 1, " item)", " items)")
                                If Not hidden Then rows.Add(h)
                            End If
                            If mCollapsed.Contains(p) Then hidden = True
                        Next
                        If Not hidden Then rows.Add(recs(i))
                    Next
                End If
                mCollapseAll = False
                If CanAddNew Then
                    If mNewRow Is Nothing Then mNewRow = New GridEXRow(Me, RowType.NewRecord, Nothing)
                    RaiseEvent LoadingRow(Me, New RowLoadEventArgs(mNewRow))
                    rows.Add(mNewRow)
                End If
                For i As Integer = 0 To rows.Count - 1
                    rows(i).Position = i
                    RaiseEvent FormattingRow(Me, New RowLoadEventArgs(rows(i)))
                Next
                mRows = rows
                ShowGroupBox()
                mRow = If(cur Is Nothing, -1, rows.IndexOf(cur))
                If mRow < 0 AndAlso cur IsNot Nothing AndAlso cur.DataRow IsNot Nothing Then mRow = IndexOfItem(cur.DataRow)
                If mRow < 0 AndAlso cur IsNot Nothing AndAlso cur.GroupPath IsNot Nothing Then mRow = rows.FindIndex(Function(x) x.GroupPath = cur.GroupPath)
            Finally
                mBuilding = False
            End Try
            FillGrid()
        End Sub

        Private Sub ShowGroupBox()
            ' The strip only lists the captions of the grouped columns. Unlike the Janus Group By
            ' box, columns cannot be dragged into it or out of it to change the grouping.
            mGroupStrip.Text = String.Join(", ", RootTable.Groups.Where(Function(g) g.Column IsNot Nothing).Select(Function(g) g.Column.Caption))
            mGroupStrip.Height = Font.Height + 10
            mGroupStrip.Visible = mGroupBox
        End Sub

        ' Rebuilds now, or after the current grid event when the control is on screen.
        ' Off screen, the rows are rebuilt when next asked for (EnsureRows).
        Private Sub RequestRebuild()
            If mPending Then Return
            mPending = True
            If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf EnsureRows))
        End Sub

        ' Not while the inner grid moves its current cell: it still uses its rows.
        Private Sub EnsureRows()
            If mPending AndAlso Not mMoving Then Rebuild()
        End Sub

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            EnsureRows()
        End Sub

        ' A row set before the grid was shown stays current, or stays none.
        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            MoveGridTo(mRow)
        End Sub

        Friend Sub OnColumnsChanged()
            mColsDirty = True
            If Not mInit AndAlso mQuiet = 0 AndAlso Not mBuilding Then FillGrid()
        End Sub

        Friend Sub OnRowsChanged()
            If Not mInit AndAlso mQuiet = 0 AndAlso Not mBuilding Then Rebuild()
        End Sub

        Private Sub mBL_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles mBL.ListChanged
            If mQuiet > 0 OrElse mInit Then Return
            If e.ListChangedType = ListChangedType.ItemChanged AndAlso RootTable.Groups.Count + RootTable.SortKeys.Count = 0 AndAlso e.NewIndex >= 0 AndAlso e.NewIndex < BoundList.Count Then
                Dim i As Integer = IndexOfItem(BoundList(e.NewIndex))
                If i >= 0 AndAlso Not mBuilding Then
                    RowFor(BoundList(e.NewIndex), mCache)
                    FillRow(i)
                    Return
                End If
            End If
            RequestRebuild()
        End Sub

        Private Sub mCM_ItemChanged(ByVal sender As Object, ByVal e As ItemChangedEventArgs) Handles mCM.ItemChanged
            If e.Index = -1 AndAlso mCM.List IsNot mList Then
                mList = mCM.List : mBL = TryCast(mList, IBindingList)
                mCache.Clear() : mNewRow = Nothing : mEditRow = Nothing
                RequestRebuild()
            End If
        End Sub

        Private Sub mCM_PositionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mCM.PositionChanged
            If mQuiet > 0 OrElse mBuilding OrElse mCM.Position < 0 OrElse mCM.Position >= mCM.Count Then Return
            Dim i As Integer = IndexOfItem(mCM.List(mCM.Position))
            If i >= 0 Then SetCurrent(i, True)
        End Sub
#End Region

#Region "Display"
        Friend Function CellText(ByVal c As GridEXColumn, ByVal v As Object) As String
            If c.ValueList.Count > 0 Then
                Dim it As GridEXValueListItem = c.ValueList.Find(v)
                If it IsNot Nothing Then Return it.Text
            End If
            If c.DropDownIndex >= 0 AndAlso c.DropDownIndex < DropDowns.Count Then
                For Each it As GridEXValueListItem In DropDowns(c.DropDownIndex).Items()
                    If Util.SameValue(it.Value, v) Then Return it.Text
                Next
            End If
            If Util.IsEmpty(v) OrElse TypeOf v Is Byte() Then Return ""
            If Not String.IsNullOrEmpty(c.FormatString) AndAlso TypeOf v Is IFormattable Then Return DirectCast(v, IFormattable).ToString(c.FormatString, Nothing)
            Return Convert.ToString(v)
        End Function

        Private Function IsCheck(ByVal c As GridEXColumn) As Boolean
            If c.EditType = EditType.CheckBox OrElse c.ColumnType = "CheckBox" Then Return True
            If mList Is Nothing OrElse Not c.IsBound OrElse c.ColumnType <> "Text" Then Return False
            Dim p As PropertyDescriptor = ItemProperties()(c.DataMember)
            Return p IsNot Nothing AndAlso p.PropertyType Is GetType(Boolean)
        End Function

        Private Function IsLookup(ByVal c As GridEXColumn) As Boolean
            Return c.ValueList.Count > 0 OrElse (c.DropDownIndex >= 0 AndAlso c.DropDownIndex < DropDowns.Count)
        End Function

        Private Function CellDisplay(ByVal r As GridEXRow, ByVal c As GridEXColumn) As Object
            If r.RowType = RowType.GroupHeader Then Return Nothing
            Select Case c.ColumnType
                Case "Image"
                    If r.RowType = RowType.Record AndAlso ExternalImageList IsNot Nothing AndAlso c.ImageIndex >= 0 AndAlso c.ImageIndex < ExternalImageList.Images.Count Then Return ExternalImageList.Images(c.ImageIndex)
                    Return Blank
                Case "BoundImage"
                    Return If(Util.ToImage(r.GetValue(c), Color.Empty, Size.Empty), Blank)
            End Select
            If IsCheck(c) Then
                Dim v As Object = r.GetValue(c)
                Return Not Util.IsEmpty(v) AndAlso Convert.ToBoolean(v)
            End If
            Dim loaded As KeyValuePair(Of Object, String)
            If r.Loaded.TryGetValue(c, loaded) AndAlso Util.SameValue(loaded.Key, r.GetValue(c)) Then Return loaded.Value
            Return CellText(c, r.GetValue(c))
        End Function

        ' Table view: one grid row per row. Card view: per record a caption row, then one
        ' "Caption | value" row per visible column.
        Private ReadOnly Property IsCards As Boolean
            Get
                Return mView = View.CardView
            End Get
        End Property

        Private Function VisibleColumns() As List(Of GridEXColumn)
            Return RootTable.Columns.Where(Function(c) c.Visible).OrderBy(Function(c) c.Position).ThenBy(Function(c) c.Index).ToList()
        End Function

        ' The row and column shown by an inner grid cell.
        Private Function RowOf(ByVal dgvRow As Integer) As GridEXRow
            If dgvRow < 0 OrElse dgvRow >= mGrid.Rows.Count Then Return Nothing
            Return TryCast(mGrid.Rows(dgvRow).Tag, GridEXRow)
        End Function

        Private Function ColOf(ByVal dgvRow As Integer, ByVal dgvCol As Integer) As GridEXColumn
            If dgvCol < 0 OrElse dgvRow < 0 OrElse dgvRow >= mDgvCol.Count Then Return Nothing
            If IsCards Then Return If(dgvCol = 1, mDgvCol(dgvRow), Nothing)
            Return TryCast(mGrid.Columns(dgvCol).Tag, GridEXColumn)
        End Function

        Private Function CardCaption(ByVal r As GridEXRow) As String
            If Not String.IsNullOrEmpty(r.CardCaptionText) Then Return r.CardCaptionText
            If r.RowType = RowType.NewRecord Then Return "(new)"
            Dim c As GridEXColumn = mCardCols.FirstOrDefault(Function(x) LayoutXml.Bool(x.Src, "CardCaption", False))
            If c Is Nothing Then c = mCardCols.FirstOrDefault(Function(x) x.ColumnType = "Text")
            Return (CardCaptionPrefix & " " & If(c Is Nothing, "", r.Cells(c).Text)).Trim()
        End Function

        Private Sub BuildGridColumns()
            mGrid.Columns.Clear()
            mCardCols = VisibleColumns()
            If IsCards Then
                mGrid.Columns.Add(New DataGridViewTextBoxColumn() With {.Width = 140, .ReadOnly = True, .SortMode = DataGridViewColumnSortMode.NotSortable})
                ' The value column fills the rest of the visible width, so the cards (and the
                ' buttons at the right of their cells) stay within the grid.
                mGrid.Columns.Add(New DataGridViewTextBoxColumn() With {.AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill, .SortMode = DataGridViewColumnSortMode.NotSortable})
                mGrid.ColumnHeadersVisible = False
            Else
                mGrid.ColumnHeadersVisible = True
                For Each c As GridEXColumn In mCardCols
                    Dim dc As DataGridViewColumn
                    If c.ColumnType = "Image" OrElse c.ColumnType = "BoundImage" Then
                        Dim ic As New DataGridViewImageColumn() With {.ImageLayout = DataGridViewImageCellLayout.Zoom}
                        ic.DefaultCellStyle.NullValue = Nothing
                        dc = ic
                    ElseIf IsCheck(c) Then
                        dc = New DataGridViewCheckBoxColumn()
                    Else
                        dc = New DataGridViewTextBoxColumn()
                    End If
                    dc.Tag = c
                    dc.HeaderText = c.Caption
                    dc.Width = Math.Max(c.Width, 5)
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic
                    mGrid.Columns.Add(dc)
                Next
            End If
            mGrid.CellBorderStyle = If(mGridLines = GridLines.None, DataGridViewCellBorderStyle.None, If(mGridLines = GridLines.Horizontal, DataGridViewCellBorderStyle.SingleHorizontal, If(mGridLines = GridLines.Vertical, DataGridViewCellBorderStyle.SingleVertical, DataGridViewCellBorderStyle.Single)))
            mGrid.MultiSelect = SelectionMode = SelectionMode.MultipleSelection
            mColsDirty = False
        End Sub

        Private Function LinesOf(ByVal r As GridEXRow) As Integer
            Return If(IsCards AndAlso r.RowType <> RowType.GroupHeader, 1 + mCardCols.Count, 1)
        End Function

        Private Sub FillGrid()
            If mInit OrElse mBuilding OrElse TypeOf Me Is GridEXDropDown Then Return
            mQuiet += 1
            Try
                If mGrid.IsCurrentCellInEditMode Then mGrid.CancelEdit()
                If mColsDirty Then BuildGridColumns()
                mGrid.Rows.Clear()
                mDgvStart.Clear() : mDgvCol.Clear()
                Dim total As Integer = mRows.Sum(Function(r) LinesOf(r))
                If total > 0 AndAlso mGrid.Columns.Count > 0 Then mGrid.Rows.Add(total)
                Dim k As Integer = 0
                For Each r As GridEXRow In mRows
                    mDgvStart(r) = k
                    For j As Integer = 0 To LinesOf(r) - 1
                        If k < mGrid.Rows.Count Then mGrid.Rows(k).Tag = r
                        mDgvCol.Add(If(IsCards AndAlso j > 0, mCardCols(j - 1), Nothing))
                        k += 1
                    Next
                Next
                For i As Integer = 0 To mRows.Count - 1 : FillRow(i) : Next
                MoveGridTo(mRow)
            Finally
                mQuiet -= 1
            End Try
        End Sub

        Private Sub FillRow(ByVal i As Integer)
            If i < 0 OrElse i >= mRows.Count OrElse Not mDgvStart.ContainsKey(mRows(i)) Then Return
            Dim r As GridEXRow = mRows(i), s As Integer = mDgvStart(r)
            If s >= mGrid.Rows.Count Then Return
            mQuiet += 1
            Try
                Dim st As New DataGridViewCellStyle()
                If r.RowType = RowType.Record Then
                    For Each fc As GridEXFormatCondition In RootTable.FormatConditions
                        If Not fc.Matches(r) Then Continue For
                        If Not fc.FormatStyle.BackColor.IsEmpty Then st.BackColor = fc.FormatStyle.BackColor
                        If Not fc.FormatStyle.ForeColor.IsEmpty Then st.ForeColor = fc.FormatStyle.ForeColor
                        Dim fs As FontStyle = If(fc.FormatStyle.FontBold = TriState.True, FontStyle.Bold, FontStyle.Regular) Or If(fc.FormatStyle.FontStrikeout = TriState.True, FontStyle.Strikeout, FontStyle.Regular)
                        If fs <> FontStyle.Regular Then st.Font = New Font(Font, fs)
                    Next
                End If
                For k As Integer = s To s + LinesOf(r) - 1
                    Dim dr As DataGridViewRow = mGrid.Rows(k)
                    dr.DefaultCellStyle = st
                    dr.ReadOnly = r.RowType = RowType.GroupHeader OrElse mDgvCol(k) Is Nothing AndAlso IsCards
                    If Not IsCards Then
                        For Each dc As DataGridViewColumn In mGrid.Columns
                            dr.Cells(dc.Index).Value = CellDisplay(r, DirectCast(dc.Tag, GridEXColumn))
                        Next
                    ElseIf mDgvCol(k) Is Nothing Then
                        dr.Cells(0).Value = If(r.RowType = RowType.GroupHeader, "", CardCaption(r))
                        dr.Cells(1).Value = ""
                    Else
                        Dim c As GridEXColumn = mDgvCol(k)
                        Dim v As Object = CellDisplay(r, c)
                        dr.Cells(0).Value = c.Caption
                        Dim want As Type = If(c.ColumnType = "Image" OrElse c.ColumnType = "BoundImage", GetType(DataGridViewImageCell), If(IsCheck(c), GetType(DataGridViewCheckBoxCell), GetType(DataGridViewTextBoxCell)))
                        If dr.Cells(1).GetType() IsNot want Then
                            Dim cell As DataGridViewCell = DirectCast(Activator.CreateInstance(want), DataGridViewCell)
                            If TypeOf cell Is DataGridViewImageCell Then
                                DirectCast(cell, DataGridViewImageCell).ImageLayout = DataGridViewImageCellLayout.Zoom
                                cell.Style.NullValue = Nothing
                                dr.Height = 36
                            End If
                            dr.Cells(1) = cell
                        End If
                        dr.Cells(1).Value = v
                    End If
                Next
            Finally
                mQuiet -= 1
            End Try
        End Sub

        Private Sub MoveGridTo(ByVal i As Integer)
            mQuiet += 1
            Try
                If i < 0 OrElse i >= mRows.Count OrElse mGrid.Columns.Count = 0 OrElse Not mDgvStart.ContainsKey(mRows(i)) Then
                    mGrid.ClearSelection()
                    mGrid.CurrentCell = Nothing
                Else
                    Dim r As GridEXRow = mRows(i), s As Integer = mDgvStart(r)
                    If IsCards AndAlso LinesOf(r) > 1 Then s += 1
                    Dim c As Integer = If(IsCards, 1, If(mGrid.CurrentCell IsNot Nothing, mGrid.CurrentCell.ColumnIndex, 0))
                    If RowOf(If(mGrid.CurrentCell Is Nothing, -1, mGrid.CurrentCell.RowIndex)) IsNot r Then mGrid.CurrentCell = mGrid.Rows(s).Cells(c)
                    If Not mGrid.MultiSelect OrElse mGrid.SelectedRows.Count <= 1 Then
                        mGrid.ClearSelection()
                        For k As Integer = mDgvStart(r) To mDgvStart(r) + LinesOf(r) - 1 : mGrid.Rows(k).Selected = True : Next
                    End If
                End If
            Catch ex As InvalidOperationException
            Finally
                mQuiet -= 1
            End Try
        End Sub

        ' Draws group headers and card captions across the row, and the ellipsis buttons.
        Private Sub mGrid_RowPostPaint(ByVal sender As Object, ByVal e As DataGridViewRowPostPaintEventArgs) Handles mGrid.RowPostPaint
            Dim r As GridEXRow = RowOf(e.RowIndex)
            If r Is Nothing Then Return
            Dim text As String
            If r.RowType = RowType.GroupHeader Then
                text = If(r.Expanded, "- ", "+ ") & r.GroupCaption
            ElseIf IsCards AndAlso e.RowIndex < mDgvCol.Count AndAlso mDgvCol(e.RowIndex) Is Nothing Then
                text = CardCaption(r)
            Else
                Return
            End If
            Dim x As Integer = If(mGrid.RowHeadersVisible, mGrid.RowHeadersWidth, 0)
            Dim rc As New Rectangle(x, e.RowBounds.Top, e.RowBounds.Width - x, e.RowBounds.Height - 1)
            Dim back As Color = If(GroupRowFormatStyle.BackColor.IsEmpty OrElse r.RowType <> RowType.GroupHeader, SystemColors.Control, GroupRowFormatStyle.BackColor)
            Using b As New SolidBrush(back), f As New Font(Font, FontStyle.Bold)
                e.Graphics.FillRectangle(b, rc)
                e.Graphics.DrawLine(SystemPens.ControlDark, rc.Left, rc.Bottom, rc.Right, rc.Bottom)
                TextRenderer.DrawText(e.Graphics, text, f, New Rectangle(rc.X + 4 + r.Level * 16, rc.Y, rc.Width, rc.Height), SystemColors.WindowText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End Using
        End Sub

        Private Sub mGrid_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles mGrid.CellPainting
            Dim c As GridEXColumn = ColOf(e.RowIndex, e.ColumnIndex)
            If c Is Nothing OrElse c.ButtonStyle <> "Ellipsis" OrElse RowOf(e.RowIndex).RowType = RowType.GroupHeader Then Return
            e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Dim rc As New Rectangle(e.CellBounds.Right - 18, e.CellBounds.Top + 1, 16, e.CellBounds.Height - 3)
            ButtonRenderer.DrawButton(e.Graphics, rc, "...", Font, False, VisualStyles.PushButtonState.Normal)
            e.Handled = True
        End Sub

        Private Sub mGrid_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles mGrid.DataError
            e.ThrowException = False
        End Sub

        Public Overrides Sub Refresh()
            Rebuild()
            MyBase.Refresh()
        End Sub
#End Region

#Region "Current row and editing"
        Public Function GetRow() As GridEXRow
            EnsureRows()
            If mRow < 0 OrElse mRow >= mRows.Count Then Return Nothing
            Return mRows(mRow)
        End Function

        Public Function GetRow(ByVal position As Integer) As GridEXRow
            EnsureRows()
            If position < 0 OrElse position >= mRows.Count Then Return Nothing
            Return mRows(position)
        End Function

        ' The displayed rows: records, group headers and the new-record row.
        Public Function GetRows() As GridEXRow()
            EnsureRows()
            Return mRows.ToArray()
        End Function

        Public ReadOnly Property RowCount As Integer
            Get
                EnsureRows()
                Return mRows.Count
            End Get
        End Property

        ' The number of records in the bound list, collapsed groups included.
        Public ReadOnly Property RecordCount As Integer
            Get
                Return Items().Count
            End Get
        End Property

        Public Property Row As Integer
            Get
                EnsureRows()
                Return If(mRow < mRows.Count, mRow, -1)
            End Get
            Set(ByVal value As Integer)
                SetCurrent(value, True)
            End Set
        End Property

        Public Property FirstRow As Integer
            Get
                EnsureRows()
                Dim r As GridEXRow = RowOf(mGrid.FirstDisplayedScrollingRowIndex)
                Return If(r Is Nothing, 0, r.Position)
            End Get
            Set(ByVal value As Integer)
                EnsureRows()
                If value >= 0 AndAlso value < mRows.Count AndAlso mDgvStart.ContainsKey(mRows(value)) Then
                    Try
                        mGrid.FirstDisplayedScrollingRowIndex = mDgvStart(mRows(value))
                    Catch ex As InvalidOperationException
                    End Try
                End If
            End Set
        End Property

        ' The current column, as an index into RootTable.Columns.
        Public Property Col As Integer
            Get
                Dim c As GridEXColumn = ColOf(If(mGrid.CurrentCell Is Nothing, -1, mGrid.CurrentCell.RowIndex), If(mGrid.CurrentCell Is Nothing, -1, mGrid.CurrentCell.ColumnIndex))
                Return If(c Is Nothing, -1, c.Index)
            End Get
            Set(ByVal value As Integer)
                If value < 0 OrElse value >= RootTable.Columns.Count OrElse GetRow() Is Nothing OrElse Not mDgvStart.ContainsKey(GetRow()) Then Return
                Dim s As Integer = mDgvStart(GetRow())
                For k As Integer = s To Math.Min(s + LinesOf(GetRow()), mGrid.Rows.Count) - 1
                    For Each dc As DataGridViewColumn In mGrid.Columns
                        If ColOf(k, dc.Index) Is RootTable.Columns(value) Then
                            mQuiet += 1
                            Try
                                mGrid.CurrentCell = mGrid.Rows(k).Cells(dc.Index)
                            Catch ex As InvalidOperationException
                            Finally
                                mQuiet -= 1
                            End Try
                            Return
                        End If
                    Next
                Next
            End Set
        End Property

        Private Sub SetCurrent(ByVal i As Integer, ByVal moveGrid As Boolean)
            EnsureRows()
            If i >= mRows.Count Then i = mRows.Count - 1
            If i < 0 Then i = -1
            If i = mRow Then
                If moveGrid Then MoveGridTo(i)
                Return
            End If
            If mEditRow IsNot Nothing AndAlso (i < 0 OrElse mRows(i) IsNot mEditRow) Then UpdateData()
            If i >= mRows.Count Then i = mRows.Count - 1
            mRow = i
            If moveGrid Then MoveGridTo(i)
            Dim r As GridEXRow = GetRow()
            If r IsNot Nothing AndAlso r.RowType = RowType.Record AndAlso mCM IsNot Nothing Then
                mQuiet += 1
                Try
                    Dim p As Integer = mCM.List.IndexOf(r.DataRow)
                    If p >= 0 AndAlso p <> mCM.Position Then mCM.Position = p
                Finally
                    mQuiet -= 1
                End Try
            End If
            If mSelDepth < 5 Then
                mSelDepth += 1
                Try
                    RaiseEvent SelectionChanged(Me, EventArgs.Empty)
                Finally
                    mSelDepth -= 1
                End Try
            End If
        End Sub

        Public ReadOnly Property DataChanged As Boolean
            Get
                Return mEditRow IsNot Nothing
            End Get
        End Property

        Friend Sub MarkEdited(ByVal r As GridEXRow)
            mEditRow = r
        End Sub

        ' Turns the new-record row into a new list item holding the values typed so far.
        Friend Sub StartNewRecord(ByVal r As GridEXRow)
            If mBL Is Nothing OrElse Not mBL.AllowNew Then Return
            mQuiet += 1
            Try
                Dim o As Object = mBL.AddNew()
                r.DataRow = o
                For Each c As GridEXColumn In RootTable.Columns
                    If c.IsBound AndAlso c.DefaultValue IsNot Nothing AndAlso Not r.Pending.ContainsKey(c.DataMember) AndAlso Util.IsEmpty(Util.ItemValue(o, c.DataMember)) Then r.Pending(c.DataMember) = c.DefaultValue
                Next
                Dim pend As New Dictionary(Of String, Object)(r.Pending)
                r.Pending.Clear()
                For Each kv As KeyValuePair(Of String, Object) In pend
                    Dim c As GridEXColumn = RootTable.Columns.FirstOrDefault(Function(x) x.IsBound AndAlso x.DataMember = kv.Key)
                    If c IsNot Nothing Then r.SetValue(c, kv.Value)
                Next
            Finally
                mQuiet -= 1
            End Try
            mEditRow = r
        End Sub

        Private Function Column(ByVal key As String) As GridEXColumn
            Return RootTable.Columns(key)
        End Function

        Public Function GetValue(ByVal columnKey As String) As Object
            Dim r As GridEXRow = GetRow()
            If r Is Nothing Then Return Nothing
            Dim c As GridEXColumn = Column(columnKey)
            If c Is Nothing Then Return Util.ItemValue(r.DataRow, columnKey)
            Return r.GetValue(c)
        End Function

        Public Function GetValue(ByVal column As GridEXColumn) As Object
            Dim r As GridEXRow = GetRow()
            If r Is Nothing Then Return Nothing
            Return r.GetValue(column)
        End Function

        ' Writes into the current row as a pending edit; raises no CellUpdated.
        Public Sub SetValue(ByVal columnKey As String, ByVal value As Object)
            SetValue(Column(columnKey), value)
        End Sub

        Public Sub SetValue(ByVal column As GridEXColumn, ByVal value As Object)
            Dim r As GridEXRow = GetRow()
            If r Is Nothing OrElse column Is Nothing OrElse r.RowType = RowType.GroupHeader Then Return
            mQuiet += 1
            Try
                r.SetValue(column, value)
            Finally
                mQuiet -= 1
            End Try
            FillRow(mRow)
        End Sub

        ' Commits the pending edit; False (edit kept) when the data source refuses it.
        Public Function UpdateData() As Boolean
            If mGrid.IsCurrentCellInEditMode Then mGrid.EndEdit()
            Dim r As GridEXRow = mEditRow
            If r Is Nothing Then Return True
            mQuiet += 1
            Try
                Dim o As IEditableObject = TryCast(r.DataRow, IEditableObject)
                If o IsNot Nothing Then o.EndEdit()
            Catch ex As Exception When TypeOf ex Is DataException OrElse TypeOf ex Is ArgumentException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException
                MessageBox.Show(ex.Message, "Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            Finally
                mQuiet -= 1
            End Try
            mEditRow = Nothing
            Dim added As Boolean = r.RowType = RowType.NewRecord
            If added Then
                r.RowType = RowType.Record
                mCache(KeyOf(r.DataRow)) = r
                If mNewRow Is r Then mNewRow = Nothing
            End If
            ' The committed record is loaded again from its data before the event, as the grid does on the list's change.
            RaiseEvent LoadingRow(Me, New RowLoadEventArgs(r))
            If added Then
                RaiseEvent RecordAdded(Me, EventArgs.Empty)
            Else
                RaiseEvent RecordUpdated(Me, EventArgs.Empty)
            End If
            RequestRebuild()
            Return True
        End Function

        ' Deletes the selected records (or the current one) from the bound list.
        Public Sub Delete()
            Dim targets As New List(Of GridEXRow)
            For Each dr As DataGridViewRow In mGrid.SelectedRows
                If TypeOf dr.Tag Is GridEXRow Then targets.Add(DirectCast(dr.Tag, GridEXRow))
            Next
            targets = targets.Distinct().ToList()
            If targets.Count = 0 AndAlso GetRow() IsNot Nothing Then targets.Add(GetRow())
            If targets.Count = 0 Then Return
            mQuiet += 1
            Try
                For Each r As GridEXRow In targets
                    If r.RowType = RowType.GroupHeader OrElse r.DataRow Is Nothing Then Continue For
                    If r Is mEditRow Then mEditRow = Nothing
                    If r.RowType = RowType.NewRecord Then
                        DirectCast(r.DataRow, IEditableObject).CancelEdit()
                        mNewRow = Nothing
                    ElseIf TypeOf r.DataRow Is DataRowView Then
                        DirectCast(r.DataRow, DataRowView).Delete()
                    Else
                        mBL.Remove(r.DataRow)
                    End If
                Next
            Finally
                mQuiet -= 1
            End Try
            RaiseEvent RecordsDeleted(Me, EventArgs.Empty)
            Rebuild()
        End Sub

        ' Leaving the control commits the record being edited, as the grid does on losing focus.
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            mEntered = False
            If mEditRow IsNot Nothing Then UpdateData()
            MyBase.OnLeave(e)
        End Sub

        ' Enter once on entering the control: Mono raises it again each time the focus moves
        ' between the grid and its drop-down list (frmSales then put the services list back).
        Private mEntered As Boolean

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            If mEntered Then Return
            mEntered = True
            MyBase.OnEnter(e)
        End Sub

        Public Sub MoveToNewRecord()
            EnsureRows()
            If mNewRow Is Nothing Then Return
            SetCurrent(mRows.IndexOf(mNewRow), True)
        End Sub

        ' Makes the first row (after startRow, stepping by direction) whose column value matches current.
        Public Function Find(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value As Object, ByVal startRow As Integer, ByVal direction As Integer) As Boolean
            If direction = 0 Then direction = 1
            EnsureRows()
            Dim i As Integer = startRow + direction
            While i >= 0 AndAlso i < mRows.Count
                If mRows(i).RowType = RowType.Record AndAlso Util.SameValue(mRows(i).GetValue(column), value) = (conditionOperator = ConditionOperator.Equal) Then
                    SetCurrent(i, True)
                    Return True
                End If
                i += direction
            End While
            Return False
        End Function

        ' Sum (or Count) of a column over all records, unbound values included.
        Public Function GetTotal(ByVal column As GridEXColumn, ByVal aggregateFunction As AggregateFunction) As Object
            Dim total As Decimal = 0, n As Integer = 0
            If BoundList IsNot Nothing Then
                For Each o As Object In BoundList
                    Dim r As GridEXRow = Nothing
                    If mNewRow IsNot Nothing AndAlso mNewRow.DataRow Is o Then
                        r = mNewRow
                    ElseIf Not mCache.TryGetValue(KeyOf(o), r) Then
                        r = RowFor(o, mCache)
                    End If
                    n += 1
                    Dim v As Object = r.GetValue(column)
                    If Not Util.IsEmpty(v) AndAlso IsNumeric(v) Then total += CDec(v)
                Next
            End If
            If aggregateFunction = AggregateFunction.Count Then Return n
            Return total
        End Function

        ' The area under the mouse pointer.
        Public Function HitTest() As GridArea
            Dim p As Point = mGrid.PointToClient(MousePosition)
            Dim h As DataGridView.HitTestInfo = mGrid.HitTest(p.X, p.Y)
            Dim grp As Boolean = RowOf(h.RowIndex) IsNot Nothing AndAlso RowOf(h.RowIndex).RowType = RowType.GroupHeader
            Select Case h.Type
                Case DataGridViewHitTestType.Cell
                    If grp Then Return GridArea.GroupRow
                    If IsCards Then Return If(h.RowIndex < mDgvCol.Count AndAlso mDgvCol(h.RowIndex) Is Nothing, GridArea.CardCaption, GridArea.Card)
                    Return GridArea.Cell
                Case DataGridViewHitTestType.RowHeader
                    Return If(grp, GridArea.GroupRow, GridArea.Row)
                Case DataGridViewHitTestType.ColumnHeader, DataGridViewHitTestType.TopLeftHeader
                    Return GridArea.ColumnHeader
            End Select
            Return GridArea.Table
        End Function

        Public Sub ExpandGroups()
            mCollapsed.Clear() : Rebuild()
        End Sub

        Public Sub CollapseGroups()
            mCollapseAll = True : Rebuild()
        End Sub

        ' Cards always show all their fields, so there is nothing to collapse.
        Public Sub CollapseCards()
        End Sub
#End Region

#Region "User actions on the inner grid"
        Private Function CanEditCell(ByVal r As GridEXRow, ByVal c As GridEXColumn) As Boolean
            If r Is Nothing OrElse c Is Nothing OrElse r.RowType = RowType.GroupHeader OrElse c.EditType = EditType.NoEdit OrElse Not c.Selectable Then Return False
            If c.ColumnType = "Image" OrElse c.ColumnType = "BoundImage" Then Return False
            If r.RowType = RowType.NewRecord Then Return CanAddNew
            Return AllowEdit <> InheritableBoolean.False AndAlso RootTable.AllowEdit <> InheritableBoolean.False
        End Function

        ' Not while the inner grid is being created: it then moves to its first row on its own.
        Private Sub mGrid_CurrentCellChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.CurrentCellChanged
            If mQuiet > 0 OrElse mBuilding OrElse Not mGrid.Created Then Return
            Dim r As GridEXRow = RowOf(If(mGrid.CurrentCell Is Nothing, -1, mGrid.CurrentCell.RowIndex))
            mMoving = True
            Try
                SetCurrent(If(r Is Nothing, -1, r.Position), False)
            Finally
                mMoving = False
            End Try
        End Sub

        Private Sub mGrid_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mGrid.CellClick
            Dim r As GridEXRow = RowOf(e.RowIndex)
            If r Is Nothing OrElse e.ColumnIndex < 0 Then Return
            If r.RowType = RowType.GroupHeader Then
                If Not mCollapsed.Remove(r.GroupPath) Then mCollapsed.Add(r.GroupPath)
                RequestRebuild()
            End If
        End Sub

        ' A single click on the cell that was already current starts editing once the
        ' double-click time has passed without a second click.
        Private Sub mGrid_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mGrid.CellMouseDown
            mEditTimer.Stop()
            Dim cc As DataGridViewCell = mGrid.CurrentCell
            ' Mono moves the current cell before this event, so the last click's cell tells.
            If e.Button = MouseButtons.Left AndAlso e.Clicks = 1 AndAlso mUpCell = New Point(e.ColumnIndex, e.RowIndex) AndAlso cc IsNot Nothing AndAlso cc.RowIndex = e.RowIndex AndAlso cc.ColumnIndex = e.ColumnIndex _
               AndAlso Not mGrid.IsCurrentCellInEditMode AndAlso CanEditCell(RowOf(e.RowIndex), ColOf(e.RowIndex, e.ColumnIndex)) Then
                mEditTimer.Interval = SystemInformation.DoubleClickTime
                mEditTimer.Start()
            End If
        End Sub

        Private mUpCell As New Point(-1, -1)

        Private Sub mGrid_CellMouseUp(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mGrid.CellMouseUp
            mUpCell = New Point(e.ColumnIndex, e.RowIndex)
        End Sub

        Private Sub mEditTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles mEditTimer.Tick
            mEditTimer.Stop()
            If Not mGrid.IsCurrentCellInEditMode Then mGrid.BeginEdit(True)
        End Sub

        Private Sub mGrid_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mGrid.CellMouseClick
            Dim r As GridEXRow = RowOf(e.RowIndex)
            If r Is Nothing OrElse e.ColumnIndex < 0 OrElse r.RowType = RowType.GroupHeader Then Return
            Dim c As GridEXColumn = ColOf(e.RowIndex, e.ColumnIndex)
            If c IsNot Nothing AndAlso c.ButtonStyle = "Ellipsis" AndAlso e.X >= mGrid.Columns(e.ColumnIndex).Width - 18 Then
                SetCurrent(r.Position, True)
                RaiseEvent ColumnButtonClick(Me, New ColumnActionEventArgs(c))
            End If
        End Sub

        Private Sub mGrid_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mGrid.ColumnHeaderMouseClick
            Dim c As GridEXColumn = TryCast(mGrid.Columns(e.ColumnIndex).Tag, GridEXColumn)
            If c Is Nothing Then Return
            Dim order As SortOrder = SortOrder.Ascending
            If RootTable.SortKeys.Count = 1 AndAlso RootTable.SortKeys(0).Column Is c AndAlso RootTable.SortKeys(0).SortOrder = SortOrder.Ascending Then order = SortOrder.Descending
            mQuiet += 1
            RootTable.SortKeys.Clear()
            RootTable.SortKeys.Add(New GridEXSortKey(c, order))
            mQuiet -= 1
            RequestRebuild()
        End Sub

        Private Sub mGrid_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles mGrid.ColumnWidthChanged
            If mQuiet > 0 OrElse e.Column.Tag Is Nothing Then Return
            mQuiet += 1
            DirectCast(e.Column.Tag, GridEXColumn).Width = e.Column.Width
            mQuiet -= 1
        End Sub

        Private Sub mGrid_CellBeginEdit(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs) Handles mGrid.CellBeginEdit
            Dim r As GridEXRow = RowOf(e.RowIndex)
            Dim c As GridEXColumn = ColOf(e.RowIndex, e.ColumnIndex)
            If Not CanEditCell(r, c) Then
                e.Cancel = True
            ElseIf IsLookup(c) AndAlso Not IsCheck(c) Then
                e.Cancel = True
                ShowDropDown(r, c, e.RowIndex, e.ColumnIndex)
            End If
        End Sub

        Private Sub mGrid_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.CurrentCellDirtyStateChanged
            If TypeOf mGrid.CurrentCell Is DataGridViewCheckBoxCell AndAlso mGrid.IsCurrentCellDirty Then mGrid.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Sub

        ' A typed or ticked value goes into the row as a pending edit, then CellUpdated.
        Private Sub mGrid_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mGrid.CellValueChanged
            If mQuiet > 0 OrElse mBuilding OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
            Dim r As GridEXRow = RowOf(e.RowIndex)
            Dim c As GridEXColumn = ColOf(e.RowIndex, e.ColumnIndex)
            If r Is Nothing OrElse c Is Nothing Then Return
            Dim v As Object = mGrid.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
            If TypeOf v Is String AndAlso c.FormatString = "p" Then
                Dim d As Decimal
                If Decimal.TryParse(CStr(v).Replace("%", "").Trim(), d) Then v = d / 100
            ElseIf TypeOf v Is String AndAlso Not String.IsNullOrEmpty(c.FormatString) Then
                Dim d As Decimal
                If Decimal.TryParse(CStr(v), Globalization.NumberStyles.Any, Nothing, d) Then v = d
            End If
            Try
                mQuiet += 1
                r.SetValue(c, v)
            Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException OrElse TypeOf ex Is ArgumentException
                Return
            Finally
                mQuiet -= 1
                FillRow(r.Position)
            End Try
            RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(c))
            FillRow(r.Position)
        End Sub

        ' The list of a value-list or drop-down column, shown over the cell.
        Private Sub ShowDropDown(ByVal r As GridEXRow, ByVal c As GridEXColumn, ByVal row As Integer, ByVal colIndex As Integer)
            If mCombo Is Nothing Then
                mCombo = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Visible = False}
                Controls.Add(mCombo)
                mCombo.BringToFront()
            End If
            mComboRow = r : mComboCol = c : mComboPicked = False
            mCombo.Items.Clear()
            Dim items As IEnumerable(Of GridEXValueListItem) = If(c.ValueList.Count > 0, CType(c.ValueList, IEnumerable(Of GridEXValueListItem)), DropDowns(c.DropDownIndex).Items())
            Dim cur As Object = r.GetValue(c)
            For Each it As GridEXValueListItem In items
                Dim k As Integer = mCombo.Items.Add(it)
                If Util.SameValue(it.Value, cur) Then mCombo.SelectedIndex = k
            Next
            mComboStart = mCombo.SelectedIndex
            Dim rc As Rectangle = mGrid.GetCellDisplayRectangle(colIndex, row, False)
            mCombo.SetBounds(mGrid.Left + rc.Left, mGrid.Top + rc.Top, Math.Max(rc.Width, 120), rc.Height)
            mCombo.Visible = True
            mCombo.Focus()
            mCombo.DroppedDown = True
        End Sub

        Private Sub mCombo_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs) Handles mCombo.SelectionChangeCommitted
            mComboPicked = True
        End Sub

        Private Sub mCombo_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles mCombo.DropDownClosed
            ' The focus goes back to the grid first, so hiding the list does not move it out of the control.
            If mCombo.Focused Then mGrid.Focus()
            mCombo.Visible = False
            Dim r As GridEXRow = mComboRow, c As GridEXColumn = mComboCol
            If r Is Nothing Then Return
            mComboRow = Nothing
            Dim picked As Boolean = (mComboPicked OrElse mCombo.SelectedIndex <> mComboStart) AndAlso mCombo.SelectedItem IsNot Nothing
            If picked Then
                mQuiet += 1
                Try
                    r.SetValue(c, DirectCast(mCombo.SelectedItem, GridEXValueListItem).Value)
                Finally
                    mQuiet -= 1
                End Try
                RaiseEvent CellUpdated(Me, New ColumnActionEventArgs(c))
            End If
            RaiseEvent DropDownHide(Me, New DropDownHideEventArgs(c, picked))
            FillRow(mRows.IndexOf(r))
            mGrid.Focus()
        End Sub

        Private Sub mGrid_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.DoubleClick
            mEditTimer.Stop()
            OnDoubleClick(e)
        End Sub

        Private Sub mGrid_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mGrid.Click
            OnClick(e)
        End Sub

        Private Sub mGrid_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mGrid.MouseDown
            ' A click gives the grid the focus, as on the real grid (Mono's grid does not take it from another form's control).
            If Not mGrid.Focused Then mGrid.Focus()
            ' A click on a row header makes that row current (Mono's grid only selects it).
            Dim h As DataGridView.HitTestInfo = mGrid.HitTest(e.X, e.Y)
            If h.Type = DataGridViewHitTestType.RowHeader AndAlso RowOf(h.RowIndex) IsNot Nothing Then SetCurrent(RowOf(h.RowIndex).Position, True)
            OnMouseDown(New MouseEventArgs(e.Button, e.Clicks, e.X + mGrid.Left, e.Y + mGrid.Top, e.Delta))
        End Sub

        Private Sub mGrid_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mGrid.MouseUp
            OnMouseUp(New MouseEventArgs(e.Button, e.Clicks, e.X + mGrid.Left, e.Y + mGrid.Top, e.Delta))
        End Sub

        Private Sub mGrid_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mGrid.KeyDown
            OnKeyDown(e)
        End Sub

        ' Del deletes the selected records where the grid allows deleting.
        ' Esc with a drop-down list open closes only the list.
        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
            If keyData = Keys.Escape AndAlso mCombo IsNot Nothing AndAlso mCombo.DroppedDown Then
                mCombo.DroppedDown = False
                Return True
            End If
            If keyData = Keys.Delete AndAlso Not mGrid.IsCurrentCellInEditMode AndAlso (AllowDelete = InheritableBoolean.True OrElse (AllowDelete = InheritableBoolean.Default AndAlso RootTable.AllowDelete = InheritableBoolean.True)) Then
                Delete()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function
#End Region

#Region "Properties"
        Public Property View As View
            Get
                Return mView
            End Get
            Set(ByVal value As View)
                mView = value : OnColumnsChanged()
            End Set
        End Property

        Public Property GridLines As GridLines
            Get
                Return mGridLines
            End Get
            Set(ByVal value As GridLines)
                mGridLines = value : OnColumnsChanged()
            End Set
        End Property

        Public Property GroupByBoxVisible As Boolean
            Get
                Return mGroupBox
            End Get
            Set(ByVal value As Boolean)
                mGroupBox = value : ShowGroupBox()
            End Set
        End Property

        Public Property RowHeaders As InheritableBoolean
            Get
                ' Setting Default gives True when read back, because only the inner grid's
                ' visibility is kept, whereas the Janus property returns the value it was set to.
                Return If(mGrid.RowHeadersVisible, InheritableBoolean.True, InheritableBoolean.False)
            End Get
            Set(ByVal value As InheritableBoolean)
                mGrid.RowHeadersVisible = value <> InheritableBoolean.False
            End Set
        End Property

        Public Property ColumnAutoResize As Boolean
            Get
                Return mGrid.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            End Get
            Set(ByVal value As Boolean)
                mGrid.AutoSizeColumnsMode = If(value, DataGridViewAutoSizeColumnsMode.Fill, DataGridViewAutoSizeColumnsMode.None)
            End Set
        End Property

        Public Property AllowAddNew As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowEdit As InheritableBoolean = InheritableBoolean.Default
        Public Property AllowDelete As InheritableBoolean = InheritableBoolean.Default
        Public Property ExternalImageList As ImageList
        Public Property SelectionMode As SelectionMode
        Public Property ExpandableCards As Boolean
        ' Looks only.
        Public Property AllowRemoveColumns As InheritableBoolean
        ''' <summary>
        ''' AlternatingColors is stored but never read, so rows are not drawn in alternating colours
        ''' as the Janus grid does when it is set.
        ''' </summary>
        Public Property AlternatingColors As Boolean
        Public Property AutoEdit As Boolean
        Public Property AutomaticSort As Boolean
        Public Property CardBorders As Boolean
        Public Property CardHeaders As Boolean
        Public Property CardSpacing As Integer
        ''' <summary>
        ''' CardWidth and CardSpacing have no effect here, since the cards are drawn as stacked rows
        ''' of one two-column grid rather than as separate cards.
        ''' </summary>
        Public Property CardWidth As Integer
        Public Property CardCaptionPrefix As String
        Public Property CellSelectionMode As CellSelectionMode
        Public Property CellToolTip As CellToolTip
        Public Property CenterSingleCard As Boolean
        Public Property DelayEditionOnClick As Boolean
        Public Property EmptyRows As Boolean
        Public Property ExpandableGroups As InheritableBoolean
        Public Property FocusStyle As FocusStyle
        Public Property GridLineStyle As GridLineStyle
        Public Property GroupMode As GroupMode
        ''' <summary>
        ''' GroupTotals is stored only, so no group total rows are added under the groups, unlike
        ''' the Janus grid.
        ''' </summary>
        Public Property GroupTotals As GroupTotals
        Public Property HideSelection As HideSelection
        ''' <summary>
        ''' IncrementalSearchMode is stored only, so typing in the grid does not search the rows as
        ''' it does in the Janus grid.
        ''' </summary>
        Public Property IncrementalSearchMode As IncrementalSearchMode
        Public Property NewRowPosition As NewRowPosition
        Public Property OwnerDrawnAreas As GridEXOwnerDrawnArea
        ''' <summary>
        ''' RecordNavigator is stored only, so no record navigator bar is shown, unlike the Janus
        ''' grid.
        ''' </summary>
        Public Property RecordNavigator As Boolean
        Public Property ScrollBars As ScrollBars
        Public Property TableSpacing As Integer
        Public Property ThemedAreas As ThemedArea
        ''' <summary>
        ''' TotalRow is stored only, so no total row is drawn below the records. Totals are
        ''' available only through GetTotal.
        ''' </summary>
        Public Property TotalRow As InheritableBoolean
        Public ReadOnly Property AlternatingRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property CardColumnHeaderFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property GroupRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property HeaderFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property NewRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property RowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property SelectedFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property SelectedInactiveFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property TableHeaderFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property TotalRowFormatStyle As New GridEXFormatStyle
        Public ReadOnly Property ControlStyle As New GridEXControlStyle
        Public ReadOnly Property EditorsControlStyle As New GridEXControlStyle
        Public ReadOnly Property WatermarkImage As New GridEXWatermarkImage
#End Region
    End Class
End Namespace
