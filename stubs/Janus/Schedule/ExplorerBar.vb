' Stand-in for the Janus ExplorerBar control (Janus.Windows.ExplorerBar): a task pane of groups
' and items, and a container for child controls. Written from the program's callers
' (ScheduleView, TimeLineView, DashBoard); only the members they use.
Namespace Janus.Windows.ExplorerBar

    <Flags> Public Enum ThemedArea
        None = 0
        Borders = 1
    End Enum

    Public Enum WashMode
        None
        Light
    End Enum

    Public Class ExplorerBarFormatStyle
        Public Property Blend As Single = 1.0!
    End Class

    ''' <summary>Watermark drawn in the lower right corner of the bar.</summary>
    Public Class ExplorerBarWatermark
        Public Property Image As Image
        ''' <summary>
        ''' OnPaint never reads Alpha or WashMode, so this stub draws the watermark fully opaque and
        ''' unwashed; in the Janus ExplorerBar, Alpha sets the watermark's transparency.
        ''' </summary>
        Public Property Alpha As Integer = 255
        Public Property Size As Size = Size.Empty
        Public Property WashMode As WashMode
    End Class

    Public Class ExplorerBarItem
        Friend Bar As ExplorerBar
        Private mEnabled As Boolean = True
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property ImageIndex As Integer = -1
        Public Property ToolTipText As String
        Public Property Enabled As Boolean
            Get
                Return mEnabled
            End Get
            Set(ByVal value As Boolean)
                mEnabled = value
                If Bar IsNot Nothing Then Bar.Invalidate()
            End Set
        End Property
    End Class

    Public Class ExplorerBarItemCollection
        Inherits List(Of ExplorerBarItem)
        Friend Group As ExplorerBarGroup
        Public Shadows Sub AddRange(ByVal items As ExplorerBarItem())
            MyBase.AddRange(items)
            If Group IsNot Nothing Then Group.Attach(Group.Bar)
        End Sub
        ''' <summary>The item with this key, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(ByVal key As String) As ExplorerBarItem
            Get
                Return Find(Function(i) i.Key = key)
            End Get
        End Property
    End Class

    Public Class ExplorerBarGroup
        Friend Bar As ExplorerBar
        Private mExpanded As Boolean = True
        Public Sub New()
            Items = New ExplorerBarItemCollection With {.Group = Me}
        End Sub
        Public ReadOnly Property Items As ExplorerBarItemCollection
        Public Property Text As String = ""
        Public Property Icon As Icon
        Public Property Expanded As Boolean
            Get
                Return mExpanded
            End Get
            Set(ByVal value As Boolean)
                mExpanded = value
                If Bar IsNot Nothing Then Bar.Invalidate()
            End Set
        End Property
        Friend Sub Attach(ByVal b As ExplorerBar)
            Bar = b
            For Each it As ExplorerBarItem In Items
                it.Bar = b
            Next
            If b IsNot Nothing Then b.Invalidate()
        End Sub
    End Class

    Public Class ExplorerBarGroupCollection
        Inherits List(Of ExplorerBarGroup)
        Friend Bar As ExplorerBar
        Public Shadows Sub AddRange(ByVal groups As ExplorerBarGroup())
            MyBase.AddRange(groups)
            For Each g As ExplorerBarGroup In groups
                g.Attach(Bar)
            Next
        End Sub
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Sub New(ByVal item As ExplorerBarItem)
            Me.Item = item
        End Sub
        Public ReadOnly Property Item As ExplorerBarItem
    End Class

    ''' <summary>
    ''' A panel that draws its groups (caption, then items when expanded). Clicking a caption
    ''' toggles the group; clicking an enabled item raises ItemClick. Child controls are hosted
    ''' like in any Panel.
    ''' </summary>
    Public Class ExplorerBar
        Inherits Panel
        Implements ISupportInitialize

        Private Const RowHeight As Integer = 22

        Public Event ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs)

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Groups = New ExplorerBarGroupCollection With {.Bar = Me}
        End Sub

        Public ReadOnly Property Groups As ExplorerBarGroupCollection
        Public Property ImageList As ImageList
        Public Property ImageSize As New Size(16, 16)
        Public Property GroupSeparation As Integer = 8
        Public Property ThemedAreas As ThemedArea
        Public ReadOnly Property ItemsFormatStyle As New ExplorerBarFormatStyle
        Public ReadOnly Property WatermarkImage As New ExplorerBarWatermark

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Lays out captions and items top-down (shifted by the scroll position), calling
        ' visit(rect, group, item) for each row; item is Nothing for a caption row. Stops when
        ' visit returns True. Returns the bottom of the rows.
        Private Function ForEachRow(ByVal visit As Func(Of Rectangle, ExplorerBarGroup, ExplorerBarItem, Boolean)) As Integer
            Dim top As Integer = GroupSeparation + AutoScrollPosition.Y
            For Each g As ExplorerBarGroup In Groups
                If visit(New Rectangle(4, top, ClientSize.Width - 8, RowHeight), g, Nothing) Then Return top
                top += RowHeight
                If g.Expanded Then
                    For Each it As ExplorerBarItem In g.Items
                        If visit(New Rectangle(4, top, ClientSize.Width - 8, RowHeight), g, it) Then Return top
                        top += RowHeight
                    Next
                End If
                top += GroupSeparation
            Next
            Return top
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gr As Graphics = e.Graphics
            Dim wm As ExplorerBarWatermark = WatermarkImage
            If wm.Image IsNot Nothing Then
                Dim sz As Size = If(wm.Size.IsEmpty, wm.Image.Size, wm.Size)
                gr.DrawImage(wm.Image, New Rectangle(Width - sz.Width, Height - sz.Height, sz.Width, sz.Height))
            End If
            Dim bottom As Integer
            Using bold As New Font(Font, FontStyle.Bold)
                bottom = ForEachRow(Function(r, g, it)
                           If it Is Nothing Then
                               gr.FillRectangle(SystemBrushes.ActiveCaption, r)
                               TextRenderer.DrawText(gr, If(g.Expanded, "- ", "+ ") & g.Text, bold, r, SystemColors.ActiveCaptionText, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                           Else
                               If ImageList IsNot Nothing AndAlso it.ImageIndex >= 0 AndAlso it.ImageIndex < ImageList.Images.Count Then
                                   gr.DrawImage(ImageList.Images(it.ImageIndex), r.X + 4, r.Y + (RowHeight - ImageSize.Height) \ 2, ImageSize.Width, ImageSize.Height)
                               End If
                               TextRenderer.DrawText(gr, it.Text, Font, New Rectangle(r.X + ImageSize.Width + 8, r.Y, r.Width - ImageSize.Width - 8, RowHeight), If(it.Enabled, SystemColors.HotTrack, SystemColors.GrayText), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                           End If
                           Return False
                       End Function)
            End Using
            ' Scrolls when the groups are taller than the bar.
            Dim contentHeight As Integer = bottom - AutoScrollPosition.Y
            If Groups.Count > 0 AndAlso AutoScrollMinSize.Height <> contentHeight Then AutoScrollMinSize = New Size(0, contentHeight)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            Dim hitGroup As ExplorerBarGroup = Nothing, hitItem As ExplorerBarItem = Nothing
            ForEachRow(Function(r, g, it)
                       If Not r.Contains(e.Location) Then Return False
                       hitGroup = g : hitItem = it
                       Return True
                   End Function)
            If hitGroup Is Nothing Then Exit Sub
            If hitItem Is Nothing Then
                hitGroup.Expanded = Not hitGroup.Expanded
            ElseIf hitItem.Enabled Then
                RaiseEvent ItemClick(Me, New ItemEventArgs(hitItem))
            End If
        End Sub
    End Class

End Namespace
