Namespace XModem
    ''' <summary>
    ''' XModem with 128-byte blocks (1K blocks are accepted on receive), checksum or CRC-16 as the
    ''' receiver asks, EOT and CAN. The one sender and the one receiver of the whole tree: senddevdata
    ''' sends with it, and the stand-ins (CdrvLibNet.ReceiveFiles and the device) reuse it.
    ''' The port is late bound: anything with Read(buffer, offset, count), Write(buffer, offset,
    ''' count), ReadTimeout and WriteTimeout works (SerialPort, NetworkStream). Each wait lasts the
    ''' port's ReadTimeout and each write is bounded by its WriteTimeout.
    ''' </summary>
    Public Class XModem
        Private Const SOH As Integer = 1, STX As Integer = 2, EOT As Integer = 4, ACK As Integer = 6
        Private Const NAK As Integer = &H15, CAN As Integer = &H18, CRCC As Integer = &H43
        Private Const SILENT As Integer = -1, GONE As Integer = -2
        Private Const MAXRETRY As Integer = 10
        Private ReadOnly port As Object

        Public Sub New(ByVal port As Object)
            Me.port = port
        End Sub

        ''' <summary>
        ''' Sends count bytes of data, the last block padded with &amp;H1A. A block is sent again on
        ''' NAK, on a "C" (the receiver never saw the first block) or when no reply comes. Returns
        ''' count (&gt;0) when the EOT is acknowledged, else -1 cancelled by the receiver, -2 the
        ''' receiver never asked (three read timeouts), -3 a block failed MAXRETRY times, -4 EOT not
        ''' acknowledged, -5 the line was lost.
        ''' </summary>
        Public Function XmodemTransmit(ByVal data() As Byte, ByVal count As Integer) As Integer
            Dim useCrc As Boolean, silences As Integer = 0, c As Integer
            Do  ' the receiver asks with "C" for CRC or NAK for the checksum
                c = GetByte()
                If c = CRCC Or c = NAK Then useCrc = (c = CRCC) : Exit Do
                If c = CAN AndAlso GetByte() = CAN Then Return -1
                If c = GONE Then Return -5
                If c = SILENT Then silences += 1 : If silences >= 3 Then Cancel() : Return -2
            Loop
            Dim blk(132) As Byte, blkLen As Integer = If(useCrc, 133, 132), num As Integer = 1
            For pos As Integer = 0 To count - 1 Step 128
                blk(0) = SOH : blk(1) = CByte(num And 255) : blk(2) = CByte(255 - (num And 255))
                For i As Integer = 0 To 127
                    blk(3 + i) = If(pos + i < count, data(pos + i), CByte(&H1A))
                Next
                Dim chk As Integer = Check(blk, 3, 128, useCrc)
                If useCrc Then blk(131) = CByte(chk >> 8) : blk(132) = CByte(chk And 255) Else blk(131) = CByte(chk)
                Dim acked As Boolean = False
                For attempt As Integer = 1 To MAXRETRY
                    If Not Send(blk, blkLen) Then Return -5
                    c = WaitReply()
                    If c = ACK Then acked = True : Exit For
                    If c = CAN AndAlso GetByte() = CAN Then Return -1
                    If c = GONE Then Return -5
                    If c <> SILENT Then Purge() ' NAK, or a "C" still asking for the first block
                Next  ' send the block again
                If Not acked Then Cancel() : Return -3
                num += 1
            Next
            For attempt As Integer = 1 To MAXRETRY
                If Not Send(New Byte() {EOT}, 1) Then Return -5
                c = WaitReply()
                If c = ACK Then Return count
                If c = GONE Then Return -5
            Next
            Return -4
        End Function

        ''' <summary>
        ''' Receives a transfer into data: "C" (CRC) is asked three times, then NAK (checksum), up to
        ''' MAXRETRY asks one read timeout apart. Bad or missing blocks are NAKed (after a second of
        ''' quiet), a repeated block is ACKed and dropped. Returns the bytes received, padding
        ''' included (&gt;0), else 0 an empty transfer, -1 cancelled by the sender, -2 no sender, -3
        ''' too many errors or a block out of sequence, -5 the line was lost.
        ''' </summary>
        Public Function XmodemReceive(ByRef data() As Byte) As Integer
            Dim got As New System.IO.MemoryStream, useCrc As Boolean = True, started As Boolean = False
            Dim asks As Integer = 0, errors As Integer = 0, expect As Integer = 1, ask As Boolean = True
            Do
                If ask And Not started Then
                    asks += 1
                    If asks > MAXRETRY Then Return -2
                    useCrc = asks <= 3
                    If Not Send(New Byte() {If(useCrc, CRCC, NAK)}, 1) Then Return -5
                End If
                ask = False
                Dim c As Integer = GetByte(), reply As Integer = -1
                Select Case c
                    Case SOH, STX
                        started = True ' the check type is settled from the first block on
                        Dim size As Integer = If(c = STX, 1024, 128)
                        Dim rest(size + If(useCrc, 3, 2)) As Byte
                        Dim r As Integer = ReadExact(rest)
                        If r = GONE Then Return -5
                        Dim chk As Integer = Check(rest, 2, size, useCrc)
                        If r = rest.Length AndAlso CInt(rest(0)) + rest(1) = 255 AndAlso
                           If(useCrc, CInt(rest(size + 2)) * 256 + rest(size + 3), CInt(rest(size + 2))) = chk Then
                            errors = 0 : reply = ACK
                            If rest(0) = (expect And 255) Then
                                got.Write(rest, 2, size) : expect += 1
                            ElseIf rest(0) <> ((expect - 1) And 255) Then
                                Cancel() : Return -3
                            End If
                        Else
                            errors += 1 : Purge() : reply = NAK
                        End If
                    Case EOT
                        If Not Send(New Byte() {ACK}, 1) Then Return -5
                        data = got.ToArray()
                        Return data.Length
                    Case CAN
                        If GetByte() = CAN Then Return -1
                    Case SILENT
                        If started Then errors += 1 : reply = NAK Else ask = True
                    Case GONE
                        Return -5
                End Select  ' any other byte is line noise and is skipped
                If errors > MAXRETRY Then Cancel() : Return -3
                If reply >= 0 AndAlso Not Send(New Byte() {CByte(reply)}, 1) Then Return -5
            Loop
        End Function

        ' The next ACK, NAK, "C" or CAN (other bytes are line noise), SILENT or GONE.
        Private Function WaitReply() As Integer
            Do
                Dim c As Integer = GetByte()
                If c = ACK Or c = NAK Or c = CRCC Or c = CAN Or c < 0 Then Return c
            Loop
        End Function

        ' One byte; SILENT after the read timeout; GONE when the line is closed or broken.
        Private Function GetByte() As Integer
            Dim b(0) As Byte
            Dim r As Integer = ReadSome(b, 0, 1)
            Return If(r = 1, CInt(b(0)), r)
        End Function

        ' Fills buf; returns its length, SILENT when the sender stops half way, or GONE.
        Private Function ReadExact(ByVal buf() As Byte) As Integer
            Dim have As Integer = 0
            While have < buf.Length
                Dim r As Integer = ReadSome(buf, have, buf.Length - have)
                If r < 0 Then Return r
                have += r
            End While
            Return have
        End Function

        Private Function ReadSome(ByVal buf() As Byte, ByVal off As Integer, ByVal n As Integer) As Integer
            Try
                Dim r As Integer = port.Read(buf, off, n)
                Return If(r > 0, r, GONE)
            Catch ex As TimeoutException
                Return SILENT
            Catch ex As System.IO.IOException
                ' A NetworkStream reports its read timeout as an IOException over a socket error.
                Dim se = TryCast(ex.InnerException, System.Net.Sockets.SocketException)
                If se IsNot Nothing AndAlso (se.SocketErrorCode = System.Net.Sockets.SocketError.TimedOut Or
                                            se.SocketErrorCode = System.Net.Sockets.SocketError.WouldBlock) Then Return SILENT
                Return GONE
            Catch ex As Exception
                Return GONE
            End Try
        End Function

        Private Function Send(ByVal buf() As Byte, ByVal n As Integer) As Boolean
            Try
                port.Write(buf, 0, n)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ' Reads until the line has been quiet for a second (or the read timeout, if shorter).
        Private Sub Purge()
            Dim keep As Integer = port.ReadTimeout
            port.ReadTimeout = If(keep > 0 AndAlso keep < 1000, keep, 1000)
            Dim junk(1023) As Byte
            While ReadSome(junk, 0, junk.Length) > 0
            End While
            port.ReadTimeout = keep
        End Sub

        Private Sub Cancel()
            Send(New Byte() {CAN, CAN, CAN}, 3)
        End Sub

        ' CRC-16/XMODEM (polynomial &H1021, start 0) or the 8-bit sum of n bytes from off.
        Private Shared Function Check(ByVal buf() As Byte, ByVal off As Integer, ByVal n As Integer, ByVal useCrc As Boolean) As Integer
            Dim v As Integer = 0
            For i As Integer = off To off + n - 1
                If useCrc Then
                    v = v Xor (CInt(buf(i)) << 8)
                    For k As Integer = 1 To 8
                        v = If((v And &H8000) <> 0, (v << 1) Xor &H1021, v << 1) And &HFFFF
                    Next
                Else
                    v = (v + buf(i)) And 255
                End If
            Next
            Return v
        End Function
    End Class
End Namespace
