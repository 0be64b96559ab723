''' <summary>
''' The sync screen's job (receive the device memory, file the readings, send the rest back) and
''' the rules under it. The device end of COM7 is a loopback TCP port served in the test by the
''' program's own XModem sender and receiver.
''' </summary>
Public Class SyncTests

    ' Device records: day, month, year, hour, minute in BCD, a byte, %COHb x10, type code.
    Private Shared ReadOnly A As Byte() = {&H5, &H3, &H24, &H9, &H30, 0, 45, 0}    ' 05/03/2024 09:30 4.5 breath
    Private Shared ReadOnly M As Byte() = {&H7, &H3, &H24, &H8, &H0, 0, 62, 1}     ' 07/03/2024 08:00 6.2 face mask
    Private Shared ReadOnly C As Byte() = {&H6, &H3, &H24, &H14, &H6, 0, 4, 2}     ' 06/03/2024 14:06 0.4 ambient
    Private Shared ReadOnly L As Byte() = {&H7, &H3, &H24, &H11, &H45, 0, 12, 0}   ' 07/03/2024 11:45 1.2 breath
    Private Shared ReadOnly X As Byte() = {&H8, &H3, &H24, &H10, &H0, 0, 30, 0}    ' 08/03/2024 10:00 3.0 breath
    Private Shared ReadOnly Filler As Byte() = {&HBB, &HBB, &HBB, &HBB, &HBB, &HFF, &HFF, 3}
    Private Shared ReadOnly Zero As Byte() = New Byte(7) {}

    ''' <summary>A 1024-byte memory: the records from slot 0, filler in the rest of slots 0 to 20.</summary>
    Private Shared Function Image(ParamArray recs As Byte()()) As Byte()
        Dim mem(1023) As Byte
        For slot = 0 To 20
            Array.Copy(If(slot < recs.Length, recs(slot), Filler), 0, mem, slot * 8, 8)
        Next
        Return mem
    End Function

    ''' <summary>The sync screen shown as showsync leaves it, detection stopped.</summary>
    Private Shared Function Opened() As sync
        FreshApp()
        syncfrm = New sync
        formsopen = 1 : openforms(0) = syncfrm
        syncfrm.Show()
        syncfrm.contimer.Enabled = False
        Return syncfrm
    End Function

    ''' <summary>The screen with mem processed as if just received.</summary>
    Private Shared Function Received(ByVal mem As Byte()) As sync
        Dim f = Opened()
        IO.File.WriteAllBytes(IO.Path.Combine(Application.StartupPath, "toxcodown.txt"), mem)
        Assert.True(f.processdata())
        Return f
    End Function

    Private Shared Function Rows(ByVal f As sync) As String()
        Return f.datain.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) Convert.ToString(c.Value)))).ToArray()
    End Function

    ''' <summary>
    ''' A command on the program's data file through its OleDb stand-in (late bound: the framework
    ''' has types of the same names); ? takes the values in order.
    ''' </summary>
    Private Shared Function Command(ByVal sql As String, ParamArray values() As Object) As Object
        Dim cmd As Object = Activator.CreateInstance(dbconn.GetType().Assembly.GetType("System.Data.OleDb.OleDbCommand"), sql, dbconn)
        For Each v In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd
    End Function

    Private Shared Function Query(ByVal sql As String) As String()
        Dim t As New DataTable, a As Object = Activator.CreateInstance(dbconn.GetType().Assembly.GetType("System.Data.OleDb.OleDbDataAdapter"))
        a.SelectCommand = Command(sql)
        a.Fill(t)
        Return t.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r(0), CDate(r(1)).ToString("dd/MM/yyyy HH:mm"), r(2), r(3), r(4))).ToArray()
    End Function

    <Fact>
    Public Sub ReceivedReadingsAreFiledAndTheRestGoesBackToTheDevice()
        Dim f = Opened()
        Command("INSERT INTO patients (title, firstname, surname) VALUES (?, ?, ?)", "Mrs", "Ann", "Holt").ExecuteNonQuery()
        Using dev As New Device(Image(A, M, C, L, X))
            ' As detection leaves it: the port found, Receive enabled.
            GetType(sync).GetField("commport", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(f, "COM7")
            f.Button1.Enabled = True
            f.Button1.PerformClick()
            Assert.Equal({"05/03/2024", "07/03/2024", "06/03/2024", "07/03/2024", "08/03/2024"}, Rows(f).Select(Function(r) r.Split("|"c)(0)).ToArray())
            f.datain.Rows(0).Cells(5).Value = "Mrs Ann Holt"
            ' Row 2 through <Add New Patient>: the dialog is filled in and saved once it shows.
            Dim fill As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler fill.Tick, Sub()
                                      Dim d = Application.OpenForms.OfType(Of addpatient)().FirstOrDefault()
                                      If d Is Nothing OrElse Not d.Visible Then Return
                                      fill.Stop()
                                      d.title.Text = "Mr" : d.firstname.Text = "Tom" : d.surname.Text = "Baird"
                                      d.addr1.Text = "7 Kirk Road" : d.dob.Value = New Date(1985, 9, 3)
                                      d.Button2.PerformClick()
                                  End Sub
            f.datain.CurrentCell = f.datain.Item(5, 1)
            f.scb.SelectedItem = "<Add New Patient>"
            fill.Dispose()
            Assert.Equal("07/03/2024|08:00|34|6.2|1|Mr Tom Baird|Face mask", Rows(f)(1))
            f.datain.Rows(3).Cells(5).Value = "<Leave On Device>"
            f.datain.Rows(4).Cells(5).Value = "<Discard Reading>"
            Answer(DialogResult.OK)
            f.Button2.PerformClick()
            Assert.Equal({"Finished sending data to ToxCO device, please restart the device to see the changes"}, Seen.ToArray())
            Assert.True(f.IsDisposed)
            Assert.True(dev.Kept.WaitOne(10000))
            Assert.Equal(Image(L), dev.Held)
        End Using
        Assert.Equal({"Holt|05/03/2024 09:30|24|4.5|0", "Ambient|06/03/2024 14:06|0|0.4|2", "Baird|07/03/2024 08:00|34|6.2|1"},
                     Query("SELECT p.surname, r.readingdate, r.ppm, r.cohb, r.testtype FROM readings r JOIN patients p ON p.patientid = r.patientid ORDER BY r.readingdate"))
    End Sub

    <Fact>
    Public Sub BcdPacksTwoDigitsAByteAndReadsTheEmptySlotMarks()
        Dim b As New bcd.bcd
        Assert.Equal(New Byte() {&H5}, b.str2Bcd(5))
        Assert.Equal(New Byte() {&H24}, b.str2Bcd("24"))
        For n = 0 To 99
            Assert.Equal(n.ToString("00"), b.bcd2Str(b.str2Bcd(n)))
        Next
        ' makefile's filler and an unused slot's zero day.
        Assert.Equal("1111", b.bcd2Str(New Byte() {CByte(Asc("»"))}))
        Assert.Equal("00", b.bcd2Str(New Byte() {0}))
    End Sub

    <Fact>
    Public Sub ProcessdataMakesARowForEachFilledSlotOnly()
        Using f = Received(Image(A, Zero, M, Filler, C))
            Assert.Equal({"05/03/2024|09:30|24|4.5|0||Breath test",
                          "07/03/2024|08:00|34|6.2|1||Face mask",
                          "06/03/2024|14:06|0|0.4|2|Ambient|"}, Rows(f))
            Assert.Equal({"Test Date", "Test Time", "PPM", "%COHb", "Patient", "Type"},
                         f.datain.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.HeaderText).ToArray())
            Assert.IsType(Of DataGridViewComboBoxCell)(f.datain.Rows(0).Cells(5))
        End Using
    End Sub

    <Fact>
    Public Sub XModemDeliversAcrossACorruptedAndADroppedBlock()
        Dim data = Enumerable.Range(0, 1000).Select(Function(i) CByte(i Mod 251)).ToArray()
        Dim listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Using near As New Net.Sockets.TcpClient()
            near.Connect(Net.IPAddress.Loopback, CType(listener.LocalEndpoint, Net.IPEndPoint).Port)
            Using far = listener.AcceptTcpClient()
                listener.Stop()
                Dim got() As Byte = Nothing, result As Integer
                Dim rx = far.GetStream()
                ' Each side waits longer than the other's one-second purge, as in the job (3 s, 15 s).
                rx.ReadTimeout = 3000 : rx.WriteTimeout = 1000
                Dim receiver As New Threading.Thread(Sub() result = New XModem.XModem(rx).XmodemReceive(got))
                receiver.Start()
                Dim line As New Lossy With {.Inner = near.GetStream()}
                line.Inner.ReadTimeout = 10000 : line.Inner.WriteTimeout = 1000
                Assert.Equal(1000, New XModem.XModem(line).XmodemTransmit(data, data.Length))
                Assert.True(receiver.Join(30000))
                Assert.Equal(1024, result)
                Assert.Equal(data.Concat(Enumerable.Repeat(CByte(&H1A), 24)).ToArray(), got)
                Assert.Equal({2, 3}, line.Spoiled.ToArray())
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub CheckselWarnsOfTheFirstUnfiledRowAndPassesOnceAllAreFiled()
        Using f = Received(Image(A, M, C))
            f.datain.Rows(0).Cells(5).Value = "<Discard Reading>"
            Answer()
            Assert.False(f.checksel())
            Assert.Equal({"You have not selected patients / options for each reading"}, Seen.ToArray())
            Assert.Equal(New Point(5, 1), f.datain.CurrentCellAddress)
            f.datain.Rows(1).Cells(5).Value = "<Leave On Device>"
            Assert.True(f.checksel())
        End Using
    End Sub

    ''' <summary>A line that garbles the first sending of block 2 and loses the first of block 3.</summary>
    Public Class Lossy
        Public Inner As Net.Sockets.NetworkStream
        Public ReadOnly Spoiled As New List(Of Integer)

        Public Property ReadTimeout As Integer
            Get
                Return Inner.ReadTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.ReadTimeout = value
            End Set
        End Property

        Public Property WriteTimeout As Integer
            Get
                Return Inner.WriteTimeout
            End Get
            Set(ByVal value As Integer)
                Inner.WriteTimeout = value
            End Set
        End Property

        Public Function Read(ByVal buf As Byte(), ByVal off As Integer, ByVal n As Integer) As Integer
            Return Inner.Read(buf, off, n)
        End Function

        Public Sub Write(ByVal buf As Byte(), ByVal off As Integer, ByVal n As Integer)
            If n > 128 AndAlso (buf(1) = 2 Or buf(1) = 3) AndAlso Not Spoiled.Contains(buf(1)) Then
                Spoiled.Add(buf(1))
                If buf(1) = 3 Then Return
                buf = CType(buf.Clone(), Byte()) : buf(50) = buf(50) Xor CByte(&HFF)
            End If
            Inner.Write(buf, off, n)
        End Sub
    End Class

    ''' <summary>
    ''' The device end of COM7 on a free loopback port: "x" answers, "r" sends Held and "s" keeps
    ''' what it receives, each by the program's XModem.
    ''' </summary>
    Private NotInheritable Class Device
        Implements IDisposable
        Public Held As Byte()
        Public ReadOnly Kept As New Threading.ManualResetEvent(False)
        Private ReadOnly listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)

        Public Sub New(ByVal mem As Byte())
            Held = mem
            listener.Start()
            Environment.SetEnvironmentVariable("TOXCO_COM7_PORT", CType(listener.LocalEndpoint, Net.IPEndPoint).Port.ToString())
            Dim t As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
            t.Start()
        End Sub

        Private Sub Serve()
            Do
                Dim client As Net.Sockets.TcpClient
                Try
                    client = listener.AcceptTcpClient()
                Catch
                    Exit Sub
                End Try
                Try
                    Dim s = client.GetStream(), b(0) As Byte, cmd As Char = " "c
                    While s.Read(b, 0, 1) = 1
                        If b(0) <> 10 Then
                            If b(0) <> 13 Then cmd = ChrW(b(0))
                            Continue While
                        End If
                        s.ReadTimeout = 3000 : s.WriteTimeout = 3000
                        Dim xm As New XModem.XModem(s), got() As Byte = Nothing
                        If cmd = "x"c Then s.Write(Text.Encoding.ASCII.GetBytes("test device" & vbCrLf), 0, 13)
                        If cmd = "r"c Then xm.XmodemTransmit(Held, Held.Length)
                        If cmd = "s"c AndAlso xm.XmodemReceive(got) > 0 Then Held = got : Kept.Set()
                        s.ReadTimeout = Threading.Timeout.Infinite
                    End While
                Catch
                End Try
                client.Close()
            Loop
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            listener.Stop()
            Environment.SetEnvironmentVariable("TOXCO_COM7_PORT", Nothing)
        End Sub
    End Class
End Class
