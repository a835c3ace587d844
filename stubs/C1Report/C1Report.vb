' Stand-in for ComponentOne's report engine (C1.Win.C1Report.C1Report), written from the calls the
' Reports view makes: GetReportInfo, Load, DataSource.ConnectionString, Render, Document,
' RenderToFile, ReportDefinition/ReportName, ISupportInitialize, and the EndPage/EndReport events.
' It reads <Report> definitions (Name, DataSource/RecordSource, Layout margins, the Detail section
' and its Fields, in twips), runs the RecordSource through OleDb and prints each record's detail
' fields onto the pages of a PrintDocument. Compiled into the program, beside the OleDb stand-in.
Imports System.Data.OleDb

Namespace Global.C1.Win.C1Report

    Public Enum FileFormatEnum
        Text = 5
    End Enum

    Public Class ReportEventArgs
        Inherits EventArgs
        Private ReadOnly m_Page As Integer
        Public Sub New(ByVal page As Integer)
            m_Page = page
        End Sub
        Public ReadOnly Property Page() As Integer
            Get
                Return m_Page
            End Get
        End Property
    End Class

    Public Class ReportDataSource
        Public ConnectionString As String = ""
        Public RecordSource As String = ""
    End Class

    Public Class C1Report
        Inherits Component
        Implements ISupportInitialize

        Private Const TwipsPerHundredthInch As Single = 14.4!

        Private m_Definition As String = ""
        Private m_Name As String = ""
        Private m_DataSource As New ReportDataSource
        Private m_Fields As XmlNodeList
        Private m_DetailHeight As Single = 1
        Private m_Font As XmlNode
        Private m_Records As DataTable
        Private m_Next As Integer
        Private WithEvents m_Document As New PrintDocument
        Private mPicture As Boolean

        Public Event EndPage As EventHandler(Of ReportEventArgs)
        Public Event EndReport As EventHandler

        ''' <summary>Names of the reports in a definitions file.</summary>
        Public Function GetReportInfo(ByVal fileName As String) As String()
            Dim doc As New XmlDocument
            doc.Load(fileName)
            Dim nodes As XmlNodeList = doc.SelectNodes("/Reports/Report/Name")
            Dim names(nodes.Count - 1) As String
            For i As Integer = 0 To nodes.Count - 1
                names(i) = nodes(i).InnerText
            Next
            Return names
        End Function

        ''' <summary>Loads the named report of a definitions file.</summary>
        Public Sub Load(ByVal fileName As String, ByVal reportName As String)
            Dim doc As New XmlDocument
            doc.Load(fileName)
            For Each r As XmlNode In doc.SelectNodes("/Reports/Report")
                If Text(r, "Name") = reportName Then
                    ReportDefinition = r.OuterXml
                    Return
                End If
            Next
            Throw New ArgumentException("Report '" & reportName & "' not found in " & fileName & ".")
        End Sub

        ''' <summary>One report's definition: a &lt;Report&gt; element as XML.</summary>
        Public Property ReportDefinition() As String
            Get
                Return m_Definition
            End Get
            Set(ByVal value As String)
                Dim doc As New XmlDocument
                doc.LoadXml(value)
                Dim r As XmlElement = doc.DocumentElement
                m_Definition = value
                m_Name = Text(r, "Name")
                m_DataSource = New ReportDataSource
                m_DataSource.ConnectionString = Text(r, "DataSource/ConnectionString")
                m_DataSource.RecordSource = Text(r, "DataSource/RecordSource")
                m_Fields = r.SelectNodes("Fields/Field[Section='0']")
                m_DetailHeight = Math.Max(1, Twips(r, "Sections/Section[Type='0']/Height"))
                m_Font = r.SelectSingleNode("Font")
                m_Document.DefaultPageSettings.Margins = New Margins(
                    CInt(Twips(r, "Layout/MarginLeft")), CInt(Twips(r, "Layout/MarginRight")),
                    CInt(Twips(r, "Layout/MarginTop")), CInt(Twips(r, "Layout/MarginBottom")))
                m_Records = Nothing
            End Set
        End Property

        Public Property ReportName() As String
            Get
                Return m_Name
            End Get
            Set(ByVal value As String)
                m_Name = value
            End Set
        End Property

        Public ReadOnly Property DataSource() As ReportDataSource
            Get
                Return m_DataSource
            End Get
        End Property

        ''' <summary>The rendered report; pages are drawn when it is previewed or printed.</summary>
        Public ReadOnly Property Document() As PrintDocument
            Get
                Return m_Document
            End Get
        End Property

        ''' <summary>Runs the record source and lays the records out on pages.</summary>
        Public Sub Render()
            Dim source As String = m_DataSource.RecordSource.Trim()
            If Not source.ToUpper().StartsWith("SELECT") Then source = "SELECT * FROM [" & source & "]"
            Dim cn As New OleDbConnection
            cn.ConnectionString = m_DataSource.ConnectionString
            Dim table As New DataTable
            Try
                Dim da As New OleDbDataAdapter(source, cn)
                da.Fill(table)
            Finally
                cn.Close()
            End Try
            m_Records = table
            m_Document.DocumentName = m_Name
            ' Mono gives each page its PageSettings.Bounds as MarginBounds (the area inside the margins).
            Dim perPage As Integer = RecordsPerPage(m_Document.DefaultPageSettings.Bounds.Height)
            Dim pages As Integer = Math.Max(1, CInt(Math.Ceiling(table.Rows.Count / perPage)))
            For page As Integer = 1 To pages
                RaiseEvent EndPage(Me, New ReportEventArgs(page))
            Next
            RaiseEvent EndReport(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Renders the report and writes each record's detail fields as a line of text.</summary>
        Public Sub RenderToFile(ByVal fileName As String, ByVal format As FileFormatEnum)
            Render()
            Using w As New IO.StreamWriter(fileName)
                For Each row As DataRow In m_Records.Rows
                    Dim line As String = ""
                    For Each f As XmlNode In m_Fields
                        line &= If(line = "", "", vbTab) & FieldText(f, row)
                    Next
                    w.WriteLine(line)
                Next
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Sub m_Document_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles m_Document.BeginPrint
            m_Next = 0
        End Sub

        Private Sub m_Document_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles m_Document.PrintPage
            If Not mPicture AndAlso Not m_Document.PrintController.IsPreview Then
                ' libgdiplus sets text on a printer page at 100/72 of its place (and clips it away in a box):
                ' the page is drawn on a picture of 1/100-inch pixels, which is printed.
                Using bmp As New Bitmap(e.PageBounds.Width, e.PageBounds.Height)
                    bmp.SetResolution(100, 100)
                    Using pg As Graphics = Graphics.FromImage(bmp)
                        pg.Clear(Color.White)
                        Dim pe As New PrintPageEventArgs(pg, e.MarginBounds, e.PageBounds, e.PageSettings)
                        mPicture = True
                        Try
                            m_Document_PrintPage(sender, pe)
                        Finally
                            mPicture = False
                        End Try
                        e.HasMorePages = pe.HasMorePages
                    End Using
                    e.Graphics.DrawImage(bmp, e.PageBounds)
                End Using
                Return
            End If
            If m_Records Is Nothing Then Return
            Dim perPage As Integer = RecordsPerPage(e.MarginBounds.Height)
            Dim top As Single = e.MarginBounds.Top
            Dim last As Integer = Math.Min(m_Records.Rows.Count, m_Next + perPage)
            For i As Integer = m_Next To last - 1
                For Each f As XmlNode In m_Fields
                    Dim fontNode As XmlNode = If(f.SelectSingleNode("Font"), m_Font)
                    Using font As New Font(Text(fontNode, "Name", "Arial"), CSng(Val(Text(fontNode, "Size", "9"))))
                        Dim box As New RectangleF(e.MarginBounds.Left + Twips(f, "Left"), top + Twips(f, "Top"),
                                                  Twips(f, "Width"), Twips(f, "Height"))
                        e.Graphics.DrawString(FieldText(f, m_Records.Rows(i)), font, Brushes.Black, box)
                    End Using
                Next
                top += m_DetailHeight
            Next
            m_Next = last
            e.HasMorePages = m_Next < m_Records.Rows.Count
        End Sub

        ''' <summary>A calculated field shows the record's column named by its Text; any other its Text.</summary>
        Private Shared Function FieldText(ByVal f As XmlNode, ByVal row As DataRow) As String
            Dim t As String = Text(f, "Text")
            If Text(f, "Calculated", "0") = "0" Then Return t
            Dim v As Object = row(t)
            Return If(v Is DBNull.Value, "", CStr(v))
        End Function

        Private Function RecordsPerPage(ByVal height As Integer) As Integer
            Return Math.Max(1, CInt(Math.Floor(height / m_DetailHeight)))
        End Function

        Private Shared Function Text(ByVal node As XmlNode, ByVal path As String, Optional ByVal fallback As String = "") As String
            Dim n As XmlNode = If(node Is Nothing, Nothing, node.SelectSingleNode(path))
            Return If(n Is Nothing, fallback, n.InnerText)
        End Function

        ''' <summary>A length in twips, as hundredths of an inch (the printer's page unit).</summary>
        Private Shared Function Twips(ByVal node As XmlNode, ByVal path As String) As Single
            Return CSng(Val(Text(node, path, "0"))) / TwipsPerHundredthInch
        End Function

    End Class

End Namespace
