Option Explicit On 

Imports System.ComponentModel

Public Class frmServices

    Private mDataRow As DataRowView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public ReadOnly Property DataRow() As DataRowView
        Get
            'Used by the view object to refresh is content
            'if any data has changed that affects the
            'content of the view
            Return mDataRow
        End Get
    End Property

    Public Sub Edit(ByVal row As DataRowView)
        Dim dvService As DataView
        dvService = New DataView(dsAppointmentBook.Services)
        If row Is Nothing Then
            'Creating a new record
            'Tell the dataview to add a new row. This automatically
            'adds the defaults to the row
            row = dvService.AddNew
            'And setting us up to edit this row
            row.BeginEdit()
            ' With DBNull the price box would show "" and fail the required check. Zero shows as a
            ' formatted amount instead.
            row("Price") = 0
        Else
            ' Must pass copies of rows as this form does not cancel edits
            dsAppointmentBook.Services.ImportRow(row.Row)
            ' Need to get this form's copy of the data view so that changes to
            ' its column(s) do not come back to the parent view
            row = dvService(0) ' The first and only row
        End If
        ' After ImportRow the form's own Services table is expected to hold only the copied row,
        ' so dvService(0) is that copy. A second Edit call on the same form would still bind to
        ' the first row.
        mDataRow = row

        If row.IsNew Then
            Text = "Services - New Service"
        Else
            Text = "Service - " & CStr("(" & row("ServiceID") & ") " & row("ServiceName"))
        End If
        ' A new row has nothing stored to delete.
        btnDelete.Visible = Not (mDataRow.IsNew)
        SetBindings(row)

        ' Shown modeless, so Edit returns before the user saves or cancels.
        Me.Show()

    End Sub

    Private Sub SetBindings(ByVal row As DataRowView)
        'Manual Connections

        Dim pricebinding As System.Windows.Forms.Binding

        ' Categories are loaded before binding so the category combo has its list when its Value
        ' is set.
        App.DataManager.FillServiceCategories(dsAppointmentBook)

        lblServiceID.DataBindings.Add("Text", row, "ServiceID")
        editServiceName.DataBindings.Add("Text", row, "ServiceName")
        editCategoryID.DataBindings.Add("Value", row, "ServiceCategoryID")
        pricebinding = New System.Windows.Forms.Binding("Text", row, "Price")
        AddHandler pricebinding.Format, AddressOf DecimalToCurrencyString
        AddHandler pricebinding.Parse, AddressOf CurrencyStringToDecimal
        editPrice.DataBindings.Add(pricebinding)
        jsccBreakTime.DataBindings.Add("BindableValue", row, "Break")
        jsccTimeTaken.DataBindings.Add("BindableValue", row, "Time")
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If Not ValidatedRequiredFields() Then
            Exit Sub
        End If
        Try
            If Not mDataRow Is Nothing Then
                ' Edits are committed to the form's copy before saving. If UpdateService returns
                ' False the form stays open so the user can retry.
                mDataRow.EndEdit()
                If Not App.DataManager.UpdateService(mDataRow) Then
                    Exit Sub
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' On a row made by AddNew, CancelEdit discards the row, so a cancelled new service is
        ' never added.
        mDataRow.CancelEdit()
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim result As DialogResult
        result = MessageBox.Show( _
                    "Are you sure you want to delete this Service?", "AppointmentBook", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If result <> DialogResult.Yes Then
            Exit Sub
        End If

        Try
            ' When the services list is active, the delete goes through that view by ServiceID,
            ' and pending edits are dropped first. Otherwise the form's copy is marked deleted and
            ' saved through the data manager.
            If TypeOf (App.MainForm.ActiveView) Is ServicesView Then
                mDataRow.CancelEdit()
                App.MainForm.ActiveView.Delete(mDataRow("ServiceID"))
            Else
                mDataRow.Delete()
                If Not App.DataManager.UpdateService(mDataRow) Then
                    Exit Sub
                End If
            End If
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnShowCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm As New frmServiceCategories
        frm.Data = New DataView(dsAppointmentBook.ServiceCategories)
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub DecimalToCurrencyString(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        ' The method converts only to string type. Test this using the desired type.
        If cevent.DesiredType IsNot GetType(String) Then Return

        ' Use the ToString method to format the value as currency ("c").
        If IsDBNull(cevent.Value) Then
            cevent.Value = ""
        Else
            cevent.Value = CDec(cevent.Value).ToString("c")
        End If
    End Sub

    ' This method will change strings back to Dec.
    Private Sub CurrencyStringToDecimal(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)
        ' The method converts back to Decimal type only. 
        If cevent.DesiredType IsNot GetType(Decimal) Then Return

        ' If the string was empty, it can be re-bound as DBNull.
        ' If the string can be converted back to Decimal, return the Decimal value.
        If cevent.Value = "" Then
            cevent.Value = DBNull.Value
        Else
            ' Uses the current culture, so "$12.50" parses to 12.5 where "$" is the currency
            ' symbol. Text that does not parse throws.
            cevent.Value = Decimal.Parse(cevent.Value.ToString, Globalization.NumberStyles.Currency, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Only checks that the text is not empty, not that it parses. If anything throws, the message
    ''' is shown and the function ends without a Return, so it gives False and the save is
    ''' abandoned.
    ''' </summary>
    Private Function ValidatedRequiredFields() As Boolean
        Dim allOK As Boolean = True
        Try
            Dim svcName As String = Me.editServiceName.Text
            Dim svcPrice As String = Me.editPrice.Text
            Dim svcTime As String = Me.jsccTimeTaken.Text

            If svcName = String.Empty Then
                allOK = False
                ErrProvider.SetError(editServiceName, "Please enter a Service Name")
            Else
                ErrProvider.SetError(editServiceName, "")
            End If

            If svcPrice = String.Empty Then
                allOK = False
                ErrProvider.SetError(editPrice, "Please enter a Price")
            Else
                ErrProvider.SetError(editPrice, "")
            End If

            If svcTime = String.Empty Then
                allOK = False
                ErrProvider.SetError(jsccTimeTaken, "Please enter a Time Taken value")
            Else
                ErrProvider.SetError(jsccTimeTaken, "")
            End If

            Return allOK

        Catch ex As Exception
            MessageBox.Show( _
                "One or more fields has no or invalid data. Required fields are " & vbCrLf & _
                "the Service Name, the Price and the Time Taken.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function

End Class
