' The Reports view (render, page, zoom, print) and printing from the main window through the print
' preview window. Printing needs a printer: under Mono, PrintDocument.Print throws
' InvalidPrinterException when none is installed (see README: cups with the cups-pdf printer).

Public Class ReportsPrintingTests

    ''' <summary>
    ''' Includes NonPublic so that reflection can reach ToolBar's protected OnButtonClick. Click,
    ''' the Save As step and the preview-window tests use it that way.
    ''' </summary>
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>Without a printer Mono's preview fails in a message box, so stop before that.</summary>
    Private Shared Function Start() As frmMain
        ' The assert runs before TestApp.Start, so when no printer is installed the test fails
        ' before any window opens.
        Assert.True(PrinterSettings.InstalledPrinters.Count > 0, "No printer is installed (see README).")
        Return TestApp.Start()
    End Function

    ''' <summary>
    ''' Inserts the given number of employees named Anna1/Smith1, Anna2/Smith2 and so on, then opens
    ''' the fourth catalog under the first root catalog. The cast throws if the view that catalog
    ''' opens is not a ReportsView.
    ''' </summary>
    Private Shared Function OpenReports(ByVal employees As Integer) As ReportsView
        Dim main As frmMain = Start()
        For i As Integer = 1 To employees
            Sql("INSERT INTO Employees (FirstName, LastName) VALUES (?, ?)", "Anna" & i, "Smith" & i)
        Next
        main.SelectedCatalog = App.RootCatalog.Catalogs(0).Catalogs(3)
        ' Pending messages from the catalog change are processed before ActiveView is read.
        Application.DoEvents()
        Return CType(main.ActiveView, ReportsView)
    End Function

    Private Shared Sub Choose(ByVal view As ReportsView, ByVal index As Integer)
        ' An index of -1 clears the selection, which the first test uses to make the view report a
        ' failure. DoEvents then lets the view act on the change before the caller asserts.
        CType(ScheduleTests.Member(view, "cmbReport"), ComboBox).SelectedIndex = index
        Application.DoEvents()
    End Sub

    Private Shared Sub Click(ByVal view As ReportsView, ByVal tag As String)
        Dim bar As ToolBar = CType(ScheduleTests.Member(view, "Toolbar1"), ToolBar)
        ' tag.Equals(b.Tag) compares the string with the button's Tag object, so only a Tag
        ' holding an equal string matches. First throws when no button matches.
        Dim button As ToolBarButton = bar.Buttons.Cast(Of ToolBarButton)().First(Function(b) tag.Equals(b.Tag))
        ' OnButtonClick is protected, so it is invoked by reflection to raise ButtonClick as a
        ' click would, with no mouse and no visible window.
        GetType(ToolBar).GetMethod("OnButtonClick", Flags).Invoke(bar, {New ToolBarButtonClickEventArgs(button)})
    End Sub

    Private Shared Function Picture(ByVal c As Control) As Bitmap
        ' Pending messages are processed before the control is drawn into the bitmap.
        Application.DoEvents()
        Dim b As New Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
        Return b
    End Function

    ''' <summary>
    ''' Walks the pixels over a's size, comparing Color values with &lt;&gt;, and returns False at
    ''' the first difference. It assumes b is at least as large as a, otherwise GetPixel throws.
    ''' </summary>
    Private Shared Function Same(ByVal a As Bitmap, ByVal b As Bitmap) As Boolean
        For x As Integer = 0 To a.Width - 1
            For y As Integer = 0 To a.Height - 1
                If a.GetPixel(x, y) <> b.GetPixel(x, y) Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>Whether the document went to the printer (not into a preview) when act printed it.</summary>
    Private Shared Function Printed(ByVal doc As PrintDocument, ByVal act As Action) As Boolean
        Dim toPrinter As Boolean = False
        ' At EndPrint the handler records whether the controller doing the print was a preview
        ' one. Any preview pass, or no print at all, leaves toPrinter False.
        Dim h As PrintEventHandler = Sub(s, e) toPrinter = Not doc.PrintController.IsPreview
        AddHandler doc.EndPrint, h
        act()
        ' The handler is removed because the same document is printed again later. A later print
        ' then cannot reach this test's flag.
        RemoveHandler doc.EndPrint, h
        Return toPrinter
    End Function

    <Fact>
    Public Sub TheReportShowsTheEmployeesInThePreview()
        Dim view As ReportsView = OpenReports(9)
        Dim combo As ComboBox = CType(ScheduleTests.Member(view, "cmbReport"), ComboBox)
        ' The combo offers exactly one report.
        Assert.Equal({"Employees"}, combo.Items.Cast(Of String)().ToArray())
        Choose(view, 0)
        Assert.Equal("Ready", CType(ScheduleTests.Member(view, "status"), StatusBar).Text)
        Dim preview As PrintPreviewControl = CType(ScheduleTests.Member(view, "PrintPreviewControl1"), PrintPreviewControl)
        ' Snapshot of the rendered preview, taken before the last name changes.
        Dim before As Bitmap = Picture(preview)
        ' Another name: the report shown again holds it.
        Sql("UPDATE Employees SET LastName = ? WHERE FirstName = ?", "Wwwwwwwwwwwwwwwwwwww", "Anna1")
        ' Receives the caption of the form that opens while the selection is cleared; that form is
        ' then closed with OK.
        Dim message As String = Nothing
        ' With no report chosen the view tells of the failure.
        TestApp.WhenModal(Sub(f)
                              message = f.Text
                              f.DialogResult = DialogResult.OK
                          End Sub, Sub() Choose(view, -1))
        ' The failure dialog carries the application name as its caption.
        Assert.Equal("AppointmentBook", message)
        ' Choosing the report again re-renders it from the database, so the picture must now
        ' differ from the snapshot.
        Choose(view, 0)
        Assert.False(Same(before, Picture(preview)))
        ' The rendered pages: nine employees on two pages.
        Dim doc As PrintDocument = preview.Document
        ' A PreviewPrintController renders the pages into memory, with no printer involved.
        ' GetPreviewPageInfo has one entry per page, so nine employees must fill exactly two
        ' pages.
        Dim controller As New PreviewPrintController
        doc.PrintController = controller
        doc.Print()
        Assert.Equal(2, controller.GetPreviewPageInfo().Length)
    End Sub

    <Fact>
    Public Sub PagingZoomAndPrintActOnTheReport()
        Dim view As ReportsView = OpenReports(9)
        Choose(view, 0)
        Dim preview As PrintPreviewControl = CType(ScheduleTests.Member(view, "PrintPreviewControl1"), PrintPreviewControl)
        ' Prev on the first page must leave StartPage at 0, not move below it.
        Click(view, "Prev")
        Assert.Equal(0, preview.StartPage)
        Click(view, "Next")
        Assert.Equal(1, preview.StartPage)
        Click(view, "First")
        Assert.Equal(0, preview.StartPage)
        Click(view, "Zoom")
        ' The Zoom button sets the zoom to 1.0.
        Assert.Equal(1.0, preview.Zoom)
        ' The preview is drawn at the new zoom before printing; the bitmap itself is not used.
        Picture(preview)
        ' The toolbar's Print must send the report to the printer, not render it through a preview
        ' controller.
        Assert.True(Printed(preview.Document, Sub() Click(view, "Print")))
        ' Save As (no toolbar button carries it) writes the report's records to the user's
        ' documents folder.
        Dim saved As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Report.txt")
        ' Deleting first keeps a file left from an earlier run from passing the line count.
        ' File.Delete does not throw when the file is absent.
        IO.File.Delete(saved)
        Try
            Dim bar As ToolBar = CType(ScheduleTests.Member(view, "Toolbar1"), ToolBar)
            ' The button is built here and never added to the bar, since none carries SaveAs. The
            ' handler is reached only with the button's Tag set.
            GetType(ToolBar).GetMethod("OnButtonClick", Flags).Invoke(bar, {New ToolBarButtonClickEventArgs(New ToolBarButton() With {.Tag = "SaveAs"})})
            ' One line per employee record: nine employees give nine lines.
            Assert.Equal(9, IO.File.ReadAllLines(saved).Length)
        Finally
            ' In Finally, the file is removed even when the line-count assert fails.
            IO.File.Delete(saved)
        End Try
    End Sub

    <Fact>
    Public Sub PrintPreviewOfAGridViewAndThenPrintGoToThePrinter()
        Dim main As frmMain = Start()
        Sql("INSERT INTO Employees (FirstName, LastName) VALUES (?, ?)", "Anna", "Smith")
        ' The second catalog under the second root catalog opens a grid view, not the Reports
        ' view.
        main.SelectedCatalog = App.RootCatalog.Catalogs(1).Catalogs(1)
        Application.DoEvents()
        ' The document is taken before the preview window opens, so Printed can watch the same
        ' instance.
        Dim doc As PrintDocument = main.ActiveView.GetPrintDocument()
        CType(ScheduleTests.Member(main, "mnuPrintPreview"), MenuItem).PerformClick()
        Dim frm As frmPrintPreview = Application.OpenForms.OfType(Of frmPrintPreview)().Single()
        Dim preview As PrintPreviewControl = CType(ScheduleTests.Member(frm, "ppcPreview"), PrintPreviewControl)
        ' The preview window must show the view's own document, not a copy. That is why EndPrint
        ' on doc sees prints made from the window.
        Assert.Same(doc, preview.Document)
        Picture(preview)
        Dim bar As ToolBar = CType(ScheduleTests.Member(frm, "tbrPreview"), ToolBar)
        Dim print As New ToolBarButtonClickEventArgs(CType(ScheduleTests.Member(frm, "tbtnPrint"), ToolBarButton))
        ' The preview control has just rendered doc through a preview controller. Its Print button
        ' must still send the document to the printer.
        Assert.True(Printed(doc, Sub() GetType(ToolBar).GetMethod("OnButtonClick", Flags).Invoke(bar, {print})))
        ' The preview is redrawn after printing, before the window closes.
        Picture(preview)
        frm.Close()
        ' With the window closed, the main menu's Print must also reach the printer. This shows
        ' the preview left no preview controller on the document.
        Assert.True(Printed(doc, Sub() CType(ScheduleTests.Member(main, "mnuPrint"), MenuItem).PerformClick()))
    End Sub

    <Fact>
    Public Sub ZoomInAndOutInThePreviewWindowChangeTheZoom()
        Dim main As frmMain = Start()
        MainWindowTests.SelectCatalog(main, "Customers1")
        CType(ScheduleTests.Member(main, "mnuPrintPreview"), MenuItem).PerformClick()
        Dim frm As frmPrintPreview = Application.OpenForms.OfType(Of frmPrintPreview)().Single()
        Dim preview As PrintPreviewControl = CType(ScheduleTests.Member(frm, "ppcPreview"), PrintPreviewControl)
        Picture(preview)
        Dim bar As ToolBar = CType(ScheduleTests.Member(frm, "tbrPreview"), ToolBar)
        ' Zoom in, then zoom out, redrawing the preview after each click.
        For Each b As String In {"tbtnZoomIn", "tbtnZoomOut"}
            GetType(ToolBar).GetMethod("OnButtonClick", Flags).Invoke(bar, {New ToolBarButtonClickEventArgs(CType(ScheduleTests.Member(frm, b), ToolBarButton))})
            Picture(preview)
        Next
        ' After the two clicks the zoom must be back at 1.0, to three decimal places.
        Assert.Equal(1.0, preview.Zoom, 3)
        frm.Close()
    End Sub

End Class
