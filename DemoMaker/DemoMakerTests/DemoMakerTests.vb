Imports DM = DemoMaker.DemoMaker

' Tests through DemoMaker itself. Mono keeps Registry.ClassesRoot in a file store; the store is
' pointed at a fresh temporary folder before the first registry access, and each test uses its
' own trial name, so no run and no test sees another's state.
Public Class DemoMakerTests

    ''' <summary>
    ''' A shared constructor runs before the first test instance, so the variable is set before any
    ''' registry access. The GUID in N form is 32 hex digits with no dashes, which gives each run a
    ''' folder of its own.
    ''' </summary>
    Shared Sub New()
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH",
            IO.Path.Combine(IO.Path.GetTempPath(), "demomaker-tests-" & Guid.NewGuid().ToString("N")))
    End Sub

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, and that is what makes this field
    ''' differ from test to test.
    ''' </summary>
    Private ReadOnly name As String = "trial-" & Guid.NewGuid().ToString("N")

    ''' <summary>
    ''' Each call builds a new object over the same name, so successive calls in one test act as
    ''' separate starts of the program that read the stored state.
    ''' </summary>
    Private Function Trial(ByVal type As DM.Type, ByVal expires As String) As DM
        Dim t As New DM
        t.ExpirationType = type
        t.Expires = expires
        t.EncryptionKey = name
        Return t
    End Function

    ''' <summary>
    ''' A date that many days from today, in the current culture's short format; a negative count
    ''' gives a past date.
    ''' </summary>
    Private Shared Function InDays(ByVal days As Integer) As String
        Return Date.Today.AddDays(days).ToShortDateString()
    End Function

    <Fact>
    Public Sub Usage_EachCallUsesOne_ThenExpired()
        ' Limit 2: this first check uses one and leaves 1; the next leaves none yet still passes;
        ' the third is expired.
        Dim t = Trial(DM.Type.dmUsage, "2")
        Assert.False(t.Expired())
        Assert.Equal("There is 1 use remaining for evaluation", t.StatusText)
        Assert.Equal(1, t.StatusUsesRemaining)
        Assert.False(Trial(DM.Type.dmUsage, "2").Expired())
        Dim third = Trial(DM.Type.dmUsage, "2")
        Assert.True(third.Expired())
        Assert.Equal("Expired", third.StatusText)
    End Sub

    <Fact>
    Public Sub Day_CountsFromFirstUse()
        ' The first check starts the count, and a later check on the same day still shows all 7
        ' days.
        Assert.False(Trial(DM.Type.dmDay, "7").Expired())
        Dim later = Trial(DM.Type.dmDay, "7")
        Assert.False(later.Expired())
        Assert.Equal(7, later.StatusDaysRemaining)
        Assert.Equal("There are 7 days remaining for evaluation", later.StatusText)
    End Sub

    <Fact>
    Public Sub Day_CountReached_Expired()
        ' With 0 days the first check still passes, and only a later one is expired.
        Assert.False(Trial(DM.Type.dmDay, "0").Expired())
        Dim later = Trial(DM.Type.dmDay, "0")
        Assert.True(later.Expired())
        Assert.Equal("Expired", later.StatusText)
    End Sub

    <Fact>
    Public Sub Date_DaysUntilTheDate_SameTextOnEveryRun()
        ' The second pass reads the state stored by the first, yet the count stays 10 because it
        ' runs to the fixed date.
        For i = 1 To 2
            Dim t = Trial(DM.Type.dmDate, InDays(10))
            Assert.False(t.Expired())
            Assert.Equal(10, t.StatusDaysRemaining)
            Assert.Equal("There are 10 days remaining for evaluation", t.StatusText)
        Next
    End Sub

    <Fact>
    Public Sub Date_AlreadyPast_Expired()
        Dim t = Trial(DM.Type.dmDate, InDays(-1))
        Assert.True(t.Expired())
        Assert.Equal("Expired", t.StatusText)
        Assert.Equal(0, t.StatusDaysRemaining)
    End Sub

    <Fact>
    Public Sub ChangedExpires_StartsAgain()
        Assert.False(Trial(DM.Type.dmUsage, "1").Expired())
        Assert.True(Trial(DM.Type.dmUsage, "1").Expired())
        Dim more = Trial(DM.Type.dmUsage, "5")
        Assert.False(more.Expired())
        ' The new limit of 5 starts over, and this check uses one of them: 5 − 1 = 4.
        Assert.Equal(4, more.StatusUsesRemaining)

        ' a changed type, and a changed date, start again too
        Assert.False(Trial(DM.Type.dmDate, InDays(3)).Expired())
        Dim moved = Trial(DM.Type.dmDate, InDays(20))
        Assert.False(moved.Expired())
        Assert.Equal(20, moved.StatusDaysRemaining)
    End Sub

    <Fact>
    Public Sub Reset_StartsTheTrialAgain()
        Assert.False(Trial(DM.Type.dmUsage, "1").Expired())
        Assert.True(Trial(DM.Type.dmUsage, "1").Expired())
        Trial(DM.Type.dmUsage, "1").Reset()
        Dim t = Trial(DM.Type.dmUsage, "1")
        Assert.False(t.Expired())
        ' After Reset, this check spends the single allowed use, leaving 0 while not yet expired.
        Assert.Equal("There are 0 uses remaining for evaluation", t.StatusText)
    End Sub

    <Fact>
    Public Sub Errors_ShortKey_BadExpires_NoKey()
        Dim t As New DM
        Assert.Equal("Encryption Key must be at least 4 characters long.",
                     Assert.Throws(Of Exception)(Sub() t.EncryptionKey = "abc").Message)
        ' The only key given to t was refused, so Expired() stops at its own key check.
        Assert.Equal("Encryption Key must be at least two characters long.",
                     Assert.Throws(Of Exception)(Function() t.Expired()).Message)
        Assert.Equal("'Expires' field for type 'dmUsage' must be numeric.",
                     Assert.Throws(Of Exception)(Function() Trial(DM.Type.dmUsage, "ten").Expired()).Message)
        Assert.Equal("'Expires' field for type 'dmDate', must be a valid date (mm/dd/yy).",
                     Assert.Throws(Of Exception)(Function() Trial(DM.Type.dmDate, "someday").Expired()).Message)
    End Sub

End Class
