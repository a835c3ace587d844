''' <summary>
''' A modeless print preview window. Show(doc) remembers the document's print controller and gives
''' the document to a PrintPreviewControl that fills the form. A flat toolbar of six buttons pages,
''' zooms, prints or closes through one click handler. The remembered controller is the shared
''' state: printing and closing both put it back on the document, so Show(doc) must come before any
''' button is used.
''' </summary>
Public Class frmPrintPreview
    Inherits System.Windows.Forms.Form

    Private WithEvents ppcPreview As PrintPreviewControl
    Private WithEvents tbrPreview As ToolBar
    Private tbtnPrint As ToolBarButton
    Private tbtnPrevious As ToolBarButton
    Private tbtnNext As ToolBarButton
    Private tbtnZoomIn As ToolBarButton
    Private tbtnZoomOut As ToolBarButton
    Private tbtnClose As ToolBarButton
    ' Mono's preview control leaves its own print controller on the document: this one prints.
    Private m_Controller As System.Drawing.Printing.PrintController

    Sub New()
        MyBase.New()
        Me.ppcPreview = New PrintPreviewControl
        Me.tbrPreview = New ToolBar
        Me.tbtnPrint = New ToolBarButton("Print")
        Me.tbtnPrevious = New ToolBarButton("Previous Page")
        Me.tbtnNext = New ToolBarButton("Next Page")
        Me.tbtnZoomIn = New ToolBarButton("Zoom In")
        Me.tbtnZoomOut = New ToolBarButton("Zoom Out")
        Me.tbtnClose = New ToolBarButton("Close")
        Me.tbrPreview.Buttons.AddRange(New ToolBarButton() {tbtnPrint, tbtnPrevious, tbtnNext, tbtnZoomIn, tbtnZoomOut, tbtnClose})
        Me.tbrPreview.TextAlign = ToolBarTextAlign.Right
        Me.tbrPreview.Appearance = ToolBarAppearance.Flat
        Me.ppcPreview.Dock = DockStyle.Fill
        Me.ppcPreview.UseAntiAlias = True
        Me.Controls.Add(Me.ppcPreview)
        ' Added after the preview so that it is docked first: the toolbar takes the top edge, its
        ' default dock, and the filling preview gets the space below it.
        Me.Controls.Add(Me.tbrPreview)
        Me.Size = New Size(800, 600)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Print Preview"
    End Sub

    ''' <summary>
    ''' Shows the pages of the document in a modeless window.
    ''' </summary>
    Public Overloads Sub Show(ByVal doc As System.Drawing.Printing.PrintDocument)
        m_Controller = doc.PrintController
        ppcPreview.Document = doc
        Me.Show()
    End Sub

    Private Sub tbrPreview_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles tbrPreview.ButtonClick
        If e.Button Is tbtnPrint Then
            ' Put back before printing, so Print sends the pages to the printer and not through
            ' the controller the preview left on the document.
            ppcPreview.Document.PrintController = m_Controller
            ppcPreview.Document.Print()
        ElseIf e.Button Is tbtnPrevious Then
            ' Page 0 is the first page, so Previous stops there and further clicks change nothing.
            If ppcPreview.StartPage > 0 Then ppcPreview.StartPage -= 1
        ElseIf e.Button Is tbtnNext Then
            ppcPreview.StartPage += 1
        ElseIf e.Button Is tbtnZoomIn Then
            ' Mono reports Zoom 0 while the control fits the page itself: zoom from 100% then.
            ppcPreview.Zoom = If(ppcPreview.Zoom = 0, 1, ppcPreview.Zoom) * 1.25
        ElseIf e.Button Is tbtnZoomOut Then
            ' Uses the same factor as Zoom In, so zooming in then out returns to the start: 1
            ' becomes 1.25, then 1 again. From the fitted 0 state, one click gives 0.8.
            ppcPreview.Zoom = If(ppcPreview.Zoom = 0, 1, ppcPreview.Zoom) / 1.25
        ElseIf e.Button Is tbtnClose Then
            Me.Close()
        End If
    End Sub

    Private Sub frmPrintPreview_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Skipped when the form closes without a document. Otherwise the document is left with its
        ' printing controller.
        If ppcPreview.Document IsNot Nothing Then ppcPreview.Document.PrintController = m_Controller
    End Sub

End Class
