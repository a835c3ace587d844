''' <summary>
''' The cash drawer's line: a serial port named by the "Port" setting of app.config
''' (for example COM1 or /dev/ttyS0), at the port's default settings.
''' </summary>
Public Class LineTerm
    Private mPort As System.IO.Ports.SerialPort

    ''' <summary>True when the port opened; False when it is not set or cannot be opened.</summary>
    Public Function Open() As Boolean
        Try
            mPort = New System.IO.Ports.SerialPort(System.Configuration.ConfigurationManager.AppSettings("Port"))
            mPort.Open()
            Return True
        Catch
            mPort = Nothing
            Return False
        End Try
    End Function

    ''' <summary>Sends each character of the command as one byte.</summary>
    Public Sub TransactCommand(ByVal command As String)
        Dim bytes(command.Length - 1) As Byte
        For i As Integer = 0 To command.Length - 1
            bytes(i) = CByte(Asc(command.Chars(i)) And 255)
        Next
        mPort.Write(bytes, 0, bytes.Length)
    End Sub

    Public Sub Close()
        If mPort IsNot Nothing Then mPort.Close()
        mPort = Nothing
    End Sub
End Class
