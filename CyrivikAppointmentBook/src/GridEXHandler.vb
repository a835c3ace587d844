Imports GX = Janus.Windows.GridEX

''' <summary>
''' The grid views' designer component: the status bar's record count and the View menu's
''' dialogs. Each dialog changes the handled grid's current layout; the view keeps the change
''' when it switches layouts (CurrentLayout.Update) and saves it with its layout file.
''' </summary>
Public Class GridEXHandler
    Inherits Component

    ''' <summary>
    ''' With WithEvents, the FormattingRow handler follows whichever grid the GridEX property
    ''' assigns. The dialogs and Summary use this field without a check for Nothing, so a grid must
    ''' be set before they run.
    ''' </summary>
    Private WithEvents mGridEX As GX.GridEX
    ''' <summary>
    ''' It starts at -1 so that the first formatted row counts as a change against any count of zero
    ''' or more. A freshly bound grid therefore refreshes the status bar once.
    ''' </summary>
    Private mShownCount As Integer = -1
    Private mRecordCount As Integer

    ''' <summary>
    ''' Entry 0 means "leave this color unset"; NewCondition compares against it. The other entries
    ''' go through Color.FromName, so each must be a known color name.
    ''' </summary>
    Private Shared ReadOnly ColorNames() As String = {"(None)", "Black", "White", "Red", "Green", "Blue", _
        "Yellow", "Orange", "Purple", "Gray", "Silver", "LightYellow", "LightGreen", "LightBlue", "Pink"}

    Public Sub New(ByVal container As IContainer)
        MyBase.New()
        ' Adding itself to the container lets the component be disposed along with the form's
        ' other components.
        container.Add(Me)
    End Sub

    Public Property GridEX() As GX.GridEX
        Get
            Return mGridEX
        End Get
        Set(ByVal Value As GX.GridEX)
            mGridEX = Value
        End Set
    End Property

    ' The designer stores a fixed number; once a grid is set, its live record count is returned.
    Public Property RecordCount() As Integer
        Get
            If mGridEX Is Nothing Then Return mRecordCount
            Return mGridEX.RecordCount
        End Get
        Set(ByVal Value As Integer)
            mRecordCount = Value
        End Set
    End Property

    ' The grid formats its rows again whenever its list changes. When the number of records has
    ' changed and this grid's view is the active one, the main window is given the same view
    ' again, which refreshes its status bar.
    Private Sub mGridEX_FormattingRow(ByVal sender As Object, ByVal e As GX.RowLoadEventArgs) Handles mGridEX.FormattingRow
        ' FormattingRow fires once for each row, so this check limits the refresh to once per
        ' change in the count instead of once per row.
        If mGridEX.RecordCount = mShownCount Then Return
        mShownCount = mGridEX.RecordCount
        ' Only the handler of the active view refreshes the status bar. Handlers of hidden views
        ' just record their new count.
        If App.MainForm IsNot Nothing AndAlso App.MainForm.ActiveView IsNot Nothing AndAlso App.MainForm.ActiveView.GetGridEXHandler Is Me Then
            ' BeginInvoke posts the reassignment to run after the current formatting pass has
            ' finished, instead of running it in the middle of that pass.
            App.MainForm.BeginInvoke(New MethodInvoker(Sub() App.MainForm.ActiveView = App.MainForm.ActiveView))
        End If
    End Sub

    Private ReadOnly Property Table() As GX.GridEXTable
        Get
            Return mGridEX.RootTable
        End Get
    End Property

    ' A column shown by its caption in lists and combos.
    Private Class ColumnItem
        Public Column As GX.GridEXColumn
        Public Sub New(ByVal column As GX.GridEXColumn)
            Me.Column = column
        End Sub
        Public Overrides Function ToString() As String
            Return Me.Column.Caption
        End Function
    End Class

    ' The columns in display order.
    Private Function OrderedColumns() As GX.GridEXColumn()
        Dim cols(Table.Columns.Count - 1) As GX.GridEXColumn
        Dim keys(cols.Length - 1) As Long
        Dim i As Integer
        For i = 0 To cols.Length - 1
            cols(i) = Table.Columns(i)
            ' The key orders columns by Position first and by collection index second. For
            ' example, Position 2 at index 5 gives 20005, and Position 2 at index 1 gives 20001,
            ' which sorts first. Equal positions therefore keep their collection order, as long as
            ' there are fewer than 10000 columns.
            keys(i) = CLng(cols(i).Position) * 10000 + i
        Next
        ' Sorting the keys also reorders cols in step, so cols comes back in display order.
        Array.Sort(keys, cols)
        Return cols
    End Function

    Private Function NewCondition(ByVal column As GX.GridEXColumn, ByVal op As GX.ConditionOperator, ByVal value As Object, _
                                 ByVal foreColor As String, ByVal backColor As String, ByVal bold As Boolean) As GX.GridEXFormatCondition
        Dim fc As New GX.GridEXFormatCondition(column, op, value)
        If foreColor <> ColorNames(0) Then fc.FormatStyle.ForeColor = Color.FromName(foreColor)
        If backColor <> ColorNames(0) Then fc.FormatStyle.BackColor = Color.FromName(backColor)
        If bold Then fc.FormatStyle.FontBold = GX.TriState.True
        Return fc
    End Function

#Region " Summary "

    Private Function KeysText(ByVal list As IList) As String
        Dim s As String = ""
        Dim k As Object
        For Each k In list
            ' k is Object, so Column and SortOrder are resolved late. Both GridEXSortKey and
            ' GridEXGroup entries work here, and any entry without a column is skipped.
            If Not k.Column Is Nothing Then s &= ", " & k.Column.Caption & " (" & k.SortOrder.ToString() & ")"
        Next
        If s = "" Then Return "(none)"
        ' Each piece starts with ", ", so dropping the first two characters removes the leading
        ' separator.
        Return s.Substring(2)
    End Function

    Private Function ConditionText(ByVal fc As GX.GridEXFormatCondition) As String
        Dim s As String = "(no column)"
        If Not fc.Column Is Nothing Then s = fc.Column.Caption
        ' Convert.ToString turns a Nothing value into an empty string, so a condition with no
        ' value still formats.
        s &= " " & fc.ConditionOperator.ToString() & " " & Convert.ToString(fc.Value1) & ":"
        ' An empty color means the color was left unset, which is what NewCondition does when
        ' "(None)" is chosen.
        If Not fc.FormatStyle.ForeColor.IsEmpty Then s &= " text " & fc.FormatStyle.ForeColor.Name
        If Not fc.FormatStyle.BackColor.IsEmpty Then s &= " back " & fc.FormatStyle.BackColor.Name
        If fc.FormatStyle.FontBold = GX.TriState.True Then s &= " bold"
        Return s
    End Function

    Private Function Summary() As String
        Dim s As String = ""
        Dim c As GX.GridEXColumn
        For Each c In OrderedColumns()
            If c.Visible Then s &= ", " & c.Caption
        Next
        If s <> "" Then s = s.Substring(2)
        s = "Fields: " & s & vbCrLf & vbCrLf & "Sort: " & KeysText(Table.SortKeys) & vbCrLf & vbCrLf _
            & "Group By: " & KeysText(Table.Groups) & vbCrLf & vbCrLf _
            & "Format: " & mGridEX.View.ToString() & ", grid lines " & mGridEX.GridLines.ToString() _
            & ", font " & mGridEX.Font.Name & " " & mGridEX.Font.SizeInPoints & "pt" & vbCrLf & vbCrLf _
            & "Automatic Formatting:"
        Dim fc As GX.GridEXFormatCondition
        For Each fc In Table.FormatConditions
            s &= vbCrLf & "  " & ConditionText(fc)
        Next
        If Table.FormatConditions.Count = 0 Then s &= " (none)"
        Return s
    End Function

#End Region

#Region " Dialogs "

    ' A fixed dialog with OK and Cancel (or only Close) at the bottom right.
    Private Function NewDialog(ByVal title As String, ByVal width As Integer, ByVal height As Integer, _
                               Optional ByVal withOK As Boolean = True) As Form
        Dim f As New Form
        f.Text = title
        f.Font = New Font("Tahoma", 8.25!)
        f.FormBorderStyle = FormBorderStyle.FixedDialog
        f.MaximizeBox = False
        f.MinimizeBox = False
        f.ShowInTaskbar = False
        f.StartPosition = FormStartPosition.CenterParent
        f.ClientSize = New Size(width, height)
        If withOK Then
            ' The buttons are laid out from the right edge. Each is 80 pixels wide, so OK at
            ' width-168 and Cancel at width-88 leave 8-pixel gaps between them and at the edge.
            f.AcceptButton = AddButton(f, "OK", width - 168, height - 32)
            CType(f.AcceptButton, Button).DialogResult = DialogResult.OK
            f.CancelButton = AddButton(f, "Cancel", width - 88, height - 32)
        Else
            f.CancelButton = AddButton(f, "Close", width - 88, height - 32)
        End If
        ' Both the Cancel and the Close buttons return Cancel, which Run reports as False.
        CType(f.CancelButton, Button).DialogResult = DialogResult.Cancel
        Return f
    End Function

    Private Function Place(ByVal f As Form, ByVal c As Control, ByVal x As Integer, ByVal y As Integer, _
                           ByVal width As Integer, ByVal height As Integer) As Control
        c.SetBounds(x, y, width, height)
        f.Controls.Add(c)
        Return c
    End Function

    Private Function AddButton(ByVal f As Form, ByVal text As String, ByVal x As Integer, ByVal y As Integer) As Button
        Dim b As New Button
        b.Text = text
        b.FlatStyle = FlatStyle.System
        Place(f, b, x, y, 80, 24)
        Return b
    End Function

    Private Sub AddLabel(ByVal f As Form, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer)
        Dim l As New Label
        l.Text = text
        ' The 3-pixel drop lines the label's text up with the 21-pixel combo or button beside it.
        Place(f, l, x, y + 3, width, 16)
    End Sub

    ' A drop-down list of the given items, with the first one selected.
    Private Function AddCombo(ByVal f As Form, ByVal items As IList, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer) As ComboBox
        Dim cb As New ComboBox
        cb.DropDownStyle = ComboBoxStyle.DropDownList
        Dim o As Object
        For Each o In items
            cb.Items.Add(o)
        Next
        Place(f, cb, x, y, width, 21)
        If cb.Items.Count > 0 Then cb.SelectedIndex = 0
        Return cb
    End Function

    ' A combo of the columns in display order, led by "(None)" if noneText is given.
    Private Function AddColumnCombo(ByVal f As Form, ByVal noneText As String, ByVal selected As GX.GridEXColumn, _
                                    ByVal x As Integer, ByVal y As Integer, ByVal width As Integer) As ComboBox
        Dim items As New ArrayList
        If Not noneText Is Nothing Then items.Add(noneText)
        Dim c As GX.GridEXColumn
        For Each c In OrderedColumns()
            items.Add(New ColumnItem(c))
        Next
        Dim cb As ComboBox = AddCombo(f, items, x, y, width)
        Dim i As Integer
        For i = 0 To cb.Items.Count - 1
            ' A Nothing selection matches no ColumnItem, so the first item stays selected. That
            ' item is "(None)" when noneText is given, otherwise the first column.
            If TypeOf cb.Items(i) Is ColumnItem AndAlso CType(cb.Items(i), ColumnItem).Column Is selected Then cb.SelectedIndex = i
        Next
        Return cb
    End Function

    Private Function Run(ByVal f As Form) As Boolean
        ' Only OK gives True. Cancel, Close and the close box all give False.
        Run = f.ShowDialog() = DialogResult.OK
        f.Dispose()
    End Function

    ''' <summary>Which columns show, and their order.</summary>
    Public Sub ShowFields()
        Dim f As Form = NewDialog("Show Fields", 300, 300)
        Dim lst As New CheckedListBox
        lst.CheckOnClick = True
        Place(f, lst, 8, 8, 196, 244)
        Dim c As GX.GridEXColumn
        For Each c In OrderedColumns()
            lst.Items.Add(New ColumnItem(c), c.Visible)
        Next
        Dim up As Button = AddButton(f, "Move Up", 212, 8)
        Dim down As Button = AddButton(f, "Move Down", 212, 40)
        Dim move As EventHandler = _
            Sub(sender As Object, e As EventArgs)
                Dim i As Integer = lst.SelectedIndex
                ' Up moves the item one row earlier and Down one row later. A move past either
                ' end, or with no selection, does nothing.
                Dim j As Integer = i + If(sender Is up, -1, 1)
                If i < 0 OrElse j < 0 OrElse j >= lst.Items.Count Then Return
                Dim item As Object = lst.Items(i)
                Dim checked As Boolean = lst.GetItemChecked(i)
                lst.Items.RemoveAt(i)
                lst.Items.Insert(j, item)
                ' Removing and reinserting the item clears its check, so the saved state is
                ' restored here.
                lst.SetItemChecked(j, checked)
                lst.SelectedIndex = j
            End Sub
        AddHandler up.Click, move
        AddHandler down.Click, move
        If Run(f) Then
            Dim i As Integer
            For i = 0 To lst.Items.Count - 1
                c = CType(lst.Items(i), ColumnItem).Column
                ' Hidden columns get positions too, so their place in the list is kept for when
                ' they are shown again.
                c.Position = i
                c.Visible = lst.GetItemChecked(i)
            Next
        End If
    End Sub

    Public Sub ShowSort()
        ShowKeys(False)
    End Sub

    Public Sub ShowGroupBy()
        ShowKeys(True)
    End Sub

    ' Up to three columns, each ascending or descending, for the sort keys or the groups.
    Private Sub ShowKeys(ByVal groups As Boolean)
        Dim list As IList
        ' list is the table's live collection. It is changed only after OK, so Cancel leaves the
        ' sort keys or groups as they were.
        If groups Then list = Table.Groups Else list = Table.SortKeys
        Dim f As Form = NewDialog(If(groups, "Group By", "Sort"), 380, 136)
        Dim cols(2) As ComboBox, orders(2) As ComboBox
        Dim i As Integer
        For i = 0 To 2
            AddLabel(f, If(i = 0, If(groups, "Group items by", "Sort items by"), "Then by"), 8, 8 + i * 30, 90)
            Dim sel As GX.GridEXColumn = Nothing
            ' Existing entries fill the first rows. Rows beyond the list's count start at "(None)"
            ' and the first sort order.
            If i < list.Count Then sel = list(i).Column
            cols(i) = AddColumnCombo(f, "(None)", sel, 100, 8 + i * 30, 160)
            orders(i) = AddCombo(f, [Enum].GetNames(GetType(GX.SortOrder)), 268, 8 + i * 30, 104)
            ' The items are the enum's names, so setting SelectedItem to the current order's name
            ' selects the matching row.
            If i < list.Count Then orders(i).SelectedItem = list(i).SortOrder.ToString()
        Next
        If Run(f) Then
            ' The chosen columns and orders replace the sort keys (or the groups).
            list.Clear()
            For i = 0 To 2
                ' A row left at "(None)" holds a string, not a ColumnItem, so it adds nothing.
                ' Rows below it are still read.
                If TypeOf cols(i).SelectedItem Is ColumnItem Then
                    Dim c As GX.GridEXColumn = CType(cols(i).SelectedItem, ColumnItem).Column
                    Dim o As GX.SortOrder = [Enum].Parse(GetType(GX.SortOrder), orders(i).SelectedItem)
                    If groups Then
                        list.Add(New GX.GridEXGroup(c, o))
                    Else
                        list.Add(New GX.GridEXSortKey(c, o))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>Table or card view, grid lines and the font.</summary>
    Public Sub ShowFormatView()
        Dim f As Form = NewDialog("Format View", 300, 136)
        AddLabel(f, "View", 8, 8, 80)
        Dim view As ComboBox = AddCombo(f, [Enum].GetNames(GetType(GX.View)), 96, 8, 196)
        view.SelectedItem = mGridEX.View.ToString()
        AddLabel(f, "Grid lines", 8, 38, 80)
        Dim lines As ComboBox = AddCombo(f, [Enum].GetNames(GetType(GX.GridLines)), 96, 38, 196)
        lines.SelectedItem = mGridEX.GridLines.ToString()
        ' The lambda captures fnt and updates it. The grid's font changes only after OK.
        Dim fnt As Font = mGridEX.Font
        Dim fontButton As Button = AddButton(f, "Font...", 8, 68)
        Dim fontLabel As New Label
        fontLabel.Text = fnt.Name & " " & fnt.SizeInPoints & "pt"
        Place(f, fontLabel, 96, 72, 196, 16)
        AddHandler fontButton.Click, _
            Sub(sender As Object, e As EventArgs)
                Dim fd As New FontDialog
                fd.Font = fnt
                ' Passing f as the owner keeps the font dialog above the Format View dialog.
                If fd.ShowDialog(f) = DialogResult.OK Then
                    fnt = fd.Font
                    fontLabel.Text = fnt.Name & " " & fnt.SizeInPoints & "pt"
                End If
                fd.Dispose()
            End Sub
        If Run(f) Then
            mGridEX.View = [Enum].Parse(GetType(GX.View), view.SelectedItem)
            mGridEX.GridLines = [Enum].Parse(GetType(GX.GridLines), lines.SelectedItem)
            If Not fnt Is Nothing Then mGridEX.Font = fnt
        End If
    End Sub

    ''' <summary>Conditions on a column's value that format the matching rows.</summary>
    Public Sub ShowFormatConditions()
        Dim f As Form = NewDialog("Automatic Formatting", 420, 300)
        ' Add and Remove edit this copy. The table's conditions are replaced only after OK, so
        ' Cancel discards every edit.
        Dim conditions As New ArrayList(Table.FormatConditions)
        Dim lst As New ListBox
        Place(f, lst, 8, 8, 316, 108)
        ' fill rebuilds the whole list, so list index n always describes conditions(n), which
        ' Remove relies on.
        Dim fill As MethodInvoker = _
            Sub()
                lst.Items.Clear()
                Dim fc As GX.GridEXFormatCondition
                For Each fc In conditions
                    lst.Items.Add(ConditionText(fc))
                Next
            End Sub
        fill()
        Dim remove As Button = AddButton(f, "Remove", 332, 8)
        AddLabel(f, "Column", 8, 128, 80)
        ' There is no "(None)" row here, so the selection is a ColumnItem whenever the table has
        ' columns. With no columns it stays Nothing, and Add does nothing.
        Dim col As ComboBox = AddColumnCombo(f, Nothing, Nothing, 96, 128, 228)
        AddLabel(f, "Condition", 8, 156, 80)
        Dim op As ComboBox = AddCombo(f, [Enum].GetNames(GetType(GX.ConditionOperator)), 96, 156, 228)
        AddLabel(f, "Value", 8, 184, 80)
        Dim value As TextBox = Place(f, New TextBox, 96, 184, 228, 20)
        AddLabel(f, "Text / back", 8, 212, 80)
        Dim fore As ComboBox = AddCombo(f, ColorNames, 96, 212, 110)
        Dim back As ComboBox = AddCombo(f, ColorNames, 214, 212, 110)
        Dim bold As CheckBox = Place(f, New CheckBox, 332, 212, 80, 20)
        bold.Text = "Bold"
        Dim add As Button = AddButton(f, "Add", 332, 128)
        AddHandler add.Click, _
            Sub(sender As Object, e As EventArgs)
                If col.SelectedItem Is Nothing Then Return
                ' The value is stored as the text typed in the box.
                conditions.Add(NewCondition(CType(col.SelectedItem, ColumnItem).Column, [Enum].Parse(GetType(GX.ConditionOperator), op.SelectedItem), _
                                            value.Text, fore.SelectedItem, back.SelectedItem, bold.Checked))
                fill()
            End Sub
        AddHandler remove.Click, _
            Sub(sender As Object, e As EventArgs)
                If lst.SelectedIndex < 0 Then Return
                conditions.RemoveAt(lst.SelectedIndex)
                fill()
            End Sub
        If Run(f) Then
            ' The table's collection is emptied and refilled from the copy, in the copy's order.
            Table.FormatConditions.Clear()
            Dim fc As GX.GridEXFormatCondition
            For Each fc In conditions
                Table.FormatConditions.Add(fc)
            Next
        End If
    End Sub

    ''' <summary>The current view's fields, sort, groups and formats, with buttons to change them.</summary>
    Public Sub ShowViewSummary()
        ' Only Close is shown, and Run's result is ignored. Each button's dialog applies its own
        ' changes when its OK is pressed.
        Dim f As Form = NewDialog("View Summary", 480, 300, False)
        Dim text As New Label
        text.Text = Summary()
        Place(f, text, 8, 8, 300, 284)
        Dim names() As String = {"Fields...", "Sort...", "Group By...", "Format View...", "Automatic Formatting..."}
        Dim actions() As MethodInvoker = {AddressOf ShowFields, AddressOf ShowSort, AddressOf ShowGroupBy, _
                                          AddressOf ShowFormatView, AddressOf ShowFormatConditions}
        Dim buttons(4) As Button
        Dim enable As MethodInvoker = _
            Sub()
                ' As in the View menu: fields need the standard cell layout, groups the table view.
                buttons(0).Enabled = Table.CellLayoutMode = GX.CellLayoutMode.Standard
                ' Fields need the standard cell layout and groups need the table view; index 2 is
                ' the Group By button.
                buttons(2).Enabled = mGridEX.View = GX.View.TableView
            End Sub
        Dim i As Integer
        For i = 0 To 4
            ' The copy is made inside the loop so each lambda captures its own action. Capturing
            ' i, which is declared outside the loop, would leave every button reading i after the
            ' loop ends.
            Dim action As MethodInvoker = actions(i)
            buttons(i) = AddButton(f, names(i), 316, 8 + i * 32)
            buttons(i).Width = 156
            AddHandler buttons(i).Click, _
                Sub(sender As Object, e As EventArgs)
                    action()
                    ' The summary is rebuilt after each dialog, and the buttons are enabled again,
                    ' because a dialog may have changed the view or the layout mode.
                    text.Text = Summary()
                    enable()
                End Sub
        Next
        ' This sets the buttons' starting state before the dialog opens.
        enable()
        Run(f)
    End Sub

#End Region

End Class
