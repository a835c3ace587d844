''' <summary>
''' The About box. frmMain also shows it modeless, with btnClose hidden, as the splash while it loads.
''' </summary>
Public Class frmAbout
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        lblVersion.Text = "Version " & GetType(frmAbout).Assembly.GetName().Version.ToString()
        lblCustomer.Text = "Licensed to: " & Configuration.ConfigurationManager.AppSettings("CustomerName")
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
