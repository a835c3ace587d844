' Lets the user edit shipper rows in a grid bound to the DataView assigned through Data, then save
' or discard them. OK passes the view's whole dataset to App.DataManager.UpdateShippers and closes
' only if that returns True. Cancel rolls back the Shippers table. Add, Delete and the picture
' button act on the grid's rows, with the picture set in the SmallIcon column.
Option Strict On
Option Explicit On 

Public Class frmShippers
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private mData As DataView

    Public Property Data() As DataView
        Get
            Return mData
        End Get
        Set(ByVal Value As DataView)
            If Not mData Is Value Then
                mData = Value
                GridEX1.SetDataBinding(mData, "")
            End If
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' With no view assigned there is nothing to save, so OK closes at once.
            If Not mData Is Nothing Then
                ' The cast needs the view's dataset to be an AppointmentBook. A False result, or
                ' an exception shown as a message, keeps the dialog open with its edits.
                If Not App.DataManager.UpdateShippers(CType(mData.Table.DataSet, AppointmentBook)) Then
                    Return
                End If
            End If
            DialogResult = System.Windows.Forms.DialogResult.OK
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Not mData Is Nothing Then
            ' Rolls back the dataset's Shippers table by name, not the view's own table. With no
            ' view, Cancel just closes.
            mData.Table.DataSet.Tables("Shippers").RejectChanges()
        End If
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnSelectPicture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPicture.Click
        If OpenFileDialog1.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            Try
                ' A file that loads as a non-bitmap image fails this cast and is reported as
                ' invalid. Either way the file's image is released.
                Using file As Image = Image.FromFile(OpenFileDialog1.FileName)
                    Dim bitmap As Bitmap = CType(file, Bitmap)
                    GridEX1.SetValue("SmallIcon", bitmap)
                    GridEX1.UpdateData()
                End Using
            Catch
                MessageBox.Show("Invalid Picture.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        GridEX1.Delete()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        GridEX1.MoveToNewRecord()
    End Sub

End Class
