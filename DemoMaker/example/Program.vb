' Example: mono DemoMakerExample.exe <date|day|usage> <limit> <name> [reset]
' Checks the trial named <name> (used as the EncryptionKey) and prints its status,
' or, with "reset", deletes the trial's stored state.
Module Program
    Function Main(ByVal args() As String) As Integer
        If args.Length < 3 Then
            Console.WriteLine("usage: DemoMakerExample.exe <date|day|usage> <limit> <name> [reset]")
            Return 2
        End If
        Dim trial As New DemoMaker.DemoMaker
        Dim typeName As String = If(args(0).ToLower().StartsWith("dm"), args(0), "dm" & args(0))
        trial.ExpirationType = CType([Enum].Parse(GetType(DemoMaker.DemoMaker.Type), typeName, True), DemoMaker.DemoMaker.Type)
        trial.Expires = args(1)
        trial.EncryptionKey = args(2)
        If args.Length > 3 AndAlso args(3).ToLower() = "reset" Then
            trial.Reset()
            Console.WriteLine("Trial reset.")
            Return 0
        End If
        Dim isExpired As Boolean = trial.Expired()
        Console.WriteLine(trial.StatusText)
        If trial.ExpirationType = DemoMaker.DemoMaker.Type.dmUsage Then
            Console.WriteLine("Uses remaining: " & trial.StatusUsesRemaining)
        Else
            Console.WriteLine("Days remaining: " & trial.StatusDaysRemaining)
        End If
        Return If(isExpired, 1, 0)
    End Function
End Module
