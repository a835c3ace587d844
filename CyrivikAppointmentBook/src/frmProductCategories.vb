' Lets the user edit product categories in a grid bound to a DataView supplied through Data,
' including loading category pictures from image files. Both picture paths read the chosen file,
' write it into the current grid row and commit the edit at once. Edits stay pending in the view's
' DataSet until OK hands that DataSet to App.DataManager to save, or Cancel rolls back the
' ProductCategories table.
Option Strict On
Option Explicit On
Public Class frmProductCategories
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region

    Protected mData As System.Data.DataView

    Property Data() As System.Data.DataView
        Get
            Data = mData
        End Get
        Set(ByVal Value As System.Data.DataView)
            ' Assigning the view already bound returns early and skips rebinding the grid.
            If Value Is mData Then
                Return
            End If

            mData = Value
            jsgxProductCategories.SetDataBinding(mData, "")
        End Set
    End Property


    Private Sub jsgxProductCategories_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgxProductCategories.ColumnButtonClick
        ' launch the dialog, and open the file
        If dlgOpenImageFile.ShowDialog(Me) = DialogResult.OK Then
            ' set the icon
            Try
                ' The grid stores the picture's bytes, so the file's image is released after.
                Using file As Image = Image.FromFile(dlgOpenImageFile.FileName)
                    ' A file that loads as a non-bitmap image, such as a metafile, fails this cast
                    ' and ends up in the same "Invalid Picture." message.
                    Dim img As Bitmap = CType(file, Bitmap)
                    jsgxProductCategories.SetValue(e.Column, img)
                    jsgxProductCategories.UpdateData()
                End Using
            Catch
                MessageBox.Show("Invalid Picture.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' OrElse means a form with no view closes without saving; a save that returns False or
            ' throws keeps the form open so the edits survive.
            If mData Is Nothing OrElse App.DataManager.UpdateProductCategories(CType(mData.Table.DataSet, AppointmentBook)) = True Then
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If mData IsNot Nothing Then
            ' RejectChanges acts on the whole table, so it also reverts rows the view's filter
            ' hides.
            mData.Table.DataSet.Tables("ProductCategories").RejectChanges()
        End If
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSelectPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPicture.Click
        ' launch the dialog, and open the file
        If dlgOpenImageFile.ShowDialog(Me) = DialogResult.OK Then
            ' set the picture
            Try
                Using file As Image = Bitmap.FromFile(dlgOpenImageFile.FileName)
                    Dim img As Bitmap = CType(file, Bitmap)
                    ' Writes to the "Picture" column of the current row, whichever column is
                    ' selected.
                    jsgxProductCategories.SetValue("Picture", img)
                    jsgxProductCategories.UpdateData()
                End Using
            Catch
                MessageBox.Show("Invalid Picture.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Deleted rows stay in the table until a save, so Cancel can restore them.
        jsgxProductCategories.Delete()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        jsgxProductCategories.MoveToNewRecord()
        jsgxProductCategories.Col = 1
        jsgxProductCategories.Select()
    End Sub
End Class
