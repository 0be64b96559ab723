' Stand-in for the breath CO monitor on the end of the serial line (see README.md here). It registers
' COM<n> where getpossibles (src/bits.vb) looks, in Mono's registry, serves the SerialPort stand-in
' (stubs/SerialPort.vb) on TCP 127.0.0.1:$TOXCO_COM<n>_PORT (default 4000 + n) and keeps a 1024-byte
' memory of 20 eight-byte readings: day, month, two-digit year, hour, minute in BCD, a byte (0),
' %COHb x10, type code (0 breath, 1 face mask, 2 ambient). "x" CRLF answers its identity, "r" CRLF
' sends the memory by XModem, "s" CRLF receives a new one by XModem. It holds only the readings it
' is given. Built by codevice.vbproj with src/XModem.vb and src/bcd.vb.
Namespace DeviceStandIn
    Module Device
        Private ReadOnly memory(1023) As Byte
        Private ReadOnly gate As New Object, printing As New Object
        Private serial As String, com As Integer = 3

        Function Main(ByVal args() As String) As Integer
            Dim readings As New List(Of String)
            Try
                For i As Integer = 0 To args.Length - 1
                    Select Case args(i)
                        Case "--com" : i += 1 : com = CInt(args(i))
                        Case "--serial" : i += 1 : serial = args(i)
                        Case "--file" : i += 1 : readings.AddRange(System.IO.File.ReadAllLines(args(i)))
                        Case Else : readings.Add(args(i))
                    End Select
                Next
                ' A running Mono process keeps the PortName it first read for a serial, so each COM
                ' number gets its own serial unless one is given.
                If serial Is Nothing Then serial = "SIM" & com.ToString("0000")
                readings.RemoveAll(Function(l) l.Trim() = "" OrElse l.Trim().StartsWith("#"))
                If readings.Count > 20 Then Throw New ArgumentException("the memory holds 20 readings")
                For slot As Integer = 0 To 20 ' every slot empty, as makefile leaves them
                    For j As Integer = 0 To 4 : memory(slot * 8 + j) = &HBB : Next
                    memory(slot * 8 + 5) = &HFF : memory(slot * 8 + 6) = &HFF : memory(slot * 8 + 7) = 3
                Next
                For slot As Integer = 0 To readings.Count - 1
                    Store(slot, readings(slot))
                Next
            Catch ex As Exception
                Console.Error.WriteLine("codevice: " & ex.Message & vbLf &
                    "usage: codevice.exe [--com N] [--serial S] [--file readings.txt] [""DD/MM/YYYY HH:MM %COHb breath|mask|ambient"" ...]")
                Return 2
            End Try

            Try
                Using k = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Enum\USB\VID_1B45&PID_ABBA\" & serial & "\Device Parameters")
                    k.SetValue("PortName", "COM" & com)
                End Using
                Say("registered serial " & serial & " as COM" & com & " under HKLM\SYSTEM\CurrentControlSet\Enum\USB\VID_1B45&PID_ABBA")
            Catch ex As Exception
                Say("could not register COM" & com & " in HKLM (" & ex.Message & "); set MONO_REGISTRY_PATH, see README.md")
            End Try

            Dim setting As String = Environment.GetEnvironmentVariable("TOXCO_COM" & com & "_PORT")
            Dim tcp As Integer = If(String.IsNullOrEmpty(setting), 4000 + com, CInt(setting))
            Dim listener As New System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, tcp)
            listener.Start()
            Say("serving COM" & com & " on 127.0.0.1:" & tcp)
            Show()
            Do
                Dim line As New System.Threading.Thread(AddressOf Serve)
                line.IsBackground = True
                line.Start(listener.AcceptTcpClient())
            Loop
        End Function

        ' One reading "DD/MM/YYYY HH:MM %COHb type" (spaces or commas between) into a slot.
        Private Sub Store(ByVal slot As Integer, ByVal reading As String)
            Dim f() As String = reading.Split(New Char() {" "c, ","c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If f.Length <> 4 Then Throw New FormatException("not a reading: " & reading)
            Dim d() As String = f(0).Split("/"c), t() As String = f(1).Split(":"c)
            Dim tenths As Integer = CInt(Math.Round(Double.Parse(f(2), Globalization.CultureInfo.InvariantCulture) * 10))
            Dim kind As Integer = If(IsNumeric(f(3)), CInt(f(3)), Array.IndexOf(New String() {"breath", "mask", "ambient"}, f(3).ToLower()))
            Dim v() As Integer = {CInt(d(0)), CInt(d(1)), CInt(d(2)) Mod 100, CInt(t(0)), CInt(t(1))}
            If v(0) < 1 Or v(0) > 31 Or v(1) < 1 Or v(1) > 12 Or v(3) > 23 Or v(4) > 59 Or tenths < 0 Or tenths > 255 Or kind < 0 Or kind > 2 Then
                Throw New FormatException("out of range: " & reading)
            End If
            Dim b As New bcd.bcd
            For j As Integer = 0 To 4
                memory(slot * 8 + j) = b.str2Bcd(v(j).ToString())(0)
            Next
            memory(slot * 8 + 5) = 0 : memory(slot * 8 + 6) = CByte(tenths) : memory(slot * 8 + 7) = CByte(kind)
        End Sub

        ' One connection is one opening of the port; commands end with LF, the last character counts.
        Private Sub Serve(ByVal o As Object)
            Dim client As System.Net.Sockets.TcpClient = o, line As String = ""
            client.NoDelay = True
            Say("port opened")
            Try
                Dim s As System.Net.Sockets.NetworkStream = client.GetStream(), b(0) As Byte
                While s.Read(b, 0, 1) = 1
                    If b(0) = 10 Then
                        If line <> "" Then Command(Char.ToLower(line(line.Length - 1)), s)
                        line = ""
                    ElseIf b(0) <> 13 And line.Length < 80 Then
                        line &= ChrW(b(0))
                    End If
                End While
            Catch
            End Try
            client.Close()
            Say("port closed")
        End Sub

        Private Sub Command(ByVal c As Char, ByVal s As System.Net.Sockets.NetworkStream)
            SyncLock gate
                Dim r As Integer
                Select Case c
                    Case "x"c
                        Dim id() As Byte = System.Text.Encoding.ASCII.GetBytes("CO monitor stand-in, serial " & serial & vbCrLf)
                        s.Write(id, 0, id.Length)
                        Say("x: identity sent")
                    Case "r"c
                        Say("r: sending the memory by XModem")
                        s.ReadTimeout = 10000 : s.WriteTimeout = 1500
                        r = New XModem.XModem(s).XmodemTransmit(memory, memory.Length)
                        s.ReadTimeout = System.Threading.Timeout.Infinite
                        Say("r: " & If(r > 0, "sent " & r & " bytes", "transfer failed (" & r & ")"))
                        Show()
                    Case "s"c
                        Say("s: receiving a new memory by XModem")
                        s.ReadTimeout = 3000 : s.WriteTimeout = 1500
                        Dim data() As Byte = Nothing
                        r = New XModem.XModem(s).XmodemReceive(data)
                        s.ReadTimeout = System.Threading.Timeout.Infinite
                        If r > 0 Then
                            Array.Clear(memory, 0, memory.Length)
                            Array.Copy(data, memory, Math.Min(r, memory.Length))
                        End If
                        Say("s: " & If(r > 0, "received " & r & " bytes, kept as the memory", "transfer failed (" & r & "), memory unchanged"))
                        Show()
                End Select
            End SyncLock
        End Sub

        ' Prints the 20 slots as processdata (sync.vb) reads them; a run of empty slots is one line.
        Private Sub Show()
            Dim b As New bcd.bcd, text As New System.Text.StringBuilder("memory of serial " & serial & ":")
            Dim kinds() As String = {"breath", "face mask", "ambient"}, f(4) As String, runFrom As Integer = 0
            For slot As Integer = 0 To 20
                Dim day As String = If(slot < 20, b.bcd2Str(New Byte() {memory(slot * 8)}), "")
                Dim empty As Boolean = day = "00" Or day = "1111"
                If runFrom > 0 AndAlso (Not empty Or day <> f(0)) Then
                    text.Append(vbLf & "  slot " & runFrom & If(slot - 1 > runFrom, "-" & slot, "") & ": empty (day " & f(0) & ")")
                    runFrom = 0
                End If
                If slot = 20 Then Exit For
                For j As Integer = 0 To 4
                    f(j) = b.bcd2Str(New Byte() {memory(slot * 8 + j)})
                Next
                Dim kind As Integer = memory(slot * 8 + 7)
                If empty Then
                    If runFrom = 0 Then runFrom = slot + 1
                Else
                    text.Append(vbLf & "  slot " & (slot + 1) & ": " & f(0) & "/" & f(1) & "/" & f(2) & " " & f(3) & ":" & f(4) & "  " &
                                (memory(slot * 8 + 6) / 10).ToString("0.0", Globalization.CultureInfo.InvariantCulture) & " %COHb  " &
                                If(kind <= 2, kinds(kind), "type code " & kind) & "  (byte 5: " & memory(slot * 8 + 5) & ")")
                End If
            Next
            Say(text.ToString())
        End Sub

        Private Sub Say(ByVal text As String)
            SyncLock printing
                Console.WriteLine(Date.Now.ToString("HH:mm:ss") & " " & text)
            End SyncLock
        End Sub
    End Module
End Namespace
