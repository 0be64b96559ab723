' Stand-in for the WCSC.Commdrv serial library's CdrvLibNet, as getdevdata (sync.vb) and checkver
' (validate.vb) call it: port number n opens COM<n> through the SerialPort stand-in
' (stubs/SerialPort.vb, so over TCP to the device stand-in), and ReceiveFiles receives by the XModem
' receiver in src/XModem.vb into the file. sync.vb and validate.vb spell the enum members
' differently, so both spellings are given with the same values.
Namespace Global.WCSC.Commdrv
    Public Class CdrvLibNet
        Public Enum CommStatus
            Success = 0
            COMMSTAT_SUCCESS = 0
            Failure = -1
        End Enum

        Public Enum FileXferProt
            XModem = 1
            XFERPROT_XMODEM = 1
        End Enum

        Private baud As Integer = 115200
        Private port As System.IO.Ports.SerialPort

        Public Sub SetBaud(ByVal rate As Integer)
            baud = rate
        End Sub

        Public Function OpenComPort(ByVal portNumber As Integer, ByVal inSize As Integer, ByVal outSize As Integer) As CommStatus
            Dim p As New System.IO.Ports.SerialPort
            p.PortName = "COM" & portNumber : p.BaudRate = baud : p.ReadBufferSize = inSize : p.WriteBufferSize = outSize
            Try
                p.Open()
            Catch
                Return CommStatus.Failure
            End Try
            port = p
            Return CommStatus.Success
        End Function

        Public Function PutString(ByVal text As String) As CommStatus
            Try
                Dim b() As Byte = System.Text.Encoding.ASCII.GetBytes(text)
                port.Write(b, 0, b.Length)
                Return CommStatus.Success
            Catch
                Return CommStatus.Failure
            End Try
        End Function

        ''' <summary>Whatever has arrived, as text ("" when nothing has or the port is shut).</summary>
        Public Function GetString() As String
            Try
                Return port.ReadExisting()
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Receives one XModem transfer (reads time out after 3 s) and writes it to fileName. The
        ''' third argument is accepted and not used.
        ''' </summary>
        Public Function ReceiveFiles(ByVal protocol As FileXferProt, ByVal fileName As String, ByVal flag As Boolean) As CommStatus
            If port Is Nothing Then Return CommStatus.Failure
            port.ReadTimeout = 3000 : port.WriteTimeout = 1500
            Dim data() As Byte = Nothing
            If New Global.Elvavik.XModem.XModem(port).XmodemReceive(data) <= 0 Then Return CommStatus.Failure
            Try
                System.IO.File.WriteAllBytes(fileName, data)
            Catch
                Return CommStatus.Failure
            End Try
            Return CommStatus.Success
        End Function

        Public Sub FlushTransmitBuffer()
            If port IsNot Nothing Then port.DiscardOutBuffer()
        End Sub

        Public Sub FlushReceiveBuffer()
            If port IsNot Nothing Then port.DiscardInBuffer()
        End Sub

        ''' <summary>Transfers here finish before ReceiveFiles returns, so there is nothing to stop.</summary>
        Public Sub Abort()
        End Sub

        Public Sub CloseComPort()
            If port IsNot Nothing Then port.Close()
            port = Nothing
        End Sub
    End Class
End Namespace
