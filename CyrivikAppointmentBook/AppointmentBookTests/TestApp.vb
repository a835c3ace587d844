' Starts the program as its Sub Main does, on a new database, for the tests.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestApp

    ''' <summary>
    ''' Closes a main window left by an earlier test, removes the database so that the program
    ''' creates it anew from its script, and builds frmMain, which shows the Home view.
    ''' </summary>
    Public Function Start() As frmMain
        If App.MainForm IsNot Nothing Then
            App.MainForm.Close()
            App.MainForm.Dispose()
        End If
        Dim db As String = IO.Path.Combine(App.GetLayoutDataPath(), "AppointmentBook.mdb")
        If IO.File.Exists(db) Then IO.File.Delete(db)
        Dim main As New frmMain
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Runs SQL on the program's database file, with the values as parameters; gives the first
    ''' value of the first row (test data, and reading back what the program saved).
    ''' </summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Object
        Using c As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(App.GetLayoutDataPath(), "AppointmentBook.mdb"))
            c.Open()
            Using cmd As New Mono.Data.Sqlite.SqliteCommand(text, c)
                For Each v As Object In values
                    cmd.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter() With {.Value = v})
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>The control of that name on f, at any depth.</summary>
    Public Function Ctl(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return DirectCast(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Runs act; when it waits in a modal dialog (a message box or a ShowDialog form), hands that
    ''' dialog to answer, which closes it (for example by setting its DialogResult).
    ''' </summary>
    Public Sub WhenModal(ByVal answer As Action(Of Form), ByVal act As Action)
        Dim t As New Timer
        t.Interval = 200
        AddHandler t.Tick, Sub()
                               ' The newest modal form: the one act waits in, also when act runs in another's answer.
                               Dim f As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(x) x.Modal)
                               If f IsNot Nothing Then
                                   t.Stop()
                                   answer(f)
                               End If
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
    End Sub

End Module
