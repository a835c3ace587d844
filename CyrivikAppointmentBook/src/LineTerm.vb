''' <summary>
''' The cash drawer's line: a serial port named by the "Port" setting of app.config
''' (for example COM1 or /dev/ttyS0), at the port's default settings.
''' </summary>
Public Class LineTerm
    Private mPort As System.IO.Ports.SerialPort
    Private mLine As System.IO.Stream

    ''' <summary>True when the port opened; False when it is not set or cannot be opened.</summary>
    Public Function Open() As Boolean
        Dim name As String = System.Configuration.ConfigurationManager.AppSettings("Port")
        Try
            mPort = New System.IO.Ports.SerialPort(name)
            mPort.Open()
            mLine = mPort.BaseStream
            Return True
        Catch ex As System.IO.IOException
            ' Mono sets the modem lines on opening, which a terminal without them (a pseudo-terminal)
            ' refuses: such a line is written as a device file.
            mPort = Nothing
            Try
                mLine = New System.IO.FileStream(name, System.IO.FileMode.Open, System.IO.FileAccess.Write)
                Return True
            Catch
            End Try
        Catch
        End Try
        mPort = Nothing
        Return False
    End Function

    ''' <summary>Sends each character of the command as one byte.</summary>
    Public Sub TransactCommand(ByVal command As String)
        Dim bytes(command.Length - 1) As Byte
        For i As Integer = 0 To command.Length - 1
            bytes(i) = CByte(Asc(command.Chars(i)) And 255)
        Next
        mLine.Write(bytes, 0, bytes.Length)
        mLine.Flush()
    End Sub

    Public Sub Close()
        If mPort IsNot Nothing Then
            mPort.Close()
        ElseIf mLine IsNot Nothing Then
            mLine.Close()
        End If
        mPort = Nothing
        mLine = Nothing
    End Sub
End Class
