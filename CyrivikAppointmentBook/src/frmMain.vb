' Main window of the appointment book: it keeps the catalog button bar, the catalog tree and the
' right-hand view panel in step with one selected catalog. A change of selection from the button
' bar or the tree sets SelectedCatalog. That asks App.DataManager for a view, and the view is
' installed through ActiveView. OnActiveViewChanged then reshapes the toolbar, the combos and the
' status bar to fit that view. Toolbar buttons and menus act on the active view or its grid
' handler, so most handlers expect a view to be present.
Imports System.IO

Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Constructor "

    ''' <summary>
    ''' Setup order matters here: App.InitializeApp runs before InitializeComponent, and
    ''' SetButtonBarCatalogs needs bbarMain, so it must follow InitializeComponent. The tree is
    ''' filled after the form is shown. Assigning SelectedCatalog last creates and installs the
    ''' first view. The splash stays up until all of this has finished.
    ''' </summary>
    Sub New()
        MyBase.New()

        ' Reading the CustomerName setting is a probe only; if the configuration cannot be read,
        ' the error box is shown and End stops the process before any form or data is set up.
        Try
            Dim Customer As String = Configuration.ConfigurationSettings.AppSettings("CustomerName")
        Catch
            MessageBox.Show("Couldn't load configuration settings. Exiting.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End Try

        ' The About form doubles as a splash screen, with its close button hidden; mnuAbout_Click
        ' shows the same form modally with the button visible.
        Dim sd As frmAbout = New frmAbout
        sd.Show()
        sd.btnClose.Visible = False
        ' Update paints the splash synchronously, so it appears before the slow setup below runs.
        sd.Update()

        ' Set up the application and load data
        App.InitializeApp(Me)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' add additional initialization after the InitializeComponent() call.
        SetButtonBarCatalogs()

        ' show the Form
        Me.Show()

        ' Set up the TreeView
        FillTreeView()

        SelectedCatalog = App.RootCatalog

        sd.Close()
        sd.Dispose()

    End Sub

#End Region

#Region " Constant Declarations "

    'Icon indices
    Public Const siAppointmentBook As Integer = 0
    ''' <summary>
    ''' Indices into the small icon set; the siLarge constants below index a separate list, so the
    ''' same kind of item has a different number in each, e.g. siCustomer is 2 but siLargeCustomer
    ''' is 1.
    ''' </summary>
    Public Const siFolder As Integer = 7
    Public Const siCustomer As Integer = 2
    Public Const siSupplier As Integer = 3
    Public Const siEmployee As Integer = 4
    Public Const siProduct As Integer = 5
    Public Const siOrder As Integer = 6
    Public Const siEdit As Integer = 9
    Public Const siSchedule As Integer = 8
    Public Const siTimeline As Integer = 17
    Public Const siService As Integer = 20
    Public Const siSale As Integer = 21
    Public Const siReport As Integer = 22

    ''' <summary>
    ''' Indices into the large icon set, matched by name to the small-icon constants above.
    ''' </summary>
    Public Const siLargeAppointmentBook As Integer = 0
    Public Const siLargeCustomer As Integer = 1
    Public Const siLargeSupplier As Integer = 2
    Public Const siLargeEmployee As Integer = 3
    Public Const siLargeProduct As Integer = 4
    Public Const siLargeOrder As Integer = 5
    Public Const siLargeSchedule As Integer = 6
    Public Const siLargeTimeLine As Integer = 7
    Public Const siLargeService As Integer = 9
    Public Const siLargeSale As Integer = 11
    Public Const siLargeReport As Integer = 12

#End Region

    Friend FormHelp As System.Windows.Forms.Help

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region " GUI Catalog Handling "

    ' code to set the tag into the Catalogs into the buttonbar items
    Private Sub SetButtonBarCatalogs()
        SetButtonBarCatalogs(App.RootCatalog)
    End Sub

    ''' <summary>
    ''' Walks the catalog tree depth-first and stores each CatalogNode in the Tag of the button bar
    ''' item whose Key equals the catalog's Key. A catalog with no matching item is skipped, but its
    ''' children are still visited. bbarMain_ItemSelected later reads these tags back.
    ''' </summary>
    Private Sub SetButtonBarCatalogs(ByVal parentNode As CatalogNode)
        Dim bbi As Janus.Windows.ButtonBar.ButtonBarItem = FindButtonBarItem(parentNode.Key)
        If Not bbi Is Nothing Then bbi.Tag = parentNode
        Dim childNode As CatalogNode
        For Each childNode In parentNode.Catalogs
            SetButtonBarCatalogs(childNode)
        Next
    End Sub

    ''' <summary>
    ''' Linear scan over every group and item; the first item with an equal Key wins, and Nothing is
    ''' returned when no item matches.
    ''' </summary>
    Private Function FindButtonBarItem(ByVal key As String) As Janus.Windows.ButtonBar.ButtonBarItem
        Dim bbg As Janus.Windows.ButtonBar.ButtonBarGroup
        Dim bbi As Janus.Windows.ButtonBar.ButtonBarItem
        For Each bbg In bbarMain.Groups
            For Each bbi In bbg.Items
                If bbi.Key = key Then
                    Return bbi
                End If
            Next
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The tree is rebuilt from scratch, so App.RootCatalog becomes the single top-level node and
    ''' everything else hangs under it.
    ''' </summary>
    Private Sub FillTreeView()
        tvwCatalogs.Nodes.Clear()
        LoadCatalogNode(tvwCatalogs.Nodes, App.RootCatalog)
        tvwCatalogs.ExpandAll()
    End Sub

    ''' <summary>
    ''' The subtree is built fully before the node is attached to parentNodes, so each branch is
    ''' added to the tree in one step. The catalog's ImageIndex serves for both the normal and the
    ''' selected image, and Tag holds the catalog so FindNode and AfterSelect can map back to it.
    ''' </summary>
    Private Sub LoadCatalogNode(ByVal parentNodes As TreeNodeCollection, ByVal catalog As CatalogNode)
        Dim NewNode As New TreeNode(catalog.Name, catalog.ImageIndex, catalog.ImageIndex)
        NewNode.Tag = catalog
        Dim childCatalog As CatalogNode
        For Each childCatalog In catalog.Catalogs
            LoadCatalogNode(NewNode.Nodes, childCatalog)
        Next
        parentNodes.Add(NewNode)
    End Sub

    Private Sub OnSelectedCatalogChanged()
        If mSelectedCatalog Is Nothing Then
            ' The user may have just removed the current catalog.
            ' Do nothing.
            ' The selection will change again when a valid catalog
            ' is selected.
        Else
            ' Syncing both controls re-raises their selection events, which set SelectedCatalog to
            ' this same object; the reference check in the SelectedCatalog setter turns that into
            ' a no-op and stops the loop.
            bbarMain.Update()
            SelectCatalogInButtonBar(mSelectedCatalog)
            SelectCatalogInTreeView(mSelectedCatalog)
            lblCatalogImage.ImageIndex = mSelectedCatalog.ImageIndex
            lblCatalogName.Text = mSelectedCatalog.Name
            ' A fresh view is created for each catalog change; the ActiveView setter saves and
            ' disposes the previous one.
            ActiveView = App.DataManager.CreateView(mSelectedCatalog.CatalogType)
        End If
    End Sub

    Private Sub SelectCatalogInTreeView(ByVal catalog As CatalogNode)
        tvwCatalogs.SelectedNode = FindNode(tvwCatalogs.Nodes, catalog)
    End Sub

    ''' <summary>
    ''' Depth-first, pre-order search that matches by reference on the node Tag; it returns Nothing
    ''' when no node carries this catalog.
    ''' </summary>
    Private Function FindNode(ByVal nodes As TreeNodeCollection, ByVal catalog As CatalogNode)
        For Each node As TreeNode In nodes
            If node.Tag Is catalog Then
                Return node
            End If
            Dim childNode As TreeNode = FindNode(node.Nodes, catalog)
            If Not childNode Is Nothing Then
                Return childNode
            End If
        Next
        Return Nothing
    End Function

    Private Sub SelectCatalogInButtonBar(ByVal catalog As CatalogNode)
        Try
            ' A catalog without a button bar item sets SelectedItem to Nothing; any exception from
            ' the control is shown as a warning instead of being thrown.
            bbarMain.SelectedItem = FindButtonBarItem(catalog.Key)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private mActiveView As IView
    ''' <summary>
    ''' Switching views saves the outgoing view's data with UpdateData, then swaps the controls in
    ''' panRight. OnActiveViewChanged runs even when the same view is assigned again, so
    ''' re-assigning the view refreshes the toolbar.
    ''' </summary>
    Public Property ActiveView() As IView
        Get
            Return mActiveView
        End Get
        Set(ByVal Value As IView)
            If mActiveView Is Value Then
                ' Same view do nothing
            Else
                If Not mActiveView Is Nothing Then
                    mActiveView.UpdateData()
                End If
                ' Focus moves onto the panel first, so no control that is about to be removed and
                ' disposed still holds it.
                Me.ActiveControl = panRight
                panRight.Controls.Clear()
                If Not mActiveView Is Nothing Then
                    ' The old view's control is disposed only after it has left panRight.
                    mActiveView.ViewControl.Dispose()
                End If
                mActiveView = Value
                If Not mActiveView Is Nothing Then
                    mActiveView.ViewControl.Dock = DockStyle.Fill
                    panRight.Controls.Add(mActiveView.ViewControl)
                    ' Focus is handed to the new view's control, so keyboard input goes straight
                    ' to it.
                    Me.ActiveControl = ActiveView.ViewControl
                End If
            End If
            OnActiveViewChanged()
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the toolbar from the active view's capabilities. It sets the views list, the
    ''' New/Edit/Print buttons and the Day/Week/WorkWeek/Month/MultiOwner group, which appears only
    ''' for schedule and timeline views. Product and Service catalogs turn New into a drop-down with
    ''' a form-choice menu. The combo placement is done last because it depends on which toolbar
    ''' buttons ended up visible.
    ''' </summary>
    Private Sub OnActiveViewChanged()
        Dim ViewsVisible As Boolean
        Dim OwnersVisible As Boolean
        If Not mActiveView Is Nothing Then
            If mActiveView.HasDefinedViews Then
                cboViews.Items.Clear()
                Dim views() As String = mActiveView.DefinedViews
                Dim i As Integer
                For i = 0 To views.Length - 1
                    cboViews.Items.Add(views(i))
                Next
                ' The combo is filled before its selection is set, so CurrentView can be matched
                ' against the loaded items.
                cboViews.SelectedItem = mActiveView.CurrentView
                ViewsVisible = True
            Else
                cboViews.Items.Clear()
                ViewsVisible = False
            End If
            If mActiveView.CanAdd Then
                tbtnNew.Enabled = True
                If SelectedCatalog.CatalogType = CatalogType.Product Then
                    tbtnNew.Style = ToolBarButtonStyle.DropDownButton
                    tbtnNew.DropDownMenu = ctmProductFormSelect
                    tbtnNew.Text = "New"
                    tbtnNew.ImageIndex = SelectedCatalog.ImageIndex
                ElseIf SelectedCatalog.CatalogType = CatalogType.Service Then
                    tbtnNew.Style = ToolBarButtonStyle.DropDownButton
                    tbtnNew.DropDownMenu = ctmServiceFormSelect
                    tbtnNew.Text = "New"
                    tbtnNew.ImageIndex = SelectedCatalog.ImageIndex
                Else
                    tbtnNew.Style = ToolBarButtonStyle.PushButton
                    tbtnNew.Text = "New..."
                    tbtnNew.ImageIndex = SelectedCatalog.ImageIndex
                End If
            Else
                tbtnNew.Enabled = False
            End If
            If mActiveView.CanEdit Then
                tbtnEdit.Enabled = True
            Else
                tbtnEdit.Enabled = False
            End If
            If mActiveView.CanPrint Then
                tbtnPrint.Visible = True
                tbtnPrintPreview.Visible = True
                tbtnSep2.Visible = True
            Else
                tbtnPrint.Visible = False
                tbtnPrintPreview.Visible = False
                tbtnSep2.Visible = False
            End If
            ' Schedule and timeline views enable Edit here whatever CanEdit returned above; only
            ' the schedule view gets WorkWeek, MultiOwner and the employee combo.
            If mActiveView.ViewType = ViewType.Schedule OrElse mActiveView.ViewType = ViewType.TimeLine Then
                tbtnEdit.Enabled = True
                tbtnDay.Visible = True
                tbtnMonth.Visible = True
                tbtnWeek.Visible = True
                If mActiveView.ViewType = ViewType.Schedule Then
                    tbtnSep3.Visible = True
                    tbtnWorkWeek.Visible = True
                    tbtnMultiOwner.Visible = True
                    ' The MultiOwner button mirrors the schedule control's current state, and the
                    ' employee combo is usable only while multi-owner display is off.
                    tbtnMultiOwner.Pushed = CType(mActiveView.JanusControl, Janus.Windows.Schedule.Schedule).MultiOwner
                    LoadEmployeesCombo(CType(mActiveView, ScheduleView))
                    jsmcEmployeeID.Enabled = Not tbtnMultiOwner.Pushed
                    tbtnSep4.Visible = True
                    OwnersVisible = True
                Else
                    tbtnWorkWeek.Visible = False
                    tbtnMultiOwner.Visible = False
                    tbtnSep4.Visible = False
                End If
            ElseIf mActiveView.ViewType = ViewType.Reports Then
                tbtnMultiOwner.Visible = False
                tbtnDay.Visible = False
                tbtnMonth.Visible = False
                tbtnWeek.Visible = False
                tbtnWorkWeek.Visible = False
                tbtnSep3.Visible = False
                tbtnSep4.Visible = False
            Else
                tbtnMultiOwner.Visible = False
                tbtnDay.Visible = False
                tbtnMonth.Visible = False
                tbtnWeek.Visible = False
                tbtnWorkWeek.Visible = False
                tbtnSep3.Visible = False
                tbtnSep4.Visible = False
            End If
            SelectViewButton()
            DisplayStatusBar()
        Else
            cboViews.Items.Clear()
            ViewsVisible = False
            tbtnDay.Visible = False
            tbtnMonth.Visible = False
            tbtnWeek.Visible = False
            tbtnWorkWeek.Visible = False
            tbtnSep3.Visible = False
        End If
        ' Set the visibility of the Current Views section
        SetViewVisible(ViewsVisible)
        SetEmployeesVisible(OwnersVisible)
    End Sub

    ''' <summary>
    ''' Builds the employee picker from the view's owners table. The first entry, "(All)", carries
    ''' Nothing as its value, which jsmcEmployeeID_ValueChanged maps to no current owner. Inactive
    ''' employees are left out.
    ''' </summary>
    Private Sub LoadEmployeesCombo(ByVal view As ScheduleView)
        Dim al As New ArrayList
        ' fill the combobox with contents from Table

        Dim table As AppointmentBook.EmployeeListDataTable = CType(view.GetOwnersTable, AppointmentBook.EmployeeListDataTable)
        Dim row As AppointmentBook.EmployeeListRow
        al.Add(New NamedObject(Nothing, "(All)"))
        For Each row In table.Rows
            If row.Inactive Then Continue For ' the schedule has no owner for an inactive employee
            ' get the image from the database.. create the image object, an entry to the arraylist and add it to
            ' the combobox...
            Try
                If Not IsDBNull(row.Photo) Then
                    ' Reading Photo on a typed row whose value is null throws, so the Catch below
                    ' adds the employee without a picture.
                    al.Add(New NamedObject(row.EmployeeID, row.Name, row.Photo))
                End If
            Catch
                al.Add(New NamedObject(row.EmployeeID, row.Name))
            End Try
        Next
        ' Replacing DataSource rebuilds the list; the value is set afterwards so it can be matched
        ' against the new entries.
        jsmcEmployeeID.DataSource = al

        ' The combo shows the schedule's current owner. Its ValueChanged handler then writes that
        ' same owner back to the schedule.
        If view.ScheduleControl.CurrentOwner Is Nothing Then
            jsmcEmployeeID.Value = Nothing
        Else
            jsmcEmployeeID.Value = view.ScheduleControl.CurrentOwner.Value
        End If

    End Sub

    ''' <summary>
    ''' Scans the toolbar from its last button backwards to find the rightmost visible one, then
    ''' puts the label 4 pixels to its right and the combo 4 pixels past the label. For example, a
    ''' button ending at x=300 and a label 40 wide give label Left 304 and combo Left 348.
    ''' </summary>
    Private Sub SetViewVisible(ByVal visible As Boolean)
        lblView.Visible = visible
        cboViews.Visible = visible

        If visible Then
            Dim i As Integer
            For i = tbMain.Buttons.Count - 1 To 0 Step -1
                If tbMain.Buttons(i).Visible Then
                    lblView.Left = tbMain.Buttons(i).Rectangle.Right + 4
                    cboViews.Left = lblView.Left + lblView.Width + 4
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Uses the same placement rule as SetViewVisible, relative to the rightmost visible toolbar
    ''' button.
    ''' </summary>
    Private Sub SetEmployeesVisible(ByVal visible As Boolean)
        lblEmployee.Visible = visible
        jsmcEmployeeID.Visible = visible

        If visible Then
            Dim i As Integer
            For i = tbMain.Buttons.Count - 1 To 0 Step -1
                If tbMain.Buttons(i).Visible Then
                    lblEmployee.Left = tbMain.Buttons(i).Rectangle.Right + 4
                    jsmcEmployeeID.Left = lblEmployee.Left + lblEmployee.Width + 4
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows the grid's record count, e.g. "25 Records", only when the active view exposes a grid
    ''' handler; otherwise the panel is blanked.
    ''' </summary>
    Private Sub DisplayStatusBar()
        Dim hasData As Boolean

        Dim gh As GridEXHandler
        If mActiveView Is Nothing Then
            hasData = False
        Else
            gh = mActiveView.GetGridEXHandler
            If gh Is Nothing Then
                hasData = False
            Else
                hasData = True
            End If
        End If
        If hasData Then
            sbPanel1.Text = gh.RecordCount & " Records"
        Else
            sbPanel1.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Exactly one of the four period buttons ends up pushed for schedule and timeline views. For
    ''' any other view tb stays Nothing, as VB locals do by default, so all four are released.
    ''' </summary>
    Public Sub SelectViewButton()
        Dim tb As ToolBarButton
        If mActiveView Is Nothing Then
            tb = Nothing
        ElseIf mActiveView.ViewType = ViewType.Schedule Then
            tb = GetButtonToSelect(CType(mActiveView.JanusControl, Janus.Windows.Schedule.Schedule))
        ElseIf mActiveView.ViewType = ViewType.TimeLine Then
            tb = GetButtonToSelect(CType(mActiveView.JanusControl, Janus.Windows.TimeLine.TimeLine))
        End If
        tbtnDay.Pushed = tb Is tbtnDay
        tbtnWeek.Pushed = tb Is tbtnWeek
        tbtnWorkWeek.Pushed = tb Is tbtnWorkWeek
        tbtnMonth.Pushed = tb Is tbtnMonth
    End Sub

    ''' <summary>
    ''' Maps the schedule's current View to its toolbar button; a View value not listed falls
    ''' through and returns Nothing.
    ''' </summary>
    Private Function GetButtonToSelect(ByVal schedule As Janus.Windows.Schedule.Schedule) As ToolBarButton
        If schedule Is Nothing Then
            Return Nothing
        Else
            Select Case schedule.View
                Case Janus.Windows.Schedule.ScheduleView.Day
                    Return tbtnDay
                Case Janus.Windows.Schedule.ScheduleView.Month
                    Return tbtnMonth
                Case Janus.Windows.Schedule.ScheduleView.Week
                    Return tbtnWeek
                Case Janus.Windows.Schedule.ScheduleView.WorkWeek
                    Return tbtnWorkWeek
            End Select
        End If
    End Function

    ''' <summary>
    ''' Timelines have no work-week interval, so only Day, Week and Month map to buttons; any other
    ''' interval returns Nothing.
    ''' </summary>
    Private Function GetButtonToSelect(ByVal timeline As Janus.Windows.TimeLine.TimeLine) As ToolBarButton
        If timeline Is Nothing Then
            Return Nothing
        Else
            Select Case timeline.Interval
                Case Janus.Windows.TimeLine.TimeLineInterval.Day
                    Return tbtnDay
                Case Janus.Windows.TimeLine.TimeLineInterval.Month
                    Return tbtnMonth
                Case Janus.Windows.TimeLine.TimeLineInterval.Week
                    Return tbtnWeek
            End Select
        End If
    End Function

    Private mSelectedCatalog As CatalogNode
    ''' <summary>
    ''' The reference check makes re-assigning the same catalog a no-op; this is what ends the
    ''' feedback between the button bar, the tree and OnSelectedCatalogChanged.
    ''' </summary>
    Public Property SelectedCatalog() As CatalogNode
        Get
            Return mSelectedCatalog
        End Get
        Set(ByVal Value As CatalogNode)
            If Value Is mSelectedCatalog Then
                ' Same item do nothing
            Else
                mSelectedCatalog = Value
                OnSelectedCatalogChanged()
            End If
        End Set
    End Property

    Private Sub bbarMain_ItemSelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles bbarMain.ItemSelected
        If bbarMain.SelectedItem Is Nothing Then ' nothing selected
        Else
            ' The Tag was stored by SetButtonBarCatalogs. An item without a catalog yields
            ' Nothing, which OnSelectedCatalogChanged ignores.
            SelectedCatalog = CType(bbarMain.SelectedItem.Tag, CatalogNode)
        End If
    End Sub

    Private Sub tvwCatalogs_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvwCatalogs.AfterSelect
        SelectedCatalog = CType(e.Node.Tag, CatalogNode)
    End Sub

#End Region

#Region " GUI Toolbar Handling "

    ''' <summary>
    ''' Dispatches on the button's Tag string. Each period change is followed by SelectViewButton,
    ''' so the pushed state matches the control's actual view. WorkWeek is applied only to schedule
    ''' views.
    ''' </summary>
    Public Sub tbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbMain.ButtonClick
        Select Case CType(e.Button.Tag, String)
            Case "AddNew"
                mActiveView.AddNew()
            Case "Edit"
                If ActiveView.CanEdit Then
                    ActiveView.Edit()
                Else
                    ' Do nothing
                End If
            Case "Print"
                If ActiveView.CanPrint Then
                    Dim doc As Printing.PrintDocument = ActiveView.GetPrintDocument
                    doc.Print()
                End If
            Case "PrintPreview"
                If ActiveView.CanPrint Then
                    Dim doc As Printing.PrintDocument = ActiveView.GetPrintDocument
                    Dim frm As New frmPrintPreview
                    frm.Show(doc)
                End If
            Case "Day"
                If TypeOf ActiveView Is ScheduleView Then
                    CType(ActiveView, ScheduleView).ScheduleControl.View = Janus.Windows.Schedule.ScheduleView.Day
                ElseIf TypeOf ActiveView Is TimeLineView Then
                    CType(ActiveView, TimeLineView).TimeLineControl.Interval = Janus.Windows.TimeLine.TimeLineInterval.Day
                Else
                    ' Do nothing
                End If
                SelectViewButton()
            Case "WorkWeek"
                If TypeOf ActiveView Is ScheduleView Then
                    CType(ActiveView, ScheduleView).ScheduleControl.View = Janus.Windows.Schedule.ScheduleView.WorkWeek
                Else
                    ' Do nothing
                End If
                SelectViewButton()
            Case "Week"
                If TypeOf ActiveView Is ScheduleView Then
                    CType(ActiveView, ScheduleView).ScheduleControl.View = Janus.Windows.Schedule.ScheduleView.Week
                ElseIf TypeOf ActiveView Is TimeLineView Then
                    CType(ActiveView, TimeLineView).TimeLineControl.Interval = Janus.Windows.TimeLine.TimeLineInterval.Week
                Else
                    ' Do nothing
                End If
                SelectViewButton()
            Case "Month"
                If TypeOf ActiveView Is ScheduleView Then
                    CType(ActiveView, ScheduleView).ScheduleControl.View = Janus.Windows.Schedule.ScheduleView.Month
                ElseIf TypeOf ActiveView Is TimeLineView Then
                    CType(ActiveView, TimeLineView).TimeLineControl.Interval = Janus.Windows.TimeLine.TimeLineInterval.Month
                Else
                    ' Do nothing
                End If
                SelectViewButton()
            Case "MultiOwner"
                If TypeOf ActiveView Is ScheduleView Then
                    ' Multi-owner mode follows the toggle button's pushed state, and the
                    ' single-owner combo is disabled while it is on.
                    CType(ActiveView, ScheduleView).ScheduleControl.MultiOwner = tbtnMultiOwner.Pushed
                    jsmcEmployeeID.Enabled = Not tbtnMultiOwner.Pushed
                Else
                    ' Do nothing
                End If
        End Select
    End Sub

#End Region

#Region " GUI Menu Handling "

    ''' <summary>
    ''' Menu items are enabled from the active view's capabilities each time the File menu opens.
    ''' </summary>
    Private Sub mnuFile_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFile.Popup
        mnuOpenSelected.Enabled = ActiveView.CanEdit
        mnuPrint.Enabled = ActiveView.CanPrint
        mnuPrintPreview.Enabled = ActiveView.CanPrint
    End Sub

    ''' <summary>
    ''' Menu state is computed fresh on each popup. AndAlso keeps gh from being dereferenced when
    ''' the view has no grid handler. The Expand/Collapse wording and availability depend on whether
    ''' the grid is in table view (groups) or card view.
    ''' </summary>
    Private Sub mnuView_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuView.Popup
        Dim hasData As Boolean
        Dim gh As GridEXHandler
        If mActiveView Is Nothing Then
            hasData = False
        Else
            gh = mActiveView.GetGridEXHandler
            If gh Is Nothing Then
                hasData = False
            Else
                hasData = True
            End If
        End If

        mnuShowFields.Enabled = hasData AndAlso gh.GridEX.RootTable.CellLayoutMode = Janus.Windows.GridEX.CellLayoutMode.Standard
        mnuSort.Enabled = hasData
        mnuGroupBy.Enabled = hasData AndAlso gh.GridEX.View = Janus.Windows.GridEX.View.TableView
        mnuFormatView.Enabled = hasData
        mnuAutomaticFormatting.Enabled = hasData
        If hasData Then
            If gh.GridEX.View = Janus.Windows.GridEX.View.TableView Then
                mnuExpandCollapse.Text = "Expand/Collapse Groups..."
                mnuExpandCollapse.Enabled = gh.GridEX.RootTable.Groups.Count > 0
            Else
                mnuExpandCollapse.Text = "Expand/Collapse Cards..."
                mnuExpandCollapse.Enabled = gh.GridEX.ExpandableCards
            End If
        End If
        mnuViewSummary.Enabled = hasData
        mnuExplorerBarVisibility.Checked = bbarMain.Visible
        mnuFoldersListVisibility.Checked = tvwCatalogs.Visible
        mnuGroupByboxVisibility.Enabled = hasData AndAlso gh.GridEX.View = Janus.Windows.GridEX.View.TableView
        mnuGroupByboxVisibility.Checked = hasData AndAlso gh.GridEX.View = Janus.Windows.GridEX.View.TableView AndAlso gh.GridEX.GroupByBoxVisible
        ' When there is no data, the If block above leaves this item untouched, so it is forced
        ' off here instead of keeping its previous state.
        mnuExpandCollapse.Enabled = hasData AndAlso mnuExpandCollapse.Enabled
    End Sub

    Private Sub mnuExplorerBarVisibility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExplorerBarVisibility.Click
        ' Checked still reflects the state set when the menu opened, so inverting it toggles the
        ' bar; the splitter follows the bar's visibility.
        bbarMain.Visible = Not mnuExplorerBarVisibility.Checked
        sptButtonBar.Visible = bbarMain.Visible
    End Sub

    Private Sub mnuFoldersListVisibility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFoldersListVisibility.Click
        ' Removing the nodes while toggling visibility avoids a crash
        Dim node As TreeNode = tvwCatalogs.Nodes(0)
        tvwCatalogs.Nodes.Clear()
        sptTreeView.Visible = Not mnuFoldersListVisibility.Checked
        tvwCatalogs.Visible = Not mnuFoldersListVisibility.Checked
        tvwCatalogs.Nodes.Add(node)
    End Sub

    Private Sub mnuGroupByboxVisibility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupByboxVisibility.Click
        ' Toggles the group-by box by inverting the check state set in mnuView_Popup.
        mActiveView.GetGridEXHandler.GridEX.GroupByBoxVisible = Not mnuGroupByboxVisibility.Checked
    End Sub

    Private Sub mnuShowFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShowFields.Click
        mActiveView.GetGridEXHandler.ShowFields()
    End Sub
    Private Sub mnuSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSort.Click
        mActiveView.GetGridEXHandler.ShowSort()
    End Sub
    Private Sub mnuGroupBy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGroupBy.Click
        mActiveView.GetGridEXHandler.ShowGroupBy()
    End Sub
    Private Sub mnuFormatView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFormatView.Click
        mActiveView.GetGridEXHandler.ShowFormatView()
    End Sub

    Private Sub mnuExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpand.Click
        mActiveView.GetGridEXHandler.GridEX.ExpandGroups()
    End Sub
    Private Sub mnuCollapse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCollapse.Click
        mActiveView.GetGridEXHandler.GridEX.CollapseGroups()
    End Sub

    Private Sub mnuViewSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuViewSummary.Click
        mActiveView.GetGridEXHandler.ShowViewSummary()
    End Sub

    Private Sub mnuAutomaticFormatting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAutomaticFormatting.Click
        mActiveView.GetGridEXHandler.ShowFormatConditions()
    End Sub

    Private Sub cboViews_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboViews.SelectedIndexChanged
        ' SelectedIndex is -1 while the combo is being cleared or refilled, so those changes do
        ' not reach the view.
        If cboViews.SelectedIndex <> -1 Then
            If Not mActiveView Is Nothing Then
                mActiveView.CurrentView = CStr(cboViews.SelectedItem)
            End If
        End If
    End Sub

    Private Sub jsmcEmployeeID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsmcEmployeeID.ValueChanged
        If Not mActiveView Is Nothing AndAlso mActiveView.ViewType = ViewType.Schedule Then
            Dim schedule As Janus.Windows.Schedule.Schedule = CType(mActiveView.JanusControl, Janus.Windows.Schedule.Schedule)
            If jsmcEmployeeID.Value Is Nothing Then
                schedule.CurrentOwner = Nothing
            Else
                ' The combo value is an EmployeeID and is used as the key into the schedule's
                ' Owners collection; Nothing from the "(All)" entry clears the current owner.
                schedule.CurrentOwner = schedule.Owners(jsmcEmployeeID.Value)
            End If
        End If
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Dim f As frmAbout = New frmAbout
        f.btnClose.Visible = True
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub MenuHelpTopics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpTopics.Click
        ' The help file is looked up in the folder that holds the running executable.
        Dim di As IO.DirectoryInfo = New IO.DirectoryInfo(Application.ExecutablePath).Parent
        Dim File As String = IO.Path.Combine(di.FullName, "ApptBook.chm")
        Help.ShowHelp(Me, File)
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Like leaving a view, leaving the program saves the active view's pending edits.
        ActiveView.UpdateData()
        ' Close is followed by Application.Exit, so the message loop ends as well as this form.
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub mnuNewCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewCustomer.Click
        ' Each New menu item calls the matching DataManager editor with Nothing in place of an
        ' existing record.
        App.DataManager.EditCustomer(Nothing)
    End Sub

    Private Sub mnuNewEmployee_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewEmployee.Click
        App.DataManager.EditEmployee(Nothing)
    End Sub

    Private Sub mnuNewSupplier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewSupplier.Click
        App.DataManager.EditSupplier(Nothing)
    End Sub

    Private Sub mnuNewService_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewService.Click
        App.DataManager.EditService(Nothing)
    End Sub

    Private Sub mnuNewProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewProduct.Click
        App.DataManager.EditProduct(Nothing)
    End Sub

    Private Sub mnuOpenSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSelected.Click
        If ActiveView.CanEdit Then
            ActiveView.Edit()
        Else
            ' Do nothing
        End If
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        If ActiveView.CanPrint Then
            Dim doc As Printing.PrintDocument = ActiveView.GetPrintDocument
            doc.Print()
        End If
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        If ActiveView.CanPrint Then
            Dim doc As Printing.PrintDocument = ActiveView.GetPrintDocument
            Dim frm As New frmPrintPreview
            frm.Show(doc)
        End If
    End Sub

    ''' <summary>
    ''' Serves both the product and the service new-item menu entries by delegating to the active
    ''' view's AddNew.
    ''' </summary>
    Private Sub mnuNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewProductItem.Click, mnuNewServiceItem.Click
        mActiveView.AddNew()
    End Sub

    Private Sub mnuNewProductItemCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewProductItemCategory.Click
        Dim frm As New frmProductCategories
        ' The DataView wraps the dataset table before it is filled; a DataView tracks its table,
        ' so the rows loaded on the next line appear in the dialog.
        frm.Data = New DataView(dsAppointmentBook.ProductCategories)
        App.DataManager.FillProductCategories(dsAppointmentBook)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub mnuNewServiceItemCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewServiceItemCategory.Click
        Dim frm As New frmServiceCategories
        ' Same pattern as product categories: the view is wrapped first, then the service
        ' categories are loaded into the shared dataset before the dialog opens.
        frm.Data = New DataView(dsAppointmentBook.ServiceCategories)
        App.DataManager.FillServiceCategories(dsAppointmentBook)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

#End Region

End Class
