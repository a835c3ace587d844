' Stand-in for the Janus schedule print document (Janus.Windows.Schedule.SchedulePrintDocument).
' Written from the program's callers (ScheduleView, PageSetup); only the members they use.
Namespace Janus.Windows.Schedule

    ''' <summary>
    ''' Prints the schedule's shown days as a list: a heading per day, then one line per
    ''' appointment (time, owner, text), with header and footer texts. The layout settings are
    ''' kept for the page setup dialog; printing uses the fonts and texts.
    ''' </summary>
    Public Class SchedulePrintDocument
        Inherits Printing.PrintDocument
        Private mPicture As Boolean

        Private mLines As List(Of KeyValuePair(Of String, Boolean))
        Private mPageStarts As List(Of Integer)
        Private mPage As Integer

        Public Property Schedule As Schedule
        Public Property HeaderFont As New Font("Tahoma", 8)
        Public Property FooterFont As New Font("Tahoma", 8)
        Public Property DateHeadingsFont As New Font("Tahoma", 14)
        Public Property DayFont As New Font("Tahoma", 8)
        Public Property WeekFont As New Font("Tahoma", 8)
        Public Property MonthFont As New Font("Tahoma", 8)
        Public Property HeaderLeft As String = ""
        Public Property HeaderCenter As String = ""
        Public Property HeaderRight As String = ""
        Public Property FooterLeft As String = ""
        Public Property FooterCenter As String = ""
        Public Property FooterRight As String = ""
        Public Property StartTime As TimeSpan = TimeSpan.FromHours(8)
        Public Property EndTime As TimeSpan = TimeSpan.FromHours(17)
        Public Property DayViewPrintMode As DayViewPrintMode
        Public Property LayoutPages As LayoutPages
        Public Property CompressWeekEnds As Boolean
        Public Property GrayShading As Boolean

        ' Lines to print: (text, True for a day heading).
        Protected Overrides Sub OnBeginPrint(ByVal e As Printing.PrintEventArgs)
            MyBase.OnBeginPrint(e)
            mLines = New List(Of KeyValuePair(Of String, Boolean))
            mPageStarts = Nothing
            mPage = 0
            If Schedule Is Nothing Then Exit Sub
            For Each d As Date In Schedule.ShownDays()
                mLines.Add(New KeyValuePair(Of String, Boolean)(d.ToLongDateString(), True))
                Dim list As ScheduleAppointment() = Schedule.GetAppointmentsFromDate(d)
                Array.Sort(list, Function(x, y) x.StartTime.CompareTo(y.StartTime))
                For Each a As ScheduleAppointment In list
                    Dim o As ScheduleAppointmentOwner = Schedule.Owners(a.Owner)
                    Dim t As String = a.StartTime.ToString("t") & " - " & a.EndTime.ToString("t") & "   " & If(o Is Nothing, "", o.Text & ":  ") & a.Text
                    mLines.Add(New KeyValuePair(Of String, Boolean)(t, False))
                Next
            Next
        End Sub

        Private Function ItemFont() As Font
            If Schedule Is Nothing Then Return DayFont
            Select Case Schedule.View
                Case ScheduleView.Month : Return MonthFont
                Case ScheduleView.Week : Return WeekFont
                Case Else : Return DayFont
            End Select
        End Function

        Private Function LineHeight(ByVal g As Graphics, ByVal heading As Boolean) As Single
            Return If(heading, DateHeadingsFont.GetHeight(g) + 6, ItemFont().GetHeight(g) + 2)
        End Function

        Private Function Expand(ByVal s As String) As String
            Return If(s, "").Replace("[Page #]", (mPage + 1).ToString()).Replace("[Total Pages]", mPageStarts.Count.ToString()) _
                .Replace("[Date Printed]", Date.Now.ToShortDateString()).Replace("[Time Printed]", Date.Now.ToShortTimeString()) _
                .Replace("[User Name]", Environment.UserName)
        End Function

        Protected Overrides Sub OnPrintPage(ByVal e As Printing.PrintPageEventArgs)
            If Not mPicture AndAlso Not PrintController.IsPreview Then
                ' libgdiplus sets text on a printer page at 100/72 of its place (and clips it away in a box):
                ' the page is drawn on a picture of 1/100-inch pixels, which is printed.
                Using bmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
                    bmp.SetResolution(100, 100)
                    Using pg As Graphics = Graphics.FromImage(bmp)
                        pg.Clear(Color.White)
                        Dim pe As New Printing.PrintPageEventArgs(pg, e.MarginBounds, e.PageBounds, e.PageSettings)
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
            Dim g As Graphics = e.Graphics
            Dim m As Rectangle = e.MarginBounds
            Dim top As Single = m.Top + HeaderFont.GetHeight(g) + 8
            Dim bottom As Single = m.Bottom - FooterFont.GetHeight(g) - 8
            If mPageStarts Is Nothing Then
                ' Paginate once, so [Total Pages] is known on the first page.
                mPageStarts = New List(Of Integer) From {0}
                Dim y As Single = top
                For i As Integer = 0 To mLines.Count - 1
                    Dim h As Single = LineHeight(g, mLines(i).Value)
                    If y + h > bottom AndAlso y > top Then mPageStarts.Add(i) : y = top
                    y += h
                Next
            End If
            Dim l As New StringFormat With {.Alignment = StringAlignment.Near}, c As New StringFormat With {.Alignment = StringAlignment.Center}, r As New StringFormat With {.Alignment = StringAlignment.Far}
            Dim head As New RectangleF(m.Left, m.Top, m.Width, top - m.Top)
            g.DrawString(Expand(HeaderLeft), HeaderFont, Brushes.Black, head, l)
            g.DrawString(Expand(HeaderCenter), HeaderFont, Brushes.Black, head, c)
            g.DrawString(Expand(HeaderRight), HeaderFont, Brushes.Black, head, r)
            Dim last As Integer = If(mPage + 1 < mPageStarts.Count, mPageStarts(mPage + 1), mLines.Count) - 1
            Dim yy As Single = top
            For i As Integer = mPageStarts(mPage) To last
                Dim heading As Boolean = mLines(i).Value
                Dim h As Single = LineHeight(g, heading)
                If heading Then
                    If GrayShading Then g.FillRectangle(Brushes.LightGray, m.Left, yy, m.Width, h - 2)
                    g.DrawString(mLines(i).Key, DateHeadingsFont, Brushes.Black, m.Left, yy)
                Else
                    g.DrawString(mLines(i).Key, ItemFont(), Brushes.Black, m.Left + 20, yy)
                End If
                yy += h
            Next
            Dim foot As New RectangleF(m.Left, bottom + 4, m.Width, m.Bottom - bottom)
            g.DrawString(Expand(FooterLeft), FooterFont, Brushes.Black, foot, l)
            g.DrawString(Expand(FooterCenter), FooterFont, Brushes.Black, foot, c)
            g.DrawString(Expand(FooterRight), FooterFont, Brushes.Black, foot, r)
            mPage += 1
            e.HasMorePages = mPage < mPageStarts.Count
        End Sub
    End Class

End Namespace
