''' <summary>
''' A dialog for editing service categories in a grid that is bound to a DataView passed in through
''' Data. OK hands the view's DataSet to App.DataManager.UpdateServiceCategories and closes only
''' when that call returns True. Cancel rejects pending changes on the ServiceCategories table
''' before closing. The column button stores a chosen picture in the current row, the colour button
''' stores an ARGB number in it, and a swatch textbox shows the selected row's colour.
''' </summary>
Public Class frmServiceCategories
    Inherits System.Windows.Forms.Form

#Region " Variables "
    Private mData As DataView
#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
#End Region

#Region " Properties "
    Public Property Data() As DataView
      Get
        Return mData
      End Get
      Set(ByVal Value As DataView)
        ' Assigning the same view again returns early, so the grid is not rebound.
        If mData Is Value Then
          Exit Property
        End If
        mData = Value
        jsgxServiceCategories.SetDataBinding(mData, "")
      End Set
    End Property
#End Region

#Region " Control Lookup "

    Private Sub jsgxServiceCategories_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles jsgxServiceCategories.ColumnButtonClick
        ' Sets the SmallIcon in the ServiceCategory with the selected file.
        If dlgOpenImageFile.ShowDialog(Me) = DialogResult.OK Then
            Try
                ' The grid stores the picture's bytes, so the file's image is released after.
                Using myNewImage As Bitmap = Bitmap.FromFile(dlgOpenImageFile.FileName)
                    jsgxServiceCategories.SetValue(e.Column, myNewImage)
                    jsgxServiceCategories.UpdateData()
                End Using
            Catch eX As Exception
                ' Any failure while loading the file or storing it in the cell ends in this one
                ' generic message.
                MessageBox.Show("Invalid Picture.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' With no data assigned, OK just closes the form with an OK result.
            If Not (mData Is Nothing) Then
                ' A False result keeps the dialog open with the edits intact. An exception shows
                ' its message and also keeps the form open.
                If Not App.DataManager.UpdateServiceCategories(mData.Table.DataSet) Then
                    Exit Sub
                End If
            End If

            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch eX As Exception
            MessageBox.Show(eX.Message, "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Not (mData Is Nothing) Then
            ' The table is looked up by name in the view's DataSet, so that DataSet must contain
            ' "ServiceCategories". Rejecting at table level undoes additions, edits and deletions,
            ' including those already committed to the row with UpdateData.
            mData.Table.DataSet.Tables("ServiceCategories").RejectChanges()
        End If
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        jsgxServiceCategories.Delete()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        jsgxServiceCategories.MoveToNewRecord()
        jsgxServiceCategories.Col = 1
        jsgxServiceCategories.Select()
        ' A new record has no colour yet, so the swatch is reset to white.
        txtBackColour.BackColor = System.Drawing.Color.White
    End Sub

    Private Sub btnBackColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackColour.Click
        ' Set the colour in the Back Colour Textbox and the Back Colour database field with the selected colour.
        If dlgSelectBackColour.ShowDialog(Me) = DialogResult.OK Then
            Try
                Dim myColour As Color = dlgSelectBackColour.Color
                ' ToArgb packs alpha, red, green and blue into an Integer; opaque red, for
                ' example, gives -65536.
                Dim myARGBnumber As Long = myColour.ToArgb
                jsgxServiceCategories.SetValue("BackColour", myARGBnumber)
                jsgxServiceCategories.UpdateData()
                txtBackColour.BackColor = myColour
            Catch eX As Exception
                MessageBox.Show("Invalid Colour.", "AppointmentBook", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ' The swatch shows the colour of the selected category, so it follows the selection and not
    ' each row as the grid loads it.
    Private Sub jsgxServiceCategories_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsgxServiceCategories.SelectionChanged
        ' The current row is wrapped in RowLoadEventArgs so Set_BackColour can be reused. When
        ' there is no current row, Set_BackColour does nothing.
        Set_BackColour(sender, New Janus.Windows.GridEX.RowLoadEventArgs(jsgxServiceCategories.GetRow()))
    End Sub

    Private Sub Set_BackColour(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        If Not e.Row Is Nothing Then
            Try
                If Not IsDBNull(e.Row.Cells("BackColour").Value) Then
                    ' The stored number is converted back through Integer, so -65536 shows opaque
                    ' red again. A value outside Integer range throws, and its message is shown.
                    txtBackColour.BackColor = Color.FromArgb(CType(e.Row.Cells("BackColour").Value, Integer))
                End If
            Catch eX As Exception
                MsgBox(eX.Message)
            End Try
        End If
    End Sub

#End Region

End Class
