' Stand-in for the Janus ButtonBar control (Janus.Windows.ButtonBar): a navigation bar of
' groups and items. Written from the program's callers (frmMain); only the members they use.
Namespace Janus.Windows.ButtonBar

    Public Enum ItemAppearance
        SmallIcons
        LargeIcons
    End Enum

    ''' <summary>Colour settings of an item state (looks only, except BackColor).</summary>
    Public Class ButtonBarFormatStyle
        Public Property BackColor As Color = Color.Empty
        Public Property Blend As Single = 1.0!
    End Class

    Public Class ButtonBarItem
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public Property Tag As Object
        Public Property SmallImageIndex As Integer = -1
        Public Property LargeImageIndex As Integer = -1
    End Class

    Public Class ButtonBarItemCollection
        Inherits List(Of ButtonBarItem)
    End Class

    Public Class ButtonBarGroup
        Public Property Key As String = ""
        Public Property Text As String = ""
        Public ReadOnly Property Items As New ButtonBarItemCollection
    End Class

    Public Class ButtonBarGroupCollection
        Inherits List(Of ButtonBarGroup)
        Friend Owner As ButtonBar
        Public Shadows Sub AddRange(ByVal groups As ButtonBarGroup())
            MyBase.AddRange(groups)
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub
    End Class

    ''' <summary>Draws group captions and their items; a click selects an item and raises ItemSelected.</summary>
    Public Class ButtonBar
        Inherits Control
        Implements ISupportInitialize

        Private Const RowHeight As Integer = 24
        Private mSelected As ButtonBarItem
        Private mHover As ButtonBarItem

        Public Event ItemSelected As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            Groups = New ButtonBarGroupCollection With {.Owner = Me}
        End Sub

        Public ReadOnly Property Groups As ButtonBarGroupCollection
        Public Property SmallImageList As ImageList
        Public Property LargeImageList As ImageList
        Public Property ItemAppearance As ItemAppearance = ItemAppearance.SmallIcons
        Public Property Alpha As Integer = 255
        Public Property ShadowOnHover As Boolean
        Public ReadOnly Property HoverItemFormatStyle As New ButtonBarFormatStyle
        Public ReadOnly Property ItemsFormatStyle As New ButtonBarFormatStyle
        Public ReadOnly Property SelectedItemFormatStyle As New ButtonBarFormatStyle

        Public Property SelectedItem As ButtonBarItem
            Get
                Return mSelected
            End Get
            Set(ByVal value As ButtonBarItem)
                mSelected = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ' Walks the rows top-down: each group caption, then its items. Returns the item at y.
        Private Function ItemAt(ByVal y As Integer) As ButtonBarItem
            Dim top As Integer = 0
            For Each g As ButtonBarGroup In Groups
                top += RowHeight
                For Each it As ButtonBarItem In g.Items
                    If y >= top AndAlso y < top + RowHeight Then Return it
                    top += RowHeight
                Next
            Next
            Return Nothing
        End Function

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim gr As Graphics = e.Graphics
            Dim top As Integer = 0
            Dim big As Boolean = ItemAppearance = ItemAppearance.LargeIcons
            Using bold As New Font(Font, FontStyle.Bold)
            For Each g As ButtonBarGroup In Groups
                Dim head As New Rectangle(0, top, Width, RowHeight)
                gr.FillRectangle(SystemBrushes.ControlDark, head)
                TextRenderer.DrawText(gr, g.Text, bold, head, SystemColors.ControlLightLight, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                top += RowHeight
                For Each it As ButtonBarItem In g.Items
                    Dim r As New Rectangle(0, top, Width, RowHeight)
                    Dim back As Color = Color.Empty
                    If it Is mSelected Then
                        back = If(SelectedItemFormatStyle.BackColor.IsEmpty, SystemColors.Highlight, SelectedItemFormatStyle.BackColor)
                    ElseIf it Is mHover Then
                        back = If(HoverItemFormatStyle.BackColor.IsEmpty, SystemColors.ControlLight, HoverItemFormatStyle.BackColor)
                    End If
                    If Not back.IsEmpty Then
                        Using b As New SolidBrush(back)
                            gr.FillRectangle(b, r)
                        End Using
                    End If
                    Dim list As ImageList = If(big AndAlso LargeImageList IsNot Nothing, LargeImageList, SmallImageList)
                    Dim idx As Integer = If(big, it.LargeImageIndex, it.SmallImageIndex)
                    ' This stub draws every icon at 16 by 16 in a fixed 24-pixel row with the text
                    ' beside it, even in LargeIcons mode with a LargeImageList, unlike the Janus
                    ' ButtonBar, which shows large icons at their larger size.
                    If list IsNot Nothing AndAlso idx >= 0 AndAlso idx < list.Images.Count Then gr.DrawImage(list.Images(idx), 4, top + (RowHeight - 16) \ 2, 16, 16)
                    TextRenderer.DrawText(gr, it.Text, Font, New Rectangle(24, top, Width - 24, RowHeight), If(it Is mSelected, SystemColors.HighlightText, ForeColor), TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
                    top += RowHeight
                Next
            Next
            End Using
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim it As ButtonBarItem = ItemAt(e.Y)
            If it IsNot mHover Then mHover = it : Invalidate()
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            MyBase.OnMouseLeave(e)
            mHover = Nothing
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If e.Button <> MouseButtons.Left Then Exit Sub
            Dim it As ButtonBarItem = ItemAt(e.Y)
            If it Is Nothing Then Exit Sub
            SelectedItem = it
            RaiseEvent ItemSelected(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
