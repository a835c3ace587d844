' Stand-in for the Janus grid print document (Janus.Windows.GridEX.GridEXPrintDocument): prints
' the grid's shown rows, visible columns only, as lines of text over pages with header and footer.

Namespace Janus.Windows.GridEX
    Public Class GridEXPrintDocument
        Inherits PrintDocument

        Public Property GridEX As GridEX
        Public Property PageHeaderLeft As String
        Public Property PageHeaderCenter As String
        Public Property PageHeaderRight As String
        Public Property PageFooterLeft As String
        Public Property PageFooterCenter As String
        Public Property PageFooterRight As String
        Public ReadOnly Property PageHeaderFormatStyle As New GridEXFormatStyle
        ' Looks only.
        Public Property CardColumnsPerPage As Integer
        ''' <summary>
        ''' These six settings are stored but never read here, so the printout ignores them. Columns
        ''' are always scaled to fill the margin width, while in the library FitColumns chooses how
        ''' columns are sized to the page.
        ''' </summary>
        Public Property ExpandFarColumn As Boolean
        Public Property FitColumns As FitColumnsMode
        Public Property PrintBackgroundImage As Boolean
        Public Property PrintCellBackground As Boolean
        Public Property PrintCollapsedRows As Boolean
        Public Property PrintHierarchical As Boolean

        Private mRows As GridEXRow(), mNext As Integer
        Private mPicture As Boolean

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            mRows = If(GridEX Is Nothing, New GridEXRow() {}, GridEX.GetRows().Where(Function(r) r.RowType <> RowType.NewRecord).ToArray())
            mNext = 0
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            If Not mPicture AndAlso Not PrintController.IsPreview Then
                ' libgdiplus sets text on a printer page at 100/72 of its place (and clips it away in a box):
                ' the page is drawn on a picture of 1/100-inch pixels, which is printed.
                Using bmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
                    bmp.SetResolution(100, 100)
                    Using pg As Graphics = Graphics.FromImage(bmp)
                        pg.Clear(Color.White)
                        Dim pe As New PrintPageEventArgs(pg, e.MarginBounds, e.PageBounds, e.PageSettings)
                        mPicture = True
                        Try
                            OnPrintPage(pe)
                        Finally
                            mPicture = False
                        End Try
                        e.HasMorePages = pe.HasMorePages
                    End Using
                    e.Graphics.DrawImage(bmp, e.PageBounds)
                End Using
                Return
            End If
            MyBase.OnPrintPage(e)
            Dim g As Graphics = e.Graphics, m As Rectangle = e.MarginBounds
            Dim body As Font = If(GridEX Is Nothing, SystemFonts.DefaultFont, GridEX.Font)
            Dim head As Font = If(PageHeaderFormatStyle.Font, body)
            Dim y As Single = m.Top
            DrawThree(g, head, m, y, PageHeaderLeft, PageHeaderCenter, PageHeaderRight)
            y += head.GetHeight(g) + 6
            Dim cols As GridEXColumn() = {}
            ' Image and BoundImage columns are left out, and every cell prints as black text only,
            ' while the library prints the grid's images in those columns.
            If GridEX IsNot Nothing Then cols = GridEX.RootTable.Columns.Where(Function(c) c.Visible AndAlso c.ColumnType <> "Image" AndAlso c.ColumnType <> "BoundImage").OrderBy(Function(c) c.Position).ToArray()
            Dim total As Single = Math.Max(1, cols.Sum(Function(c) Math.Max(c.Width, 20)))
            Dim xs(cols.Length) As Single
            xs(0) = m.Left
            For i As Integer = 0 To cols.Length - 1 : xs(i + 1) = xs(i) + m.Width * Math.Max(cols(i).Width, 20) / total : Next
            Dim lh As Single = body.GetHeight(g) + 2
            Using bold As New Font(body, FontStyle.Bold)
                For i As Integer = 0 To cols.Length - 1 : Cell(g, bold, cols(i).Caption, xs(i), y, xs(i + 1) - xs(i), lh) : Next
                y += lh
                g.DrawLine(Pens.Black, m.Left, y, m.Right, y)
                Dim bottom As Single = m.Bottom - lh * 2
                While mNext < mRows.Length AndAlso y + lh <= bottom
                    Dim r As GridEXRow = mRows(mNext)
                    If r.RowType = RowType.GroupHeader Then
                        Cell(g, bold, r.GroupCaption, m.Left + r.Level * 12, y, m.Width, lh)
                    Else
                        For i As Integer = 0 To cols.Length - 1 : Cell(g, body, r.Cells(cols(i)).Text, xs(i), y, xs(i + 1) - xs(i), lh) : Next
                    End If
                    y += lh : mNext += 1
                End While
            End Using
            Dim fy As Single = m.Bottom - lh
            DrawThree(g, body, m, fy, PageFooterLeft, PageFooterCenter, PageFooterRight)
            e.HasMorePages = mNext < mRows.Length
        End Sub

        Private Shared Sub Cell(ByVal g As Graphics, ByVal f As Font, ByVal s As String, ByVal x As Single, ByVal y As Single, ByVal w As Single, ByVal h As Single)
            Using sf As New StringFormat() With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
                g.DrawString(s, f, Brushes.Black, New RectangleF(x, y, w - 2, h), sf)
            End Using
        End Sub

        Private Sub DrawThree(ByVal g As Graphics, ByVal f As Font, ByVal m As Rectangle, ByVal y As Single, ByVal l As String, ByVal c As String, ByVal r As String)
            Dim parts As String() = {l, c, r}
            Dim aligns As StringAlignment() = {StringAlignment.Near, StringAlignment.Center, StringAlignment.Far}
            For i As Integer = 0 To 2
                If String.IsNullOrEmpty(parts(i)) Then Continue For
                Using sf As New StringFormat() With {.Alignment = aligns(i)}
                    g.DrawString(parts(i), f, Brushes.Black, New RectangleF(m.Left, y, m.Width, f.GetHeight(g) + 2), sf)
                End Using
            Next
        End Sub
    End Class
End Namespace
