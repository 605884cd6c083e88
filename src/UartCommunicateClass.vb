Imports System.IO.Ports

''' <summary>
''' Sends frames to the SBP-001 and reads its answers over the serial port.
''' </summary>
Public Class UartCommunicateClass

    ''' <summary>
    ''' Sends the whole buffer, then waits waitTime milliseconds for the box to act on it.
    ''' </summary>
    Public Sub write(ByVal buffer As Byte(), ByVal port As SerialPort, ByVal waitTime As Integer)
        port.Write(buffer, 0, buffer.Length)
        System.Threading.Thread.Sleep(waitTime)
    End Sub

    ''' <summary>
    ''' Reads count bytes into buffer (grown if shorter) and returns it. Each wait for more bytes is
    ''' bounded by the port's ReadTimeout, past which a TimeoutException is raised.
    ''' </summary>
    Public Function read(ByVal buffer As Byte(), ByVal count As Integer, ByVal port As SerialPort) As Byte()
        If buffer.Length < count Then ReDim Preserve buffer(count - 1)
        Dim received As Integer = 0
        While received < count
            received += port.Read(buffer, received, count - received)
        End While
        Return buffer
    End Function
End Class
