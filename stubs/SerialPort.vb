' Stand-in for System.IO.Ports.SerialPort (and its DataReceived event types), used by sync.vb,
' initialisecomm (bits.vb), the designers of sync and outerwin, and the CdrvLibNet stand-in.
' COM<n> is a TCP connection to 127.0.0.1, port $TOXCO_COM<n>_PORT (environment variable; default
' 4000 + n), served by the device stand-in in stubs/device. Open fails with an IOException when
' nothing listens there, as for an unplugged device. The line settings are kept but change nothing.
' A type written in the program's source is bound ahead of the framework's one of the same full
' name ("Global." keeps it out of the root namespace). The framework's Parity, StopBits and
' Handshake enums stay usable; the event arguments and handler are redefined because the
' framework's arguments cannot be constructed.
Namespace Global.System.IO.Ports
    Public Delegate Sub SerialDataReceivedEventHandler(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)

    Public Class SerialDataReceivedEventArgs
        Inherits EventArgs
    End Class

    Public Class SerialPort
        Inherits System.ComponentModel.Component
        Private sock As System.Net.Sockets.Socket, gone As Boolean
        Private ReadOnly inbuf As New List(Of Byte)

        ''' <summary>Raised on the receiving thread once BytesToRead reaches ReceivedBytesThreshold.</summary>
        Public Event DataReceived As SerialDataReceivedEventHandler
        Public Property PortName As String = "COM1"
        Public Property BaudRate As Integer = 9600
        Public Property Parity As Parity = Parity.None
        Public Property DataBits As Integer = 8
        Public Property StopBits As StopBits = StopBits.One
        Public Property Handshake As Handshake = Handshake.None
        Public Property ParityReplace As Byte = 63
        Public Property ReceivedBytesThreshold As Integer = 1
        ''' <summary>True drops received zero bytes, as the real port does.</summary>
        Public Property DiscardNull As Boolean
        Public Property RtsEnable As Boolean
        Public Property DtrEnable As Boolean
        Public Property ReadBufferSize As Integer = 4096
        Public Property WriteBufferSize As Integer = 2048
        ''' <summary>Milliseconds, -1 for none: Read throws TimeoutException, Write too.</summary>
        Public Property ReadTimeout As Integer = -1
        Public Property WriteTimeout As Integer = -1

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return sock IsNot Nothing
            End Get
        End Property

        Public ReadOnly Property BytesToRead As Integer
            Get
                SyncLock inbuf
                    Return inbuf.Count
                End SyncLock
            End Get
        End Property

        Public Sub Open()
            If IsOpen Then Throw New InvalidOperationException("The port is already open.")
            Dim n As Integer
            If PortName Is Nothing OrElse Not PortName.StartsWith("COM", StringComparison.OrdinalIgnoreCase) OrElse Not Integer.TryParse(PortName.Substring(3), n) Then
                Throw New ArgumentException("The given port name does not start with COM/com or does not resolve to a valid serial port.", "PortName")
            End If
            Dim setting As String = Environment.GetEnvironmentVariable("TOXCO_COM" & n & "_PORT")
            Dim s As New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Stream, System.Net.Sockets.ProtocolType.Tcp)
            Try
                s.Connect(System.Net.IPAddress.Loopback, If(String.IsNullOrEmpty(setting), 4000 + n, CInt(setting)))
            Catch ex As System.Net.Sockets.SocketException
                s.Close()
                Throw New System.IO.IOException("The port '" & PortName & "' does not exist.", ex)
            End Try
            s.NoDelay = True
            SyncLock inbuf
                inbuf.Clear() : gone = False : sock = s
            End SyncLock
            Dim pump As New System.Threading.Thread(AddressOf Receive)
            pump.IsBackground = True
            pump.Start(s)
        End Sub

        ' Moves what arrives into the input buffer until this connection closes.
        Private Sub Receive(ByVal o As Object)
            Dim s As System.Net.Sockets.Socket = o, b(4095) As Byte, n As Integer
            Do
                Try
                    n = s.Receive(b)
                Catch
                    n = 0
                End Try
                SyncLock inbuf
                    If s IsNot sock Then Exit Sub
                    For i As Integer = 0 To n - 1
                        If b(i) <> 0 Or Not DiscardNull Then inbuf.Add(b(i))
                    Next
                    If n = 0 Then gone = True
                    System.Threading.Monitor.PulseAll(inbuf)
                End SyncLock
                If n = 0 Then Exit Sub
                If BytesToRead >= ReceivedBytesThreshold Then RaiseEvent DataReceived(Me, New SerialDataReceivedEventArgs())
            Loop
        End Sub

        ''' <summary>Waits up to ReadTimeout for at least one byte and returns up to count bytes.</summary>
        Public Function Read(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer) As Integer
            Dim until As Date = Date.UtcNow.AddMilliseconds(Math.Max(ReadTimeout, 0))
            SyncLock inbuf
                Do While inbuf.Count = 0
                    If sock Is Nothing Then Throw New InvalidOperationException("The port is closed.")
                    If gone Then Throw New System.IO.IOException("The device on " & PortName & " has gone.")
                    Dim left As Integer = If(ReadTimeout < 0, -1, CInt(Math.Max(0, (until - Date.UtcNow).TotalMilliseconds)))
                    If left = 0 Then Throw New TimeoutException("The operation has timed out.")
                    System.Threading.Monitor.Wait(inbuf, left)
                Loop
                Dim n As Integer = Math.Min(count, inbuf.Count)
                inbuf.CopyTo(0, buffer, offset, n)
                inbuf.RemoveRange(0, n)
                Return n
            End SyncLock
        End Function

        ''' <summary>Everything received so far, as ASCII text (the real port's default encoding).</summary>
        Public Function ReadExisting() As String
            SyncLock inbuf
                If sock Is Nothing Then Throw New InvalidOperationException("The port is closed.")
                Dim text As String = System.Text.Encoding.ASCII.GetString(inbuf.ToArray())
                inbuf.Clear()
                Return text
            End SyncLock
        End Function

        Public Sub Write(ByVal buffer() As Byte, ByVal offset As Integer, ByVal count As Integer)
            Dim s As System.Net.Sockets.Socket = sock
            If s Is Nothing Then Throw New InvalidOperationException("The port is closed.")
            s.SendTimeout = Math.Max(WriteTimeout, 0)
            Try
                s.Send(buffer, offset, count, System.Net.Sockets.SocketFlags.None)
            Catch ex As System.Net.Sockets.SocketException
                If ex.SocketErrorCode = System.Net.Sockets.SocketError.TimedOut Or ex.SocketErrorCode = System.Net.Sockets.SocketError.WouldBlock Then
                    Throw New TimeoutException("The write timed out.")
                End If
                Throw New System.IO.IOException(ex.Message, ex)
            End Try
        End Sub

        Public Sub DiscardInBuffer()
            SyncLock inbuf
                inbuf.Clear()
            End SyncLock
        End Sub

        ''' <summary>Nothing waits: written bytes are handed to the connection at once.</summary>
        Public Sub DiscardOutBuffer()
        End Sub

        Public Sub Close()
            Dim s As System.Net.Sockets.Socket
            SyncLock inbuf
                s = sock : sock = Nothing : inbuf.Clear()
                System.Threading.Monitor.PulseAll(inbuf)
            End SyncLock
            If s IsNot Nothing Then
                Try
                    s.Shutdown(System.Net.Sockets.SocketShutdown.Both)
                Catch
                End Try
                s.Close()
            End If
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
