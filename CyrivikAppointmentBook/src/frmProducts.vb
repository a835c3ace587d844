Option Strict Off

Partial Public Class frmProducts

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Instance data"

    Private mDataRow As System.Data.DataRowView
    Public ReadOnly Property DataRow() As DataRowView
        Get
            Return Me.mDataRow
        End Get
    End Property

#End Region

#Region "Edit"

    Public Sub Edit(ByVal row As DataRowView)

        Dim dv As New DataView(dsAppointmentBook.Products)

        If row Is Nothing Then
            ' Create new 
            row = dv.AddNew
            ' The flags are set up front so the bound check boxes start from a Boolean rather than
            ' DBNull.
            row.BeginEdit()
            row("OnSale") = False
            row("Discontinued") = False
        Else
            ' Import only to get all changes, use new view to get 
            ' right row
            Me.dsAppointmentBook.Products.ImportRow(row.Row)
            ' The imported row keeps its row state and original values, so pending changes still
            ' reach the save. This relies on the form's own Products table holding no other row
            ' before the import, so the view's first row is the imported one.
            row = dv(0)
        End If
        mDataRow = row
        SetBindings(row)

        If (row.IsNew) Then
            Me.Text = "Products - New Product"
        Else
            Me.Text = "Products - " & "(" & row("ProductID") & ") " & row("ProductName")
        End If
        ' Delete option is only available when not inserting a new
        ' product, hide the button for new products.
        btnDelete.Visible = Not (mDataRow.IsNew)
        ' The form is shown modelessly, so Edit returns at once. Saving, cancelling and deleting
        ' all happen later in the button handlers.
        Me.Show()

    End Sub

    Private Sub SetBindings(ByVal row As DataRowView)

        ' Make sure we have data for suppliers and categories list
        App.DataManager.FillSuppliersList(dsAppointmentBook)
        ' The lists are filled before the bindings are added, so the two combos can match the
        ' bound SupplierID and ProductCategoryID against their rows.
        App.DataManager.FillProductCategories(dsAppointmentBook)

        lblProductID.DataBindings.Add("Text", row, "ProductID")
        editProductName.DataBindings.Add("Text", row, "ProductName")
        editCategoryID.DataBindings.Add("Value", row, "ProductCategoryID")
        editDiscontinued.DataBindings.Add("Checked", row, "Discontinued")
        editOnSale.DataBindings.Add("Checked", row, "OnSale")
        editQuantityPerUnit.DataBindings.Add("Text", row, "QuantityPerUnit")
        editReorderLevel.DataBindings.Add("Text", row, "ReorderLevel")
        editSupplierID.DataBindings.Add("Value", row, "SupplierID")
        editUnitsInStock.DataBindings.Add("Text", row, "UnitsInStock")
        editUnitsOnOrder.DataBindings.Add("Text", row, "UnitsOnOrder")
        ' Unit price is shown in currency form and read back to a decimal. Both directions use the
        ' current culture, not the dataset's locale. For example, under an Australian culture 12.5
        ' shows as "$12.50", and "$1,234.50" parses back to 1234.50.
        Dim b As New Binding("Text", row, "UnitPrice")
        AddHandler b.Format, AddressOf DecimalToCurrencyString
        AddHandler b.Parse, AddressOf CurrencyStringToDecimal
        editUnitPrice.DataBindings.Add(b)

    End Sub


#End Region

#Region "Edit events"

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' Control our data
        If ValidatedRequiredFields() Then
            Try

                If Not mDataRow Is Nothing Then
                    ' Bound values are only committed to the row here, before it is sent to
                    ' UpdateProduct.
                    mDataRow.EndEdit()
                    ' On a False result the form stays open with the user's edits intact.
                    If (App.DataManager.UpdateProduct(mDataRow)) = False Then
                        ' Product has concurrency error.
                        ' In case it has been updated or deleted
                        ' we don't want to save it again hence return.
                        Exit Sub
                    End If
                End If
                Me.Close()
            Catch ex As Exception
                ' Unhandled exception, warn the users
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' This discards every bound edit. For a new product it also drops the pending added row.
        mDataRow.CancelEdit()
        ' Dispose closes without Close's validation, which the empty number boxes would refuse.
        Me.Dispose()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If (MessageBox.Show("Are you sure you want to delete this Product?", "AppointmentBook", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes) Then
            ' Yes, delete this view
            Try
                If TypeOf App.MainForm.ActiveView Is ProductsView Then
                    ' Delete thru view
                    mDataRow.CancelEdit()
                    App.MainForm.ActiveView.Delete(mDataRow("ProductID"))
                Else
                    ' Not the active view, delete in dataset
                    mDataRow.Delete()
                    If (App.DataManager.UpdateProduct(mDataRow)) = False Then
                        ' Product has concurrency error.
                        ' In case it has been updated or deleted
                        ' we don't want to save it again hence return.
                        Exit Sub
                    End If
                End If
                ' Close
                Me.Close()
            Catch ex As Exception
                ' Unhandled exception
                MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

#End Region

    Private Sub btnShowCategories_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim f As New frmProductCategories
        f.Data = New DataView(dsAppointmentBook.ProductCategories)
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub DecimalToCurrencyString(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)

        ' The method converts only to Currency string.
        ' Note if desired type is not string just return.
        If cevent.DesiredType IsNot GetType(System.String) Then
            Return
        End If

        ' A null price is shown as an empty box, which the parse handler turns back into DBNull.
        If IsDBNull(cevent.Value) Then
            cevent.Value = ""
        Else
            cevent.Value = CDec(cevent.Value).ToString("c")
        End If

    End Sub

    Private Sub CurrencyStringToDecimal(ByVal sender As Object, ByVal cevent As System.Windows.Forms.ConvertEventArgs)

        ' The method converts back to decimal.
        ' Note if desired type is not decimal just return.
        If cevent.DesiredType IsNot GetType(System.Decimal) Then
            Return
        End If

        ' An empty string is stored as System.DBNull.
        If cevent.Value = "" Then
            cevent.Value = DBNull.Value
        Else
            cevent.Value = Decimal.Parse(cevent.Value.ToString(), System.Globalization.NumberStyles.Currency)
        End If
    End Sub

    Private Sub editSupplierID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Console.WriteLine("Value Changed {0}, {1}", editSupplierID.Value, editSupplierID.NotInList)

    End Sub

    'check to see if all mandatory fields have data or not
    Private Function ValidatedRequiredFields() As Boolean
        ' Every field is checked, not just the first empty one, so each gets its own error mark. A
        ' filled field has its old mark cleared with "". Supplier and category are not checked.
        Dim isValid As Boolean = True

        Try
            Dim ProductName As String = editProductName.Text
            Dim strQuantityPerUnit As String = editQuantityPerUnit.Text
            Dim strUnitsInStock As String = editUnitsInStock.Text
            Dim strUnitsOnOrder As String = editUnitsOnOrder.Text
            Dim strReorderLevel As String = editReorderLevel.Text
            Dim strUnitPrice As String = editUnitPrice.Text

            If (ProductName = String.Empty) Then
                isValid = False
                ErrProvider.SetError(Me.editProductName, "Please enter a Product Name")
            Else
                ErrProvider.SetError(Me.editProductName, "")
            End If

            If (strQuantityPerUnit = String.Empty) Then
                isValid = False
                ErrProvider.SetError(Me.editQuantityPerUnit, "Please enter a Quantity Per Unit value")
            Else
                ErrProvider.SetError(Me.editQuantityPerUnit, "")
            End If

            If (strUnitsInStock = String.Empty) Then
                isValid = False
                ErrProvider.SetError(Me.editUnitsInStock, "Please enter a Units in Stock value")
            Else
                ErrProvider.SetError(Me.editUnitsInStock, "")
            End If

            If (strUnitsOnOrder = String.Empty) Then
                isValid = False
                ErrProvider.SetError(Me.editUnitsOnOrder, "Please enter a Units on Order value")
            Else
                ErrProvider.SetError(Me.editUnitsOnOrder, "")
            End If

            If (strReorderLevel = String.Empty) Then
                isValid = False
                ErrProvider.SetError(Me.editReorderLevel, "Please enter a Reorder Level value")
            Else
                ErrProvider.SetError(Me.editReorderLevel, "")
            End If

            If (strUnitPrice = String.Empty) Then
                isValid = False
                ErrProvider.SetError(Me.editUnitPrice, "Please enter a Unit Price")
            Else
                ErrProvider.SetError(Me.editUnitPrice, "")
            End If
            Return isValid

        Catch ex As Exception
            ' After this message the function ends without a Return, so it yields False and
            ' nothing is saved.
            MessageBox.Show("One or more fields has no or invalid data. Required fields are " & _
            vbCrLf & "the Product Name, the Quantity Per Unit, Units in Stock, Units on Order and the Reorder Level.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Function
End Class
