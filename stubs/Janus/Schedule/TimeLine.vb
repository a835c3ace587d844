' Stand-in for the Janus TimeLine control (Janus.Windows.TimeLine): items from a bound list shown
' as bars on a time scale, grouped by a layout's group field. Written from the program's callers
' (TimeLineView, fmrTimeLineSettings, frmMain); only the members they use.
Namespace Janus.Windows.TimeLine

    Public Enum TimeLineInterval
        Day
        Week
        Month
        Year
    End Enum

    ''' <summary>Subdivision of the Day scale.</summary>
    Public Enum HourInterval
        Halfhours = 30
        Quarters = 15
        Sixths = 10
        Twelfths = 5
    End Enum

    Public Interface ITimeLineObject
        ''' <summary>The item, or Nothing for a selected object that is not an item.</summary>
        ReadOnly Property Item As TimeLineItem
    End Interface

    Public Class TimeLineItem
        Implements ITimeLineObject
        Friend Row As DataRow
        Friend View As DataRowView
        Friend Bounds As Rectangle

        Friend Sub New(ByVal view As DataRowView)
            Me.View = view
            Me.Row = view.Row
        End Sub

        Public ReadOnly Property Item As TimeLineItem Implements ITimeLineObject.Item
            Get
                Return Me
            End Get
        End Property

        ''' <summary>The DataRowView of the item's row.</summary>
        Public ReadOnly Property DataRow As Object
            Get
                Return View
            End Get
        End Property

        Friend Function Value(ByVal column As String) As Object
            If String.IsNullOrEmpty(column) OrElse Not Row.Table.Columns.Contains(column) OrElse Row.RowState = DataRowState.Deleted OrElse Row.RowState = DataRowState.Detached Then Return Nothing
            Dim v As Object = Row(column)
            Return If(IsDBNull(v), Nothing, v)
        End Function
    End Class

    Public Class TimeLineItemCollection
        Inherits ObjectModel.ReadOnlyCollection(Of TimeLineItem)
        Friend Sub New(ByVal list As IList(Of TimeLineItem))
            MyBase.New(list)
        End Sub
        ''' <summary>Deletes the item's row; the timeline follows the list change.</summary>
        Public Sub Remove(ByVal item As TimeLineItem)
            item.Row.Delete()
        End Sub
    End Class

    ''' <summary>Value-to-text (and image) list of a field, used for group captions and item images.</summary>
    Public Class TimeLineValueList
        Friend ReadOnly Texts As New Dictionary(Of String, String)
        Friend ReadOnly Images As New Dictionary(Of String, Image)

        Friend Shared Function KeyOf(ByVal v As Object) As String
            Return Convert.ToString(v, Globalization.CultureInfo.InvariantCulture)
        End Function

        Public Sub PopulateValueList(ByVal list As DataView, ByVal valueMember As String, ByVal displayMember As String, ByVal imageMember As String, ByVal transparentColor As Color, ByVal imageSize As Size)
            Texts.Clear()
            Images.Clear()
            For Each drv As DataRowView In list
                Dim k As String = KeyOf(drv(valueMember))
                Texts(k) = Convert.ToString(drv(displayMember))
                If String.IsNullOrEmpty(imageMember) OrElse Not list.Table.Columns.Contains(imageMember) Then Continue For
                Dim bytes As Byte() = TryCast(drv(imageMember), Byte())
                If bytes Is Nothing Then Continue For
                Try
                    Dim bmp As New Bitmap(Image.FromStream(New IO.MemoryStream(bytes)), imageSize)
                    If Not transparentColor.IsEmpty Then bmp.MakeTransparent(transparentColor)
                    Images(k) = bmp
                Catch
                End Try
            Next
        End Sub
    End Class

    Public Class TimeLineField
        Public Sub New(ByVal key As String, ByVal dataMember As String)
            Me.Key = key
            Me.DataMember = dataMember
        End Sub
        Public ReadOnly Property Key As String
        Public Property DataMember As String
        Public Property HasValueList As Boolean
        ''' <summary>Items show the value list's image for their value of this field.</summary>
        Public Property ItemsImage As Boolean
        Public ReadOnly Property ValueList As New TimeLineValueList
    End Class

    ''' <summary>Fields by key; a key not yet known maps to the column of the same name.</summary>
    Public Class TimeLineFieldCollection
        Private ReadOnly mFields As New Dictionary(Of String, TimeLineField)(StringComparer.OrdinalIgnoreCase)
        Default Public ReadOnly Property Item(ByVal key As String) As TimeLineField
            Get
                Dim f As TimeLineField = Nothing
                If Not mFields.TryGetValue(key, f) Then
                    f = New TimeLineField(key, key)
                    mFields(key) = f
                End If
                Return f
            End Get
        End Property
        Friend Function All() As IEnumerable(Of TimeLineField)
            Return mFields.Values
        End Function
    End Class

    Public Class TimeLineLayoutCollection
        Inherits List(Of TimeLineLayout)
        Friend Parent As TimeLineLayout
        Public Shadows Sub AddRange(ByVal layouts As TimeLineLayout())
            MyBase.AddRange(layouts)
            For Each l As TimeLineLayout In layouts
                l.Parent = Parent
            Next
        End Sub
    End Class

    ''' <summary>
    ''' A named layout. Its LayoutString lists the fields (Fields/FieldN with ID) and optional
    ''' groups (Groups/GroupN with FieldIndex into the field list, and GroupPrefix). A layout
    ''' without fields uses its parent's.
    ''' </summary>
    Public Class TimeLineLayout
        Friend Parent As TimeLineLayout
        Public Sub New()
            ChildLayouts = New TimeLineLayoutCollection With {.Parent = Me}
        End Sub
        Public Property Key As String = ""
        Public Property Tag As Object
        Public Property LayoutString As String = ""
        Public Property IsCurrentLayout As Boolean
        Public Property DataSource As Object
        Public Property DataMember As String = ""
        Public ReadOnly Property ChildLayouts As TimeLineLayoutCollection

        ''' <summary>Keeps the layout's state; this stand-in keeps no per-layout state beyond its definition.</summary>
        Public Sub Update()
        End Sub

        Private Function Doc() As Xml.XmlDocument
            Dim d As New Xml.XmlDocument
            If String.IsNullOrEmpty(LayoutString) Then Return Nothing
            Try
                d.LoadXml(LayoutString)
                Return d
            Catch
                Return Nothing
            End Try
        End Function

        Friend Function FieldKeys() As List(Of String)
            Dim res As New List(Of String)
            Dim d As Xml.XmlDocument = Doc()
            Dim fields As Xml.XmlNode = If(d Is Nothing, Nothing, d.DocumentElement.SelectSingleNode("Fields"))
            If fields IsNot Nothing Then
                For Each n As Xml.XmlNode In fields.ChildNodes
                    Dim dm As Xml.XmlNode = n.SelectSingleNode("DataMember")
                    res.Add(If(dm IsNot Nothing, dm.InnerText, n.Attributes("ID").Value))
                Next
            End If
            If res.Count = 0 AndAlso Parent IsNot Nothing Then Return Parent.FieldKeys()
            Return res
        End Function

        ''' <summary>The column of the first group and its caption prefix; Nothing when ungrouped.</summary>
        Friend Function GroupField(ByRef prefix As String) As String
            Dim d As Xml.XmlDocument = Doc()
            Dim g As Xml.XmlNode = If(d Is Nothing, Nothing, d.DocumentElement.SelectSingleNode("Groups/*"))
            If g Is Nothing OrElse g.SelectSingleNode("FieldIndex") Is Nothing Then Return Nothing
            Dim keys As List(Of String) = FieldKeys()
            Dim i As Integer = CInt(g.SelectSingleNode("FieldIndex").InnerText)
            If i < 0 OrElse i >= keys.Count Then Return Nothing
            Dim p As Xml.XmlNode = g.SelectSingleNode("GroupPrefix")
            prefix = If(p Is Nothing, "", p.InnerText)
            Return keys(i)
        End Function
    End Class

    ''' <summary>
    ''' Draws a two-row time scale starting at FirstDate (units set by Interval and HourInterval)
    ''' and each item as a duration bar with its label, in rows per group of the current layout.
    ''' Click selects (Ctrl toggles); the mouse wheel scrolls in time.
    ''' </summary>
    Public Class TimeLine
        Inherits Control
        Implements ISupportInitialize

        Private Enum Unit
            Slot
            Day
            Week
            Month
            Year
        End Enum

        Private Const UpperHeight As Integer = 26
        Private Const LowerHeight As Integer = 18
        Private Const RowHeight As Integer = 20

        Private mIniting As Boolean
        Private mDataSource As Object
        Private mDataMember As String = ""
        Private mList As DataView
        Private mItems As New List(Of TimeLineItem)
        Private mSelected As New List(Of TimeLineItem)
        Private mLayout As TimeLineLayout
        Private mGroupColumn As String
        Private mGroupPrefix As String = ""
        Private mFirstDate As Date = Date.Today
        Private mInterval As TimeLineInterval = TimeLineInterval.Week
        Private mHourInterval As HourInterval = HourInterval.Halfhours

        Public Event CurrentLayoutChanged(ByVal sender As Object, ByVal e As EventArgs)
        Public Event SelectedItemsChanged(ByVal sender As Object, ByVal e As EventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint Or ControlStyles.Selectable, True)
            UpperScaleFont = Font
            LowerScaleFont = Font
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing AndAlso mList IsNot Nothing Then RemoveHandler mList.ListChanged, AddressOf List_Changed
            MyBase.Dispose(disposing)
        End Sub

        Public Property StartTimeMember As String = ""
        Public Property EndTimeMember As String = ""
        Public Property TextMember As String = ""
        Public ReadOnly Property Layouts As New TimeLineLayoutCollection
        Public ReadOnly Property Fields As New TimeLineFieldCollection
        Private mShowWeekNumbers As Boolean, mShowDuration As Boolean = True, mShowLabel As Boolean = True
        Private mUpperFont, mLowerFont As Font
        Private mMaxLabel As Integer
        Public Property ShowWeekNumbers As Boolean
            Get
                Return mShowWeekNumbers
            End Get
            Set(ByVal value As Boolean)
                mShowWeekNumbers = value
                Invalidate()
            End Set
        End Property
        Public Property ShowItemsDurationBar As Boolean
            Get
                Return mShowDuration
            End Get
            Set(ByVal value As Boolean)
                mShowDuration = value
                Invalidate()
            End Set
        End Property
        Public Property ShowLabel As Boolean
            Get
                Return mShowLabel
            End Get
            Set(ByVal value As Boolean)
                mShowLabel = value
                Invalidate()
            End Set
        End Property
        Public Property UpperScaleFont As Font
            Get
                Return mUpperFont
            End Get
            Set(ByVal value As Font)
                mUpperFont = value
                Invalidate()
            End Set
        End Property
        Public Property LowerScaleFont As Font
            Get
                Return mLowerFont
            End Get
            Set(ByVal value As Font)
                mLowerFont = value
                Invalidate()
            End Set
        End Property
        ''' <summary>Labels longer than this are cut (0: no limit).</summary>
        Public Property MaximumLabelLength As Integer
            Get
                Return mMaxLabel
            End Get
            Set(ByVal value As Integer)
                mMaxLabel = value
                Invalidate()
            End Set
        End Property
        Public Property DefaultItemsImageIndex As Integer = -1
        Public Property ExternalImageList As ImageList
        Public Property MaxDate As Date = New Date(9998, 12, 31)
        Public ReadOnly Property DropDownCalendar As New Control

        Public Property FirstDate As Date
            Get
                Return mFirstDate
            End Get
            Set(ByVal value As Date)
                mFirstDate = value
                Invalidate()
            End Set
        End Property

        Public Property Interval As TimeLineInterval
            Get
                Return mInterval
            End Get
            Set(ByVal value As TimeLineInterval)
                mInterval = value
                Invalidate()
            End Set
        End Property

        Public Property HourInterval As HourInterval
            Get
                Return mHourInterval
            End Get
            Set(ByVal value As HourInterval)
                mHourInterval = value
                Invalidate()
            End Set
        End Property

#Region "Binding, layouts and items"
        Public Property DataSource As Object
            Get
                Return mDataSource
            End Get
            Set(ByVal value As Object)
                mDataSource = value
                If Not mIniting Then Bind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return mDataMember
            End Get
            Set(ByVal value As String)
                mDataMember = If(value, "")
                If Not mIniting Then Bind()
            End Set
        End Property

        Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
            mDataSource = dataSource
            mDataMember = If(dataMember, "")
            Bind()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mIniting = True
        End Sub

        ''' <summary>Binds, then makes current the layout (at any depth) marked IsCurrentLayout.</summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mIniting = False
            Bind()
            Dim cur As TimeLineLayout = FindLayout(Layouts, Function(l) l.IsCurrentLayout)
            If cur IsNot Nothing Then CurrentLayout = cur
        End Sub

        Private Shared Function FindLayout(ByVal list As TimeLineLayoutCollection, ByVal match As Predicate(Of TimeLineLayout)) As TimeLineLayout
            For Each l As TimeLineLayout In list
                If match(l) Then Return l
                Dim c As TimeLineLayout = FindLayout(l.ChildLayouts, match)
                If c IsNot Nothing Then Return c
            Next
            Return Nothing
        End Function

        Public Function FindLayout(ByVal key As String) As TimeLineLayout
            Return FindLayout(Layouts, Function(l) l.Key = key)
        End Function

        Public Property CurrentLayout As TimeLineLayout
            Get
                Return mLayout
            End Get
            Set(ByVal value As TimeLineLayout)
                If mLayout IsNot Nothing Then mLayout.IsCurrentLayout = False
                mLayout = value
                mGroupColumn = Nothing
                If value IsNot Nothing Then
                    value.IsCurrentLayout = True
                    mGroupColumn = value.GroupField(mGroupPrefix)
                End If
                Invalidate()
                RaiseEvent CurrentLayoutChanged(Me, EventArgs.Empty)
            End Set
        End Property

        Private Sub Bind()
            If mList IsNot Nothing Then RemoveHandler mList.ListChanged, AddressOf List_Changed
            mList = Global.Janus.Windows.Schedule.Schedule.ResolveList(mDataSource, mDataMember)
            If mList IsNot Nothing Then AddHandler mList.ListChanged, AddressOf List_Changed
            Rebuild()
        End Sub

        Private Sub List_Changed(ByVal sender As Object, ByVal e As ListChangedEventArgs)
            Rebuild()
        End Sub

        ' Keeps the item of each row still listed, so the selection survives list changes.
        Private Sub Rebuild()
            Dim old As New Dictionary(Of DataRow, TimeLineItem)
            For Each it As TimeLineItem In mItems
                old(it.Row) = it
            Next
            Dim list As New List(Of TimeLineItem)
            If mList IsNot Nothing Then
                For Each drv As DataRowView In mList
                    Dim it As TimeLineItem = Nothing
                    If old.TryGetValue(drv.Row, it) Then it.View = drv Else it = New TimeLineItem(drv)
                    list.Add(it)
                Next
            End If
            mItems = list
            Dim kept As List(Of TimeLineItem) = mSelected.FindAll(Function(i) list.Contains(i))
            Dim changed As Boolean = kept.Count <> mSelected.Count
            mSelected = kept
            Invalidate()
            If changed Then RaiseEvent SelectedItemsChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Items As TimeLineItemCollection
            Get
                Return New TimeLineItemCollection(mItems)
            End Get
        End Property

        ''' <summary>A snapshot of the selected items (safe to enumerate while removing items).</summary>
        Public ReadOnly Property SelectedItems As ObjectModel.ReadOnlyCollection(Of TimeLineItem)
            Get
                Return New List(Of TimeLineItem)(mSelected).AsReadOnly()
            End Get
        End Property

        Private Function StartOf(ByVal it As TimeLineItem) As Date
            Dim v As Object = it.Value(StartTimeMember)
            Return If(v Is Nothing, Date.MinValue, CDate(v))
        End Function

        Private Function EndOf(ByVal it As TimeLineItem) As Date
            Dim v As Object = it.Value(EndTimeMember)
            Return If(v Is Nothing, StartOf(it), CDate(v))
        End Function
#End Region

#Region "Scale"
        Private Function LowerUnit() As Unit
            Select Case mInterval
                Case TimeLineInterval.Day : Return Unit.Slot
                Case TimeLineInterval.Year : Return Unit.Month
                Case Else : Return Unit.Day
            End Select
        End Function

        Private Function UpperUnit() As Unit
            Select Case mInterval
                Case TimeLineInterval.Day : Return Unit.Day
                Case TimeLineInterval.Week : Return Unit.Week
                Case TimeLineInterval.Month : Return Unit.Month
                Case Else : Return Unit.Year
            End Select
        End Function

        Private Function PixelsPerMinute() As Double
            Select Case mInterval
                Case TimeLineInterval.Day : Return 40.0 / CInt(mHourInterval)
                Case TimeLineInterval.Week : Return 100.0 / 1440
                Case TimeLineInterval.Month : Return 26.0 / 1440
                Case Else : Return 3.0 / 1440
            End Select
        End Function

        Private Function X(ByVal t As Date) As Integer
            Return CInt(Math.Max(-100000, Math.Min(100000, (t - mFirstDate).TotalMinutes * PixelsPerMinute())))
        End Function

        Private Function Floor(ByVal t As Date, ByVal u As Unit) As Date
            Select Case u
                Case Unit.Slot : Return t.Date.AddMinutes(Math.Floor(t.TimeOfDay.TotalMinutes / CInt(mHourInterval)) * CInt(mHourInterval))
                Case Unit.Day : Return t.Date
                Case Unit.Week : Return t.Date.AddDays(-((CInt(t.DayOfWeek) + 6) Mod 7))
                Case Unit.Month : Return New Date(t.Year, t.Month, 1)
                Case Else : Return New Date(t.Year, 1, 1)
            End Select
        End Function

        Private Function NextOf(ByVal t As Date, ByVal u As Unit, Optional ByVal n As Integer = 1) As Date
            Select Case u
                Case Unit.Slot : Return t.AddMinutes(n * CInt(mHourInterval))
                Case Unit.Day : Return t.AddDays(n)
                Case Unit.Week : Return t.AddDays(7 * n)
                Case Unit.Month : Return t.AddMonths(n)
                Case Else : Return t.AddYears(n)
            End Select
        End Function

        Private Function Label(ByVal t As Date, ByVal u As Unit, ByVal upper As Boolean) As String
            Select Case u
                Case Unit.Slot : Return t.ToString("HH:mm")
                Case Unit.Day : Return t.ToString(If(upper, "D", If(mInterval = TimeLineInterval.Month, "%d", "ddd d")))
                Case Unit.Week
                    Dim s As String = t.ToString("d MMMM yyyy")
                    If ShowWeekNumbers Then s = "Week " & Globalization.CultureInfo.CurrentCulture.Calendar.GetWeekOfYear(t, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday) & ", " & s
                    Return s
                Case Unit.Month : Return t.ToString(If(upper, "MMMM yyyy", "MMM"))
                Case Else : Return t.ToString("yyyy")
            End Select
        End Function

        Private Sub PaintScale(ByVal g As Graphics, ByVal u As Unit, ByVal top As Integer, ByVal h As Integer, ByVal f As Font, ByVal upper As Boolean)
            Dim r As New Rectangle(0, top, Width, h)
            g.FillRectangle(SystemBrushes.Control, r)
            g.DrawLine(SystemPens.ControlDark, 0, r.Bottom - 1, Width, r.Bottom - 1)
            Dim t As Date = Floor(mFirstDate, u)
            Do While X(t) < Width AndAlso t < MaxDate
                Dim x1 As Integer = X(t), nx As Date = NextOf(t, u)
                g.DrawLine(SystemPens.ControlDark, x1, top, x1, r.Bottom)
                TextRenderer.DrawText(g, Label(t, u, upper), f, New Rectangle(Math.Max(0, x1) + 2, top, X(nx) - Math.Max(0, x1) - 2, h), SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left Or TextFormatFlags.EndEllipsis)
                t = nx
            Loop
        End Sub
#End Region

#Region "Painting and mouse"
        Private Function GroupText(ByVal v As Object) As String
            Dim f As TimeLineField = Fields(mGroupColumn)
            Dim t As String = Nothing
            If v Is Nothing Then Return mGroupPrefix & " (none)"
            If f.HasValueList AndAlso f.ValueList.Texts.TryGetValue(TimeLineValueList.KeyOf(v), t) Then Return mGroupPrefix & " " & t
            Return mGroupPrefix & " " & Convert.ToString(v)
        End Function

        Private Function ItemImage(ByVal it As TimeLineItem) As Image
            For Each f As TimeLineField In Fields.All()
                Dim img As Image = Nothing
                If f.ItemsImage AndAlso f.ValueList.Images.TryGetValue(TimeLineValueList.KeyOf(it.Value(f.DataMember)), img) Then Return img
            Next
            If ExternalImageList IsNot Nothing AndAlso DefaultItemsImageIndex >= 0 AndAlso DefaultItemsImageIndex < ExternalImageList.Images.Count Then Return ExternalImageList.Images(DefaultItemsImageIndex)
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.Window)
            PaintScale(g, UpperUnit(), 0, UpperHeight, If(UpperScaleFont, Font), True)
            PaintScale(g, LowerUnit(), UpperHeight, LowerHeight, If(LowerScaleFont, Font), False)
            ' Groups in order of first appearance (one group when the layout has none).
            Dim groups As New List(Of String), members As New Dictionary(Of String, List(Of TimeLineItem)), values As New Dictionary(Of String, Object)
            Dim sorted As New List(Of TimeLineItem)(mItems)
            sorted.Sort(Function(a, b) StartOf(a).CompareTo(StartOf(b)))
            For Each it As TimeLineItem In sorted
                it.Bounds = Rectangle.Empty
                Dim v As Object = If(mGroupColumn Is Nothing, Nothing, it.Value(Fields(mGroupColumn).DataMember))
                Dim k As String = TimeLineValueList.KeyOf(v)
                If Not members.ContainsKey(k) Then groups.Add(k) : members(k) = New List(Of TimeLineItem) : values(k) = v
                members(k).Add(it)
            Next
            Dim y As Integer = UpperHeight + LowerHeight + 2
            For Each k As String In groups
                If mGroupColumn IsNot Nothing Then
                    Dim hr As New Rectangle(0, y, Width, RowHeight)
                    g.FillRectangle(SystemBrushes.ControlLight, hr)
                    TextRenderer.DrawText(g, GroupText(values(k)), Font, hr, SystemColors.ControlText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                    y += RowHeight
                End If
                ' Lanes: an item goes to the first lane whose last label ends before it starts.
                Dim laneEnds As New List(Of Integer)
                For Each it As TimeLineItem In members(k)
                    Dim text As String = If(ShowLabel, Convert.ToString(it.Value(TextMember)), "")
                    If MaximumLabelLength > 0 AndAlso text.Length > MaximumLabelLength Then text = text.Substring(0, MaximumLabelLength) & "..."
                    Dim img As Image = ItemImage(it)
                    Dim x1 As Integer = X(StartOf(it)), x2 As Integer = Math.Max(X(EndOf(it)), x1 + 4)
                    Dim labelW As Integer = If(img Is Nothing, 0, 18) + TextRenderer.MeasureText(text, Font).Width
                    Dim right As Integer = Math.Max(x2, x1 + labelW) + 6
                    Dim lane As Integer = laneEnds.FindIndex(Function(r) r <= x1)
                    If lane < 0 Then laneEnds.Add(right) : lane = laneEnds.Count - 1 Else laneEnds(lane) = right
                    Dim top As Integer = y + lane * RowHeight
                    it.Bounds = New Rectangle(x1, top, right - x1 - 4, RowHeight - 2)
                    If right < 0 OrElse x1 > Width Then Continue For
                    Dim sel As Boolean = mSelected.Contains(it)
                    If sel Then g.FillRectangle(SystemBrushes.Highlight, it.Bounds)
                    If ShowItemsDurationBar Then g.FillRectangle(Brushes.SteelBlue, x1, top, x2 - x1, 4)
                    Dim tx As Integer = x1
                    If img IsNot Nothing Then g.DrawImage(img, tx, top + 4, 16, 16) : tx += 18
                    TextRenderer.DrawText(g, text, Font, New Point(tx, top + 5), If(sel, SystemColors.HighlightText, ForeColor))
                Next
                y += Math.Max(1, laneEnds.Count) * RowHeight + 4
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            Dim hit As TimeLineItem = mItems.Find(Function(i) i.Bounds.Contains(e.Location))
            Dim list As New List(Of TimeLineItem)(mSelected)
            If hit Is Nothing Then
                list.Clear()
            ElseIf (ModifierKeys And Keys.Control) = Keys.Control Then
                If Not list.Remove(hit) Then list.Add(hit)
            ElseIf Not list.Contains(hit) Then
                list = New List(Of TimeLineItem) From {hit}
            End If
            Dim changed As Boolean = list.Count <> mSelected.Count OrElse list.Exists(Function(i) Not mSelected.Contains(i))
            mSelected = list
            Invalidate()
            If changed Then RaiseEvent SelectedItemsChanged(Me, EventArgs.Empty)
            MyBase.OnMouseDown(e)
        End Sub

        ' The wheel moves FirstDate by one lower-scale unit per notch.
        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            Dim u As Unit = LowerUnit()
            FirstDate = NextOf(Floor(mFirstDate, u), u, If(e.Delta < 0, 1, -1))
        End Sub
#End Region

    End Class

End Namespace
