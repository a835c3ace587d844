Public Class StartTests

    <Fact>
    Public Sub StartShowsTheHomeDashboardOnANewDatabase()
        Dim main As frmMain = TestApp.Start()
        Assert.True(main.Visible)
        Assert.IsType(Of DashBoard)(main.ActiveView)
        Assert.True(IO.File.Exists(IO.Path.Combine(App.GetLayoutDataPath(), "AppointmentBook.mdb")))
    End Sub

    <Fact>
    Public Sub AMessageBoxIsAnsweredByWhenModal()
        Dim result As DialogResult
        TestApp.WhenModal(Sub(f) f.DialogResult = DialogResult.OK, Sub() result = MessageBox.Show("x"))
        Assert.Equal(DialogResult.OK, result)
    End Sub

End Class
