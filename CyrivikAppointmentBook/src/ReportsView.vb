' Lists the reports defined in an XML file in the layout data folder and shows the chosen one in a
' print preview. Load fills cmbReport with the report names, so it must run before a selection.
' Picking a name loads that definition into C1Report1, points its data source at the application's
' connection string, renders it and hands its print document to PrintPreviewControl1. The toolbar
' and zoom menu items then page, zoom, set up pages, print or save that preview, while report
' events update the status text. Most IView members return False, Nothing or empty values, or
' throw NotImplementedException.
Imports C1.Win.C1Report
Imports System.Drawing.Printing
Public Class ReportsView
    Implements Cyrivik.AppointmentBook.IView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Joined to the layout path by plain concatenation, so the leading backslash supplies the
    ''' separator.
    ''' </summary>
    Private Const DataFileName As String = "\Reports.xml"
    ''' <summary>
    ''' Set only in Load and read on every report selection.
    ''' </summary>
    Private m_ReportDefinitionFile As String

    Private Sub ReportsView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim LayoutPath As String = App.GetLayoutDataPath()
        m_ReportDefinitionFile = LayoutPath & DataFileName
        ' GetReportInfo returns the names of the reports defined in the file, and each one becomes
        ' a combo entry.
        Dim ReportsArray() As String = C1Report1.GetReportInfo(m_ReportDefinitionFile)
        Dim item As String
        ' Clearing first keeps a repeated Load from listing the same names twice.
        cmbReport.Items.Clear()
        For Each item In ReportsArray
            cmbReport.Items.Add(item)
        Next
    End Sub
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles Toolbar1.ButtonClick
        Select Case e.Button.Tag
            Case "First"
                PrintPreviewControl1.StartPage = 0
            Case "Prev"
                ' Math.Max keeps the page from going below zero, so on page 0 Prev stays at 0.
                PrintPreviewControl1.StartPage = Math.Max(0, PrintPreviewControl1.StartPage - 1)
            Case "Next"
                PrintPreviewControl1.StartPage = PrintPreviewControl1.StartPage + 1
            Case "Last"
                ' 10000 serves as a page number past any expected report length, to reach the end.
                PrintPreviewControl1.StartPage = 10000
            Case "Zoom"
                ' Zoom first drops back to a single page, then toggles: at exactly 100% it
                ' switches to fit-to-window, otherwise it sets 100%.
                PrintPreviewControl1.Rows = 1
                PrintPreviewControl1.Columns = 1
                If PrintPreviewControl1.Zoom = 1 Then
                    PrintPreviewControl1.AutoZoom = True
                Else
                    PrintPreviewControl1.Zoom = 1
                End If
            Case "PageSetup"
                Try
                    ' The dialog edits the page settings of the previewed document itself.
                    PageSetupDialog1.Document = PrintPreviewControl1.Document
                    If PageSetupDialog1.ShowDialog(Me) = DialogResult.OK Then
                        ' get a reference to the settings object
                        Dim prt As PrintDocument = PrintPreviewControl1.Document
                        ' just reassign the reference.
                        PrintPreviewControl1.Document = prt
                        ' Reassigning the same document and invalidating makes the preview lay out
                        ' its pages again with the new settings.
                        PrintPreviewControl1.InvalidatePreview()
                    End If
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            Case "Print"
                Try
                    ' Mono's preview leaves its own print controller on the document.
                    PrintPreviewControl1.Document.PrintController = New StandardPrintController
                    ' StandardPrintController prints without a progress dialog.
                    PrintPreviewControl1.Document.Print()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
            Case "SaveAs"
                ' The report goes to the user's documents folder, which the user may write to.
                Try
                    ' Always writes a file named Report.txt in plain text format, whatever report
                    ' is selected.
                    C1Report1.RenderToFile(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Report.txt"), C1.Win.C1Report.FileFormatEnum.Text)
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End Try
        End Select
    End Sub

    Private Sub mz100_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mz100.Click
        ' 100% zoom on a single page.
        PrintPreviewControl1.Rows = 1
        PrintPreviewControl1.Columns = 1
        PrintPreviewControl1.Zoom = 1
    End Sub

    Private Sub mzPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mzPage.Click
        ' One page, sized to fit the window.
        PrintPreviewControl1.Rows = 1
        PrintPreviewControl1.Columns = 1
        PrintPreviewControl1.AutoZoom = True
    End Sub

    Private Sub mzTwoPages_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mzTwoPages.Click
        ' Two pages side by side, sized to fit.
        PrintPreviewControl1.Rows = 1
        PrintPreviewControl1.Columns = 2
        PrintPreviewControl1.AutoZoom = True
    End Sub

    Private Sub mzThumbnails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mzThumbnails.Click
        ' A 3 by 5 grid, so 15 pages show at once.
        PrintPreviewControl1.Rows = 3
        PrintPreviewControl1.Columns = 5
        PrintPreviewControl1.AutoZoom = True
    End Sub

    Private Sub C1Report1_EndPage(ByVal sender As System.Object, ByVal e As C1.Win.C1Report.ReportEventArgs) Handles C1Report1.EndPage
        ' Shows the report name, not a page total: page 3 of a report named Sales reads "Rendering
        ' page 3 of Sales".
        status.Text = "Rendering page " + CStr(e.Page) + " of " + cmbReport.Text
    End Sub

    Private Sub C1Report1_EndReport(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles C1Report1.EndReport
        status.Text = "Ready"
    End Sub

    Private Sub cmbReport_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbReport.SelectedIndexChanged
        ' The connection string is extended with Persist Security Info=False before it is given to
        ' the report's data source.
        Dim connectionString As String = App.ConnectionString & ";Persist Security Info=False"
        Try
            Cursor = Cursors.WaitCursor
            status.Text = "Loading " + cmbReport.Text
            ' Relies on m_ReportDefinitionFile having been set by Load.
            C1Report1.Load(m_ReportDefinitionFile, cmbReport.Text)
            C1Report1.DataSource.ConnectionString = connectionString
            status.Text = "Rendering " + cmbReport.Text
            C1Report1.Render()
            PrintPreviewControl1.Document = C1Report1.Document
            PrintPreviewControl1.InvalidatePreview()
            ' Resets the view to the first page, since the previous report may have been scrolled
            ' further.
            PrintPreviewControl1.StartPage = 0
            PrintPreviewControl1.Focus()
        Catch
            MessageBox.Show("An occur occurred preventing the creation of the report.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

#Region " IView Interface Implementation "

    Public Sub AddNew() Implements IView.AddNew
        Throw New System.NotImplementedException
    End Sub

    ''' <summary>
    ''' False, in line with AddNew and Edit, which throw.
    ''' </summary>
    Public ReadOnly Property CanAdd() As Boolean Implements IView.CanAdd
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property CanEdit() As Boolean Implements IView.CanEdit
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' False, and GetPrintDocument returns Nothing; printing goes through the toolbar instead.
    ''' </summary>
    Public ReadOnly Property CanPrint() As Boolean Implements IView.CanPrint
        Get
            Return False
        End Get
    End Property

    Public Property CurrentView() As String Implements IView.CurrentView
        Get
            ' No named views exist, matching DefinedViews and HasDefinedViews.
            Return ""
        End Get
        Set(ByVal Value As String)
            Throw New System.NotImplementedException
        End Set
    End Property

    Public ReadOnly Property DataSet() As Cyrivik.AppointmentBook.AppointmentBook Implements IView.DataSet
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property DefinedViews() As String() Implements IView.DefinedViews
        Get
            Return New String() {}
        End Get
    End Property

    Public Sub Delete(ByVal id As Object) Implements IView.Delete
        Throw New System.NotImplementedException
    End Sub

    Public Sub Edit() Implements IView.Edit
        Throw New System.NotImplementedException
    End Sub

    Public Function GetGridEXHandler() As GridEXHandler Implements IView.GetGridEXHandler
        Return Nothing
    End Function

    Public Overloads Function GetPrintDocument() As System.Drawing.Printing.PrintDocument Implements IView.GetPrintDocument
        Return Nothing
    End Function

    Public ReadOnly Property HasDefinedViews() As Boolean Implements IView.HasDefinedViews
        Get
            Return False
        End Get
    End Property

    Public Sub LoadData() Implements IView.LoadData
        Throw New System.NotImplementedException
    End Sub

    ''' <summary>
    ''' With no body, the function returns the Boolean default, False.
    ''' </summary>
    Public Function UpdateData() As Boolean Implements IView.UpdateData
    End Function

    Public ReadOnly Property ViewControl() As System.Windows.Forms.Control Implements IView.ViewControl
        Get
            ' The form itself is the control handed out for display.
            Return Me
        End Get
    End Property

    Public ReadOnly Property JanusControl() As System.Windows.Forms.Control Implements IView.JanusControl
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ViewType() As Cyrivik.AppointmentBook.ViewType Implements IView.ViewType
        Get
            ' Identifies the view as the Reports type.
            Return Cyrivik.AppointmentBook.ViewType.Reports
        End Get
    End Property

#End Region

End Class
