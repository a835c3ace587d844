' Modal customer picker that loads the Customers table, puts the caller's customer first in the
' grid and returns the row the user confirms, or Nothing. SelectCustomer fills the data, sets the
' starting row and shows the form. The OK button and a grid double-click check that a row is
' current before closing with OK.
Option Strict On
Imports System.Data.OleDb
Imports Janus.Windows.GridEX


Partial Public Class frmSelectCustomer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub optAlphabetical_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAlphabetical.CheckedChanged

        If optAlphabetical.Checked Then
            optCountry.Checked = False
            Me.GridEX1.RootTable.Groups.Clear()
            GridEX1.Focus()
        End If

    End Sub

    Private Sub optCountry_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCountry.CheckedChanged

        If optCountry.Checked Then
            optAlphabetical.Checked = False
            ' Grouping adds country header rows, so after scrolling to the top, Row 1 moves past
            ' the first header onto its first customer.
            GridEX1.RootTable.Groups.Add(New GridEXGroup(Me.GridEX1.RootTable.Columns("Country"), Janus.Windows.GridEX.SortOrder.Ascending))
            GridEX1.FirstRow = 0
            GridEX1.Row = 1
            GridEX1.Focus()
        End If

    End Sub

    Private Sub GridEX1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.SelectionChanged

        Dim row As Janus.Windows.GridEX.GridEXRow

        row = GridEX1.GetRow

        If Not row Is Nothing Then
            ' Group headers hold no customer, so the current row moves down onto the customer row
            ' beneath.
            If row.RowType = Janus.Windows.GridEX.RowType.GroupHeader Then
                GridEX1.Row += 1
            End If
        End If

    End Sub

    Public Function SelectCustomer(ByVal customerID As String) As AppointmentBook.CustomersRow

        'Set Customers connection string
        Me.ApptBookConn.ConnectionString = App.ConnectionString

        'Load the customers table
        Me.CustomersAdapter.Fill(Me.dsAppointmentBook.Customers)

        'Reset the Binding Context to get position in edit mode
        Me.BindingContext = New BindingContext()

        'Select the current customer
        If customerID.Length > 0 Then
            GridEX1.Find(GridEX1.RootTable.Columns("CustomerID"), ConditionOperator.Equal, customerID, -1, 1)
        Else
            ' With no ID, no row is current, so the user must pick one before OK is accepted.
            GridEX1.Row = Janus.Windows.GridEX.GridEX.emptyCurrentRow
        End If

        'Show the dialog
        If Me.ShowDialog = DialogResult.OK Then
            ' The grid's DataRow is a DataRowView over the typed table, so its Row unwraps to the
            ' CustomersRow.
            Return CType(CType(GridEX1.GetRow.DataRow, DataRowView).Row, AppointmentBook.CustomersRow)
        Else
            Return Nothing

        End If

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        ' A negative Row means nothing is selected, so the dialog stays open.
        If GridEX1.Row < 0 Then
            MessageBox.Show("You must select a customer", "AppointmentBook")
        Else
            Me.DialogResult = DialogResult.OK
            Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Closing a modal form without a result gives Cancel, so SelectCustomer returns Nothing.
        Close()

    End Sub

    Private Sub GridEX1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.DoubleClick
        ' A double-click goes through the same selection check as the OK button.
        Me.btnOK_Click(Nothing, System.EventArgs.Empty)
    End Sub

End Class
