''' <summary>
''' A dialog that edits the print settings of a schedule print document for the view it is given:
''' the caller sets currentView and schedulePrintDocument before the form loads. Load copies the
''' document's fonts, header and footer texts, layout, shading and view-specific options into the
''' controls, and OK copies them back and closes. Cancel only closes, so nothing gathered in the
''' controls reaches the document. The day view print-mode checkbox and the paper button are the two
''' controls that write to the document straight away. SetPreviewImage is rerun after each change
''' that affects layout, so the preview picture follows the chosen view, layout and day print mode.
''' </summary>
Public Class PageSetup

    Private _headerFont As Font
    Private _footerFont As Font
    Private _headingsFont As Font
    Private _appointmentsFont As Font
    Public currentView As Janus.Windows.Schedule.ScheduleView
    Public schedulePrintDocument As Janus.Windows.Schedule.SchedulePrintDocument

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Property HeaderFont() As Font
        Get
            Return Me._headerFont
        End Get
        Set(ByVal Value As Font)
            ' The first assignment always passes because the field starts as Nothing; later
            ' assignments refresh the display box only when the font really changes. Value must
            ' not be Nothing, because ChangeTextBox reads its size and family.
            If Me._headerFont Is Nothing OrElse Not Me._headerFont.Equals(Value) Then
                Me._headerFont = Value
                Me.ChangeTextBox(txtHeader, Me._headerFont)
            End If
        End Set
    End Property
    Property FooterFont() As Font
        Get
            Return Me._footerFont
        End Get
        Set(ByVal Value As Font)
            If Me._footerFont Is Nothing OrElse Not Me._footerFont.Equals(Value) Then
                Me._footerFont = Value
                Me.ChangeTextBox(txtFooter, Me.FooterFont)
            End If
        End Set
    End Property
    Property HeadingsFont() As Font
        Get
            Return Me._headingsFont
        End Get
        Set(ByVal Value As Font)
            If Me._headingsFont Is Nothing OrElse Not Me._headingsFont.Equals(Value) Then
                Me._headingsFont = Value
                Me.ChangeTextBox(txtHeadingsFont, Me.HeadingsFont)
            End If
        End Set
    End Property
    Property AppointmentsFont() As Font
        Get
            Return Me._appointmentsFont
        End Get
        Set(ByVal Value As Font)
            If Me._appointmentsFont Is Nothing OrElse Not Me._appointmentsFont.Equals(Value) Then
                Me._appointmentsFont = Value
                Me.ChangeTextBox(txtAppointmentFont, Me.AppointmentsFont)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Shows a font in a read-only style: for a 10 point Arial font the text becomes "10 pt.
    ''' Arial". The box takes the font's family and style but keeps its own size, so a large chosen
    ''' font cannot overflow the box.
    ''' </summary>
    Private Sub ChangeTextBox(ByVal textBox As System.Windows.Forms.TextBox, ByVal font As Font)
        textBox.Text = font.Size.ToString & " pt. " & font.FontFamily.Name
        textBox.Font = New Font(font.FontFamily, textBox.Font.Size, font.Style)
    End Sub
    ''' <summary>
    ''' Picks one of six images from imgPreview by index: 4 or 5 for month, 2 or 3 for week, and 0
    ''' or 1 for every other view. In month and week, layout index 0 (one page) takes the lower
    ''' index, and any other index, including -1 when nothing is selected, takes the higher one.
    ''' </summary>
    Private Sub SetPreviewImage()
        Dim previewImage As Image = Nothing
        If Me.currentView = Janus.Windows.Schedule.ScheduleView.Month Then
            If Me.cmbLayout.SelectedIndex = 0 Then
                previewImage = Me.imgPreview.Images(4)
            Else
                previewImage = Me.imgPreview.Images(5)
            End If
        ElseIf Me.currentView = Janus.Windows.Schedule.ScheduleView.Week Then
            If Me.cmbLayout.SelectedIndex = 0 Then
                previewImage = Me.imgPreview.Images(2)
            Else
                previewImage = Me.imgPreview.Images(3)
            End If
        Else
            ' Day view ignores the layout combo and reads the print mode from the document itself,
            ' which chbDayViewPrintMode_CheckStateChanged updates before it calls here.
            If Me.schedulePrintDocument.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.PageBreakMode Then
                previewImage = Me.imgPreview.Images(0)
            Else
                previewImage = Me.imgPreview.Images(1)
            End If
        End If
        Me.picPreview.Image = previewImage
        Me.picPreview.Refresh()
    End Sub
    Private Sub toolBar1_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolBar1.ButtonClick
        ' The toolbar is enabled only while the focus is in one of the six header and footer
        ' boxes or on the toolbar itself, so the box the user was last in takes the token.
        Dim textBox As System.Windows.Forms.TextBox = mTextBox
        If Not textBox Is Nothing Then
            ' The token depends on the button's position in the toolbar, so reordering buttons
            ' changes which token each inserts. Positions beyond 4 insert nothing.
            Select Case Me.toolBar1.Buttons.IndexOf(e.Button)
                Case 0 ' page #
                    ' Tokens are appended to the end of the text, not inserted at the caret.
                    textBox.Text &= "[Page #]"
                Case 1 ' total pages
                    textBox.Text &= "[Total Pages]"
                Case 2 ' date printed
                    textBox.Text &= "[Date Printed]"
                Case 3 ' time printed
                    textBox.Text &= "[Time Printed]"
                Case 4 ' user name
                    textBox.Text &= "[User Name]"
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The last header or footer box entered. It is Nothing until one is entered and keeps its
    ''' value after focus leaves.
    ''' </summary>
    Private mTextBox As System.Windows.Forms.TextBox
    Private Sub textBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLeftFooter.Enter, txtRightFooter.Enter, txtCenterFooter.Enter, txtLeftHeader.Enter, txtRightHeader.Enter, txtCenterHeader.Enter
        mTextBox = CType(sender, System.Windows.Forms.TextBox)
        Me.toolBar1.Enabled = True
    End Sub
    ' Under Mono a click on the toolbar takes the focus, which must leave the toolbar enabled.
    Private Sub textBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLeftFooter.Leave, txtRightFooter.Leave, txtCenterFooter.Leave, txtLeftHeader.Leave, txtRightHeader.Leave, txtCenterHeader.Leave, toolBar1.Leave
        ' Because the toolbar's own Leave is handled here too, moving focus from the toolbar to
        ' any other control disables it again.
        Me.toolBar1.Enabled = Me.ActiveControl Is Me.toolBar1
    End Sub
    Private Sub btnHeader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHeader.Click
        ' The dialog opens on the current font. The property setter runs only on OK, and it also
        ' refreshes the matching display box.
        Me.fontDialog1.Font = Me.HeaderFont
        If Me.fontDialog1.ShowDialog = DialogResult.OK Then
            Me.HeaderFont = Me.fontDialog1.Font
        End If
    End Sub
    Private Sub btnFooter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFooter.Click
        Me.fontDialog1.Font = Me.FooterFont
        If Me.fontDialog1.ShowDialog = DialogResult.OK Then
            Me.FooterFont = Me.fontDialog1.Font
        End If
    End Sub
    Private Sub btnHeading_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHeading.Click
        Me.fontDialog1.Font = Me.HeadingsFont
        If Me.fontDialog1.ShowDialog = DialogResult.OK Then
            Me.HeadingsFont = Me.fontDialog1.Font
        End If
    End Sub
    Private Sub btnAppointments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAppointments.Click
        Me.fontDialog1.Font = Me.AppointmentsFont
        If Me.fontDialog1.ShowDialog = DialogResult.OK Then
            Me.AppointmentsFont = Me.fontDialog1.Font
        End If
    End Sub
    Private Sub PageSetup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These go through the properties, not the fields, so the display boxes are filled as
        ' well.
        Me.HeaderFont = Me.schedulePrintDocument.HeaderFont
        Me.FooterFont = Me.schedulePrintDocument.FooterFont
        Me.HeadingsFont = Me.schedulePrintDocument.DateHeadingsFont
        Select Case Me.currentView
            Case Janus.Windows.Schedule.ScheduleView.Month
                Me.cmbLayout.Enabled = True
                Me.chbDayViewPrintMode.Enabled = False
                Me.chbCompress.Enabled = True
                ' Only month view loads or saves the weekend compression setting.
                Me.chbCompress.Checked = Me.schedulePrintDocument.CompressWeekEnds
                Me.AppointmentsFont = Me.schedulePrintDocument.MonthFont
            Case Janus.Windows.Schedule.ScheduleView.Week
                Me.chbDayViewPrintMode.Enabled = False
                Me.cmbLayout.Enabled = True
                Me.AppointmentsFont = Me.schedulePrintDocument.WeekFont
            Case Else
                Me.AppointmentsFont = Me.schedulePrintDocument.DayFont
                Me.chbDayViewPrintMode.Enabled = True
                ' Setting Checked here can raise CheckStateChanged, which writes the same mode
                ' back to the document and redraws the preview.
                If Me.schedulePrintDocument.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.PageBreakMode Then
                    Me.chbDayViewPrintMode.Checked = True
                Else
                    Me.chbDayViewPrintMode.Checked = False
                End If
                Me.lblStartTime.Enabled = True
                Me.lblEndTime.Enabled = True
                Me.clcStartTime.Enabled = True
                Me.clcEndTime.Enabled = True
                ' The time controls hold a full DateTime, so the stored time of day is anchored to
                ' today's date. OK keeps only TimeOfDay: a StartTime of 8:30 becomes today 08:30
                ' and is read back as 08:30.
                Me.clcStartTime.Value = System.DateTime.Today.Date.Add(Me.schedulePrintDocument.StartTime)
                Me.clcEndTime.Value = System.DateTime.Today.Date.Add(Me.schedulePrintDocument.EndTime)
        End Select
        ' cmbLayout is enabled only for month and week, so day view leaves LayoutPages untouched
        ' and shows no layout choice.
        If Me.cmbLayout.Enabled Then
            Me.lblLayout.Enabled = True
            If Me.schedulePrintDocument.LayoutPages = Janus.Windows.Schedule.LayoutPages.OnePage Then
                ' Setting SelectedIndex raises SelectedIndexChanged, which already updates the
                ' preview.
                Me.cmbLayout.SelectedIndex = 0
            Else
                Me.cmbLayout.SelectedIndex = 1
            End If
        End If
        ' Needed for day view, where the layout combo is never set and so never triggers a preview
        ' update.
        SetPreviewImage()
        ' Appends the view name to the label's designer text instead of replacing it.
        Me.lblCurrentView.Text &= Me.currentView.ToString
        Me.txtLeftHeader.Text = Me.schedulePrintDocument.HeaderLeft
        Me.txtCenterHeader.Text = Me.schedulePrintDocument.HeaderCenter
        Me.txtRightHeader.Text = Me.schedulePrintDocument.HeaderRight
        Me.txtLeftFooter.Text = Me.schedulePrintDocument.FooterLeft
        Me.txtCenterFooter.Text = Me.schedulePrintDocument.FooterCenter
        Me.txtRightFooter.Text = Me.schedulePrintDocument.FooterRight
        Me.chbShading.Checked = Me.schedulePrintDocument.GrayShading
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.schedulePrintDocument.HeaderFont = Me.HeaderFont
        Me.schedulePrintDocument.FooterFont = Me.FooterFont
        Me.schedulePrintDocument.DateHeadingsFont = Me.HeadingsFont
        ' Only the font and options of the current view are written back. The fonts of the other
        ' views in the document keep their values.
        Select Case Me.currentView
            Case Janus.Windows.Schedule.ScheduleView.Month
                Me.schedulePrintDocument.CompressWeekEnds = Me.chbCompress.Checked
                Me.schedulePrintDocument.MonthFont = Me.AppointmentsFont
            Case Janus.Windows.Schedule.ScheduleView.Week
                Me.schedulePrintDocument.WeekFont = Me.AppointmentsFont
            Case Else
                Me.schedulePrintDocument.DayFont = Me.AppointmentsFont
                Me.schedulePrintDocument.StartTime = Me.clcStartTime.Value.TimeOfDay
                Me.schedulePrintDocument.EndTime = Me.clcEndTime.Value.TimeOfDay
                ' Writes again what the checkbox handler has already set, so the mode matches the
                ' box even if that handler did not run.
                If Me.chbDayViewPrintMode.Checked = True Then
                    Me.schedulePrintDocument.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.PageBreakMode
                Else
                    Me.schedulePrintDocument.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.ContinuousMode
                End If
        End Select
        If Me.cmbLayout.Enabled Then
            ' Index 0 means one page. Any other index, including -1, saves TwoPages.
            If Me.cmbLayout.SelectedIndex = 0 Then
                Me.schedulePrintDocument.LayoutPages = Janus.Windows.Schedule.LayoutPages.OnePage
            Else
                Me.schedulePrintDocument.LayoutPages = Janus.Windows.Schedule.LayoutPages.TwoPages
            End If
        End If
        Me.schedulePrintDocument.HeaderLeft = Me.txtLeftHeader.Text
        Me.schedulePrintDocument.HeaderCenter = Me.txtCenterHeader.Text
        Me.schedulePrintDocument.HeaderRight = Me.txtRightHeader.Text
        Me.schedulePrintDocument.FooterLeft = Me.txtLeftFooter.Text
        Me.schedulePrintDocument.FooterCenter = Me.txtCenterFooter.Text
        Me.schedulePrintDocument.FooterRight = Me.txtRightFooter.Text
        Me.schedulePrintDocument.GrayShading = Me.chbShading.Checked
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    Private Sub cmbLayout_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLayout.SelectedIndexChanged
        SetPreviewImage()
    End Sub
    Private Sub btnPaper_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPaper.Click
        ' The standard page setup dialog edits the document's own page settings directly, so paper
        ' changes apply even if this form is later cancelled.
        Me.pageSetupDialog1.Document = Me.schedulePrintDocument
        Me.pageSetupDialog1.ShowDialog()
    End Sub
    Private Sub chbDayViewPrintMode_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chbDayViewPrintMode.CheckStateChanged
        ' Writes the mode into the document at once because SetPreviewImage reads the day print
        ' mode from the document, not from this checkbox.
        If Me.chbDayViewPrintMode.Checked Then
            Me.schedulePrintDocument.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.PageBreakMode
        Else
            Me.schedulePrintDocument.DayViewPrintMode = Janus.Windows.Schedule.DayViewPrintMode.ContinuousMode
        End If
        Me.SetPreviewImage()
    End Sub
End Class
