Imports System.IO.Ports

Public Class sync
    ''' <summary>
    ''' Event guard shared by the grid handlers. It is 1 while data is loaded or the form is
    ''' translated, 2 while a combo choice is written into a cell, 3 while focus is moved by code so
    ''' CellLeave keeps scb, and 0 otherwise.
    ''' </summary>
    Dim ignoreme As Integer = 0
    Dim possports As String()
    Dim commport As String
    ''' <summary>
    ''' Probe state: 0 means waiting for a reply, 1 means reply text arrived, 2 means nothing
    ''' arrived, 3 means the form is closing and any waiting loop must stop.
    ''' </summary>
    Dim checkedit As Integer
    ''' <summary>
    ''' This is 1 while a probe waits for its reply, and DataReceived only forwards data then.
    ''' </summary>
    Dim doit As Integer = 0
    Dim syncopen As Boolean = False
    Dim gapppos As String
    Dim tempread As New DataTable
    Public scb As ComboBox

    Delegate Sub myDelegate()
    Dim celldoing As DataGridViewCell
    Dim rowdoing As Integer


    ''' <summary>
    ''' Columns are used by position, not by these variable names: 0 date, 1 time, 2 ppm, 3 %COHb, 4
    ''' type code (hidden), 5 patient or option, 6 type text. processdata, resetlist, savedata and
    ''' makefile all rely on this order.
    ''' </summary>
    Sub New()
        InitializeComponent()
        Dim daycol As New DataColumn
        Dim timecol As New DataColumn
        Dim patientcol As New DataColumn
        Dim ppmcol As New DataColumn
        Dim cohbcol As New DataColumn
        Dim typecol As New DataColumn
        Dim delcol As New DataColumn


        'Set the data column
        tempread.Columns.Add(daycol)
        tempread.Columns.Add(timecol)
        tempread.Columns.Add(patientcol)
        tempread.Columns.Add(ppmcol)
        tempread.Columns.Add(cohbcol)
        tempread.Columns.Add(delcol)
        tempread.Columns.Add(typecol)
    End Sub
    Function autoclose() As Boolean
        outerwin.hidesync()

        ' This always returns True.
        Return True
    End Function

    Private Sub sync_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Set me
        Me.HelpProvider1.HelpNamespace = gapppos & "\toxco.chm"
        'Us the index as it 
        Me.HelpProvider1.SetHelpKeyword(Me, 4)


        'translate the form
        poplang()

        'Start the Timer
        Me.contimer.Enabled = True


    End Sub


    Private Sub sync_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        ' With gscalex at 1 and the designer width of 699, the group box gets 675, as in the
        ' designer.
        Me.GroupBox1.Width = Me.Width - 24 * gscalex
        Me.GroupBox1.Height = Me.Height - 128 * gscalex

        Me.GroupBox2.Left = Me.Width - Me.GroupBox2.Width - 12 * gscalex


        'Resize the datagridview
        Me.datain.Width = Me.GroupBox1.Width - 12 * gscalex
        Me.datain.Height = Me.GroupBox1.Height - 25 * gscalex

        'resize the columns
        If Me.datain.ColumnCount > 0 Then
            'If the size is large enough resize the columns
            If Me.datain.Width >= 650 Then

                'resize column 1
                With Me.datain.Columns(0)
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .Width = 0.18 * Me.datain.Width
                    .ReadOnly = True
                    'Translate the column
                    If glanguageid > 0 Then
                        Dim testtext As Object = ""
                        testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col1' and languageid = " & glanguageid)
                        If testtext <> "" Then
                            ' A translated header has its colons removed and is trimmed, so
                            ' "Patient:" shows as "Patient". An empty translation falls back to
                            ' the English text.
                            .HeaderText = Trim(Replace(testtext, ":", ""))
                        Else
                            .HeaderText = "Test Date"
                        End If
                    Else
                        .HeaderText = "Test Date"
                    End If
                    .MinimumWidth = 0.14 * Me.datain.Width
                End With

                'resize column 2
                With Me.datain.Columns(1)
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .Width = 0.15 * Me.datain.Width
                    .ReadOnly = True
                    'Translate the column
                    If glanguageid > 0 Then
                        Dim testtext As Object = ""
                        testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col2' and languageid = " & glanguageid)
                        If testtext <> "" Then
                            .HeaderText = Trim(Replace(testtext, ":", ""))
                        Else
                            .HeaderText = "Test Time"
                        End If
                    Else
                        .HeaderText = "Test Time"
                    End If
                    .MinimumWidth = 0.14 * Me.datain.Width
                End With

                'resize column 3
                With Me.datain.Columns(2)
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .Width = 0.14 * Me.datain.Width
                    .ReadOnly = False
                    'Translate the column
                    If glanguageid > 0 Then
                        Dim testtext As Object = ""
                        testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col3' and languageid = " & glanguageid)
                        If testtext <> "" Then
                            .HeaderText = Trim(Replace(testtext, ":", ""))
                        Else
                            .HeaderText = "PPM"
                        End If
                    Else
                        .HeaderText = "PPM"
                    End If
                    .MinimumWidth = 0.12 * Me.datain.Width
                End With

                'resize column 4
                With Me.datain.Columns(3)
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .Width = 0.14 * Me.datain.Width
                    .ReadOnly = False
                    'Translate the column
                    If glanguageid > 0 Then
                        Dim testtext As Object = ""
                        testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col4' and languageid = " & glanguageid)
                        If testtext <> "" Then
                            .HeaderText = Trim(Replace(testtext, ":", ""))
                        Else
                            .HeaderText = "%COHb"
                        End If
                    Else
                        .HeaderText = "%COHb"
                    End If
                    .MinimumWidth = 0.12 * Me.datain.Width
                End With

                'Make the del column invisible
                Me.datain.Columns(4).Visible = False

                'resize column 5
                With Me.datain.Columns(5)
                    .SortMode = DataGridViewColumnSortMode.NotSortable
                    .Width = 0.35 * Me.datain.Width
                    .ReadOnly = False
                    'Translate the column
                    If glanguageid > 0 Then
                        Dim testtext As Object = ""
                        testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col5' and languageid = " & glanguageid)
                        If testtext <> "" Then
                            .HeaderText = Trim(Replace(testtext, ":", ""))
                        Else
                            .HeaderText = "Patient"
                        End If
                    Else
                        .HeaderText = "Patient"
                    End If
                    .MinimumWidth = 0.35 * Me.datain.Width
                End With
            End If
        End If
    End Sub


    ''' <summary>
    ''' Every row needs a non-empty choice in column 5, and "&lt;Discard Reading&gt;" counts as one.
    ''' The first row without a choice gets focus and the check stops there. An empty grid passes.
    ''' </summary>
    Function checksel() As Boolean
        'Check if patients are selected
        Dim checkstr As Object = ""
        Dim headstr As Object = ""

        'Check the grid
        For i As Integer = 0 To Me.datain.Rows.Count - 1
            If IsDBNull(Me.datain.Rows(i).Cells(5).Value) = False Then
                If Me.datain.Rows(i).Cells(5).Value = "" Then
                    checkstr = getmsg(275)
                    headstr = getmsg(276)
                    If checkstr = "" Or headstr = "" Then
                        checkstr = "You have not selected patients / options for each reading"
                        headstr = "Missing Patients"
                    End If
                    MsgBox(checkstr, vbExclamation, headstr)
                    Me.datain.CurrentCell = Me.datain.Item(5, i)
                    Return False
                End If
            Else
                checkstr = getmsg(275)
                headstr = getmsg(276)
                If checkstr = "" Or headstr = "" Then
                    checkstr = "You have not selected patients / options for each reading"
                    headstr = "Missing Patients"
                End If
                MsgBox(checkstr, vbExclamation, headstr)
                Me.datain.CurrentCell = Me.datain.Item(5, i)
                Return False
            End If
        Next

        Return True

    End Function

    Function makefile() As Boolean
        'Delete the file
        Dim errstr As Object = ""
        Dim errhead As Object = ""
        Try
            ' A missing file is ignored.
            Kill(Application.StartupPath & "\toxcoup.txt")
        Catch
        End Try

        'Make the data file
        Dim inds(1023) As Byte
        ' Starting at -8 puts the first kept reading at offset 0, and each kept reading advances
        ' the offset by 8.
        Dim cntr As Object = -8
        Dim tempbcd As New bcd.bcd

        'Quick check first for those to discard
        For i As Integer = 0 To Me.datain.Rows.Count - 1

            ' Only rows left on the device are written back; saved, ambient and discarded readings
            ' are not in the image.
            If Me.datain.Item(5, i).Value = "<Leave On Device>" Then
                cntr = cntr + 8
                Dim tempdate As Date = Me.datain.Item(0, i).Value
                Dim temptime As String = Me.datain.Item(1, i).Value
                Dim tempyear As Object = tempdate.Year
                ' A four-digit year keeps its last two digits to fit the two-digit year byte.
                If Len(tempyear) > 2 Then
                    tempyear = Mid(tempyear, 3)
                End If

                inds(cntr) = Asc(System.Text.Encoding.ASCII.GetString(tempbcd.str2Bcd(tempdate.Day)))
                inds(cntr + 1) = Asc(System.Text.Encoding.ASCII.GetString(tempbcd.str2Bcd(tempdate.Month)))
                inds(cntr + 2) = Asc(System.Text.Encoding.ASCII.GetString(tempbcd.str2Bcd(tempyear)))
                ' The time is split at the first colon, so "09:30" gives hour "09" and minute
                ' "30".
                inds(cntr + 3) = Asc(System.Text.Encoding.ASCII.GetString(tempbcd.str2Bcd(Mid(temptime, 1, InStr(1, temptime, ":") - 1))))
                inds(cntr + 4) = Asc(System.Text.Encoding.ASCII.GetString(tempbcd.str2Bcd(Mid(temptime, InStr(1, temptime, ":") + 1))))
                ' %COHb times ten goes into byte 6 when it is 99 or less; 4.5 gives 0 in byte 5
                ' and 45 in byte 6.
                Dim tempval As Integer = Me.datain.Item(3, i).Value * 10
                If tempval > 99 Then
                    inds(cntr + 5) = Mid(tempval, 1, Len(tempval) - 1)
                    inds(cntr + 6) = Mid(tempval, Len(tempval) - 1)
                Else
                    inds(cntr + 5) = 0
                    inds(cntr + 6) = tempval
                End If
                ' The original type code goes back unchanged, so the reading keeps its kind on the
                ' device.
                inds(cntr + 7) = Me.datain.Item(4, i).Value
            End If
        Next

        ' The remaining slots get a fixed filler pattern with type code 3, up to and including the
        ' slot at offset 160.
        While cntr < 159
            cntr = cntr + 8
            inds(cntr) = Asc("»")
            inds(cntr + 1) = Asc("»")
            inds(cntr + 2) = Asc("»")
            inds(cntr + 3) = Asc("»")
            inds(cntr + 4) = Asc("»")
            inds(cntr + 5) = Asc("ÿ")
            inds(cntr + 6) = Asc("ÿ")
            inds(cntr + 7) = 3
        End While


        Try
            Dim fs1 As New System.IO.FileStream(Application.StartupPath & "\toxcoup.txt", System.IO.FileMode.Create)
            fs1.Write(inds, 0, inds.Length)
            fs1.Close()
        Catch
            errstr = getmsg(150)
            errhead = getmsg(149)
            If errstr = "" Or errhead = "" Then
                errstr = "Error saving data, please restart ToxCO and try again"
                errhead = "Error"
            End If
            MsgBox(errstr, vbExclamation, errhead)
            Return False
        End Try

        Return True
    End Function


    ''' <summary>
    ''' The steps run in order: selection check, database save, building the file, then sending it.
    ''' Each step runs only if the previous one succeeded, and a later failure does not undo rows
    ''' already saved.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Cursor = Cursors.WaitCursor
        'Check if patients are selected
        Dim checkstr As Object = ""
        Dim headstr As Object = ""

        'Save the data
        If checksel() = True Then
            Me.statuslab2.Text = "Saving Data"
            Me.Refresh()
            If savedata() = True Then
                Me.statuslab2.Text = "Compiling Data For Device"
                Me.Refresh()
                'Now build the file
                If makefile() = True Then
                    'Now send the file
                    Me.statuslab2.Text = "Sending Data To Device"
                    Me.Refresh()
                    If senddevdata() = True Then
                        Me.statuslab2.Text = "Finished"
                        Me.Refresh()
                        checkstr = getmsg(278)
                        headstr = getmsg(279)
                        If checkstr = "" Or headstr = "" Then
                            checkstr = "Finished sending data to ToxCO device, please restart the device to see the changes"
                            headstr = "Finished"
                        End If
                        MsgBox(checkstr, vbInformation, headstr)
                        Me.syncopen = True
                        ' The value 3 ends any probe loop still waiting in contimer_Tick.
                        Me.checkedit = 3
                        Me.waittimer.Enabled = False
                        Me.contimer.Enabled = False
                        While Me.SerialPort1.IsOpen
                            'close the port

                            Try
                                Me.SerialPort1.DiscardInBuffer()
                                Me.SerialPort1.DiscardOutBuffer()
                                Me.SerialPort1.Close()
                            Catch
                            End Try
                        End While
                        Me.SerialPort1.Dispose()


                        outerwin.hidesync()
                    Else
                        Me.statuslab2.Text = "Error Synchronising"
                        Me.Refresh()
                        checkstr = getmsg(277)
                        headstr = getmsg(149)
                        If checkstr = "" Or headstr = "" Then
                            checkstr = "Error sending data to ToxCO device, please restart ToxCO and try again"
                            headstr = "Error"
                        End If
                        MsgBox(checkstr, vbExclamation, headstr)
                    End If
                Else
                    Me.statuslab2.Text = "Error Synchronising"
                    Me.Refresh()
                End If
            Else
                Me.statuslab2.Text = "Error Synchronising"
                Me.Refresh()
            End If
        End If
        Me.Cursor = Cursors.Default

    End Sub

    
    ''' <summary>
    ''' Rows marked to leave on the device or discard are not saved. Ambient readings are stored
    ''' under patient id 1. Other rows get the patient id looked up from the chosen display text,
    ''' and a row whose lookup gives 0 is skipped without a message.
    ''' </summary>
    Function savedata() As Boolean
        'Make labels
        Dim checkstr As Object = ""
        Dim headstr As Object = ""

        'Save the data
        For i As Integer = 0 To Me.datain.Rows.Count - 1
            If Me.datain.Rows(i).Cells(5).Value <> "<Leave On Device>" And Me.datain.Rows(i).Cells(5).Value <> "<Discard Reading>" Then
                Select Case Me.datain.Rows(i).Cells(5).Value
                    Case "Ambient"
                        Dim saveline As New OleDb.OleDbCommand("INSERT INTO readings(patientid,readingdate,ppm,cohb,deleted,testtype) VALUES (1," & _
                                                            ssql(Me.datain.Item(0, i).Value & " " & Me.datain.Item(1, i).Value, "datetime") & "," & _
                                                            ssql(Me.datain.Item(2, i).Value, "num") & "," & _
                                                            ssql(Me.datain.Item(3, i).Value, "num") & ",0," & _
                                                            Me.datain.Item(4, i).Value & _
                                                            ")", dbconn)
                        Try
                            saveline.ExecuteNonQuery()
                        Catch
                            checkstr = getmsg(150)
                            headstr = getmsg(149)
                            If checkstr = "" Or headstr = "" Then
                                checkstr = "Error saving data, please restart ToxCO and try again"
                                headstr = "Error"
                            End If
                            MsgBox(checkstr, vbExclamation, headstr)
                            saveline.Dispose()
                            ' The function returns at the first failed insert, and rows inserted
                            ' earlier in the loop stay in the database.
                            Return False
                        End Try
                    Case Else
                        Dim sendid = getpatientid("SELECT patientid,[title] & "" "" & [firstname] & "" "" & [surname] from patients where deleted <> -1 order by surname", Me.datain.Rows(i).Cells(5).Value)
                        If sendid <> 0 Then
                            Dim saveline As New OleDb.OleDbCommand("INSERT INTO readings(patientid,readingdate,ppm,cohb,deleted,testtype) VALUES (" & _
                                                                   ssql(sendid, "num") & "," & _
                                                                   ssql(Me.datain.Item(0, i).Value & " " & Me.datain.Item(1, i).Value, "datetime") & "," & _
                                                                   ssql(Me.datain.Item(2, i).Value, "num") & "," & _
                                                                   ssql(Me.datain.Item(3, i).Value, "num") & ",0," & _
                                                                   Me.datain.Item(4, i).Value & _
                                                                   ")", dbconn)
                            Try
                                saveline.ExecuteNonQuery()
                            Catch
                                checkstr = getmsg(150)
                                headstr = getmsg(149)
                                If checkstr = "" Or headstr = "" Then
                                    checkstr = "Error saving data, please restart ToxCO and try again"
                                    headstr = "Error"
                                End If
                                MsgBox(checkstr, vbExclamation, headstr)
                                saveline.Dispose()

                                Return False
                            End Try
                        End If
                End Select
            End If
        Next
        Return True
    End Function

    Function senddevdata() As Boolean
        ' This is a separate port from SerialPort1, opened only for this transfer and disposed at
        ' the end.
        Dim retval As Boolean = False
        Dim tempport As New SerialPort

        'Open the comm port
        If initialisecomm(commport, tempport, 1) = True Then
            'read the bytes from the file
            Dim outfile = New System.IO.FileStream(Application.StartupPath & "\toxcoup.txt", System.IO.FileMode.Open)
            Dim count As Integer = Convert.ToInt32(outfile.Length)
            ' The array is one byte longer than the file, and count limits what is sent.
            Dim ourdata(count) As Byte
            outfile.Read(ourdata, 0, count)
            outfile.Close()

            'now try to connect to the device
            Dim outp = System.Text.Encoding.ASCII.GetBytes("s" & vbCrLf)
            Try
                tempport.Write(outp, 0, outp.Length)
            Catch
                GoTo commerr0
            End Try


            'Send the file
            Threading.Thread.Sleep(1000)
            tempport.DiscardInBuffer()
            tempport.DiscardOutBuffer()
            Dim xm As New XModem.XModem(tempport)
            ' The timeouts are set before XmodemTransmit, which uses them.
            tempport.WriteTimeout = 1500
            tempport.ReadTimeout = 15000
            Dim xmdone As Object = xm.XmodemTransmit(ourdata, count)
            ' A positive result is success, and zero or less jumps to the cleanup.
            If xmdone > 0 Then
                retval = True
            Else
                retval = False
                GoTo commerr0
            End If

            Threading.Thread.Sleep(1000)


commerr0:



            Try
                If tempport.IsOpen = True Then
                    tempport.DiscardInBuffer()
                    tempport.DiscardOutBuffer()
                    tempport.Close()
                End If
            Catch
            End Try
        End If
        tempport.Dispose()

        Return retval

    End Function


    Private Sub contimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles contimer.Tick
        ' A probe is already waiting for its reply.
        If Me.waittimer.Enabled Then
            Exit Sub
        End If

        'Stop the time until we've done the checks
        Me.contimer.Enabled = False
        Dim errval As Integer = 1

        'Fisrt check the last commport we had
        If Not IsNothing(Me.commport) And commport <> "" And commport <> "1000" Then
            errval = 0
            Me.readingval.Text = ""
            Me.checkedit = 0
            Dim outp = System.Text.Encoding.ASCII.GetBytes("x" & vbCrLf)
            Try
                Me.SerialPort1.Write(outp, 0, outp.Length)
            Catch
                errval = 1
                GoTo commerr
            End Try

            'Start the timer that checks the input
            Me.doit = 1
            Me.waittimer.Enabled = True
            ' The message loop spins until waittimer_Tick sets checkedit, so serial data can still
            ' reach readingval through BeginInvoke.
            While Me.checkedit <= 0
                Application.DoEvents()
            End While
            ' Cancel or a finished sync set 3 while this loop waited, so leave without touching
            ' the closed port or restarting the timer.
            If checkedit = 3 Then
                Exit Sub
            End If
            Me.doit = 0

            Me.waittimer.Enabled = False
            'If we are OK just leave the function
            If Me.checkedit = 1 Then
                errval = 0
                Me.statuslab.Text = "Device Connected"
                Me.Button1.Enabled = True
                GoTo commerr
            Else
                errval = 1
                Me.commport = Nothing
            End If
        End If

        'If we are here the last device was not it, check all possible ports 
        Me.possports = getpossibles()
        ' The scan ends at the first port that opens, and a port that fails to open is passed
        ' over.
        For i As Integer = 0 To If(IsNothing(Me.possports), 0, Me.possports.Length) - 1
            If Not IsNothing(Me.possports(i)) Then
                If Me.doit = 0 Then
                    If initialisecomm(possports(i), Me.SerialPort1, 1) = True Then
                        Me.readingval.Text = ""
                        Me.checkedit = 0
                        Dim outp = System.Text.Encoding.ASCII.GetBytes("x" & vbCrLf)
                        Try
                            Me.SerialPort1.Write(outp, 0, outp.Length)
                        Catch
                            errval = 1
                            Me.commport = Nothing
                            GoTo commerr
                        End Try
                        Me.doit = 1
                        Me.waittimer.Enabled = True
                        While Me.checkedit <= 0
                            Application.DoEvents()
                        End While
                        If checkedit = 3 Then
                            Exit Sub
                        End If
                        Me.doit = 0
                        Me.waittimer.Enabled = False
                        errval = 0
                        Me.statuslab.Text = "Device Connected"
                        Me.Button1.Enabled = True
                        Me.commport = possports(i)
                        GoTo commerr
                    Else
                        errval = 1
                        Me.commport = Nothing
                        Me.doit = 0
                    End If
                End If
            End If
        Next


' Every path that reaches here restarts detection.
commerr:
        If errval = 1 Then
            Me.commport = Nothing
            Me.statuslab.Text = "Device Not Connected"
            Me.Button1.Enabled = False
        Else
            Me.statuslab.Text = "Device Connected"
            Me.Button1.Enabled = True
        End If
        Me.contimer.Enabled = True


    End Sub


    Private Sub DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        ' syncopen stops forwarding once the port has been handed to a transfer or the form is
        ' closing.
        If Not Me.syncopen And Me.doit = 1 And Me.checkedit <> 3 Then
            Try
                ' DataReceived runs on a worker thread, so the read and the text update are posted
                ' to the UI thread.
                Me.readingval.BeginInvoke(New myDelegate(AddressOf updateTextBox))
            Catch
                MsgBox(Err())
            End Try
        End If
    End Sub

    Sub updateTextBox()
        Try
            With Me.readingval
                .AppendText(Me.SerialPort1.ReadExisting())
            End With
        Catch
        End Try
    End Sub

    Private Sub waittimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles waittimer.Tick
        ' This runs 500 ms after the probe, and any received text counts as a reply, whatever it
        ' says.
        If Not IsNothing(Me.readingval.Text) And Me.readingval.Text <> "" Then
            Me.checkedit = 1
        Else
            checkedit = 2
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Cursor = Cursors.WaitCursor

        Me.syncopen = True
        Me.waittimer.Enabled = False
        ' The port must be closed before getdevdata opens the same port through another library,
        ' and the loop repeats until Close succeeds.
        Me.contimer.Enabled = False
        While Me.SerialPort1.IsOpen
            'close the port

            Try
                Me.SerialPort1.DiscardInBuffer()
                Me.SerialPort1.DiscardOutBuffer()
                Me.SerialPort1.Close()
            Catch
            End Try
        End While
        Me.statuslab2.Text = "Receiving Data"
        Me.Refresh()
        If getdevdata() = True Then
            Me.statuslab2.Text = "Processing Data"
            Me.Refresh()
            If processdata() = True Then
                Me.statuslab2.Text = "Finished Receiving Data"
                Me.Refresh()
                Me.Button1.Enabled = False
                Me.Button2.Enabled = True

            Else
                Me.statuslab2.Text = "Error Receiving Data"
                Me.Refresh()
            End If
        Else
            Me.statuslab2.Text = "Error Receiving Data"
            Me.Refresh()
        End If

        Me.Cursor = Cursors.Default
    End Sub


    Sub poplang()
        'Ignore events
        Me.ignoreme = 1

        Dim daptr As New OleDb.OleDbDataAdapter
        'Set the table
        Dim poptable As New DataTable

        Dim popdata As New DataSet

        Dim poplookup As New OleDb.OleDbCommand("select [labelname],[labeltext],[parent1],[parent2],[parent3] from [translation] where [languageid] = " & glanguageid & " and formname = 'sync' order by [parent1],[parent2],[parent3],[labelname]", dbconn)

        poplookup.CommandType = CommandType.Text
        daptr.SelectCommand = poplookup

        Dim tempdatar As DataRow

        Try
            daptr.Fill(popdata)
        Catch erx As OleDb.OleDbException
            ' The translated error message is used only when both the text and the caption exist.
            If getmsg(128) <> "" And getmsg(149) <> "" Then
                MsgBox(getmsg(128), vbExclamation, getmsg(149))
            Else
                MsgBox("An error occured translating the form, the raw error message follows:" & vbCrLf & vbCrLf & erx.Message, vbExclamation, "Error")
            End If
            popdata.Dispose()
            popdata = Nothing
            poptable.Dispose()
            poptable = Nothing
            poplookup.Dispose()
            poplookup = Nothing
            daptr.Dispose()
            daptr = Nothing
            Me.ignoreme = 0
            Exit Sub
        End Try

        'Set the tables to the datasets
        poptable = popdata.Tables(0)

        'Step through the data and populate the table
        For Each tempdatar In poptable.Rows
            Try

                'Set an item
                If Not IsDBNull(tempdatar("parent1")) Then
                    ' Each translation row reaches its control through up to three nested parent
                    ' names, and a missing control only skips that row.
                    Dim tempctrl1 = Me.Controls.Item("" & tempdatar("parent1") & "")
                    'If there is no second parent
                    If Not IsDBNull(tempdatar("parent2")) Then
                        Dim tempctrl2 = tempctrl1.Controls("" & tempdatar("parent2") & "")
                        'If there is a thrid parent
                        If Not IsDBNull(tempdatar("parent3")) Then
                            Dim tempctrl3 = tempctrl2.Controls("" & tempdatar("parent3") & "")
                            tempctrl3.Controls("" & tempdatar("labelname") & "").text = tempdatar("labeltext")
                            tempctrl3 = Nothing
                        Else
                            tempctrl2.Controls("" & tempdatar("labelname") & "").text = tempdatar("labeltext")
                        End If
                        'release memory
                        tempctrl2 = Nothing
                    Else
                        tempctrl1.Controls("" & tempdatar("labelname") & "").text = tempdatar("labeltext")

                    End If
                    'release memory
                    tempctrl1 = Nothing
                Else
                    Me.Controls.Item("" & tempdatar("labelname") & "").text = tempdatar("labeltext")
                End If
            Catch
            End Try
        Next

        'release memory
        popdata.Dispose()
        popdata = Nothing
        poptable.Dispose()
        poptable = Nothing
        poplookup.Dispose()
        poplookup = Nothing
        daptr.Dispose()
        daptr = Nothing
    End Sub

    Function getdevdata() As Boolean
        Dim retval As Boolean = False
        'Send the request for the data
        If IsNothing(Me.commport) Or Me.commport = "" Then
            Return False
        Else

            ' The first three characters of the port name are dropped, so "COM3" becomes "3".
            Dim portnum = Mid(Me.commport, 4)
            Dim driver As New WCSC.Commdrv.CdrvLibNet

            driver.SetBaud(115200)
            Dim result = driver.OpenComPort(portnum, 1024, 1024)
            If result = WCSC.Commdrv.CdrvLibNet.CommStatus.Success Then
                If driver.PutString("r" & vbCrLf) = WCSC.Commdrv.CdrvLibNet.CommStatus.Success Then
                    ' This gives the device a second after the "r" request before the transfer
                    ' starts.
                    Threading.Thread.Sleep(1000)
                    driver.GetString()
                    Try
                        ' The previous download is removed so a failed transfer cannot be
                        ' processed as new data, and a missing file is ignored.
                        Kill(Application.StartupPath & "\toxcodown.txt")
                    Catch
                    End Try

                    Dim received = driver.ReceiveFiles(WCSC.Commdrv.CdrvLibNet.FileXferProt.XModem, Application.StartupPath & "\toxcodown.txt", False)
                    If received = WCSC.Commdrv.CdrvLibNet.CommStatus.Success Then
                        retval = True
                    Else
                        retval = False
                    End If
                    Try
                        driver.FlushTransmitBuffer()
                        driver.FlushReceiveBuffer()
                        driver.Abort()
                        driver.CloseComPort()
                    Catch
                        retval = False
                    End Try
                Else
                    retval = False
                End If
            Else
                retval = False
            End If
            ' After the download the port is opened again and sent the "x" probe. If that write
            ' fails the function returns False even when the download worked.
            Dim tempcomm As New SerialPort
            If initialisecomm(commport, tempcomm, 1) = True Then
                Me.checkedit = 0

                'Send the request
                Dim outp = System.Text.Encoding.ASCII.GetBytes("x" & vbCrLf)
                Try
                    tempcomm.Write(outp, 0, outp.Length)
                Catch
                    Return False
                End Try

                tempcomm.DiscardInBuffer()
                tempcomm.DiscardOutBuffer()
                If tempcomm.IsOpen = True Then
                    tempcomm.Close()
                End If
                tempcomm.Dispose()

            End If
        End If
        Return retval
    End Function

    Public Function processdata() As Boolean
        Me.ignoreme = 1
        'Clear the temp table
        tempread.Rows.Clear()
        tempread.AcceptChanges()
        Dim ourdata() As Byte
        ourdata = My.Computer.FileSystem.ReadAllBytes(Application.StartupPath & "\toxcodown.txt")

        If ourdata.Length > 0 Then
            'Multiply the array of bytes (maximum 20 data sets for the ToxCO unit
            Dim cday As Object = 0
            Dim cmonth As Object = 0
            Dim cyear As Object = 0
            Dim ctimeh As Object = 0
            Dim ctimem As Object = 0
            Dim cppm As Object = 0
            Dim ccohb As Object = 0
            Dim cdel As Object = 0
            Dim ctestdel As Object = 0
            Dim tempbcd As New bcd.bcd
            Dim tempbyte(0) As Byte
            'Step through the bytes in the file an produce a file for each record
            Dim startvar As Integer = -9
            ' Each record is 8 bytes: day, month, two-digit year, hour and minute in BCD, then a
            ' byte not stored in the row, %COHb times ten, and the type code. Exactly 20 records
            ' are read, so a non-empty file shorter than 160 bytes makes the indexing throw.
            For i As Integer = 0 To 19
                startvar = startvar + 8
                cday = 0
                cmonth = 0
                cyear = 0
                ctimeh = 0
                ctimem = 0
                cppm = 0
                cdel = 0
                ccohb = 0
                ctestdel = 0
                For j As Integer = 0 To 7
                    Dim outpos As Integer = startvar + j + 1
                    Select Case j
                        Case 0
                            tempbyte(0) = ourdata(outpos)
                            cday = tempbcd.bcd2Str(tempbyte)
                            If Len(cday) < 2 Then
                                cday = "0" & cday
                            End If
                        Case 1
                            tempbyte(0) = ourdata(outpos)
                            cmonth = tempbcd.bcd2Str(tempbyte)
                            If Len(cmonth) < 2 Then
                                cmonth = "0" & cmonth
                            End If
                        Case 2
                            tempbyte(0) = ourdata(outpos)
                            cyear = tempbcd.bcd2Str(tempbyte)
                            If Len(cyear) < 2 Then
                                cyear = "0" & cyear
                            End If
                        Case 3
                            tempbyte(0) = ourdata(outpos)
                            ctimeh = tempbcd.bcd2Str(tempbyte)
                            If Len(ctimeh) < 2 Then
                                ctimeh = "0" & ctimeh
                            End If
                        Case 4
                            tempbyte(0) = ourdata(outpos)
                            ctimem = tempbcd.bcd2Str(tempbyte)
                            If Len(ctimem) < 2 Then
                                ctimem = "0" & ctimem
                            End If
                        Case 5
                            ctestdel = ourdata(outpos)
                            If Len(ctestdel) < 2 Then
                                ctestdel = "0" & ctestdel
                            End If
                        Case 6
                            Dim tempvar As Object = ourdata(outpos)
                            If Len(tempvar.ToString) < 2 Then
                                tempvar = "0" & tempvar
                            End If
                            ' The byte holds %COHb times ten, so 45 becomes 4.5, and ppm is
                            ' derived from the same raw byte. The leading "0" added above does not
                            ' change the number.
                            ccohb = CDec(tempvar) / 10
                            cppm = getppm(CDec(tempvar))
                        Case 7
                            cdel = ourdata(outpos)
                    End Select
                Next
                ' A slot whose day decodes to "00" or "1111" counts as empty and produces no row.
                If cday <> "00" And cday <> "1111" Then
                    Dim newrow As DataRow = Me.tempread.Rows.Add()
                    ' CDate parses the day/month/year text by the current culture, so the result
                    ' depends on the machine's date settings.
                    newrow(0) = Format(CDate(cday & "/" & cmonth & "/" & cyear), "short date")
                    newrow(1) = ctimeh & ":" & ctimem
                    newrow(2) = cppm
                    newrow(3) = ccohb
                    newrow(4) = cdel
                    ' Type code 0 shows as Breath test, 1 as Face mask and 2 (ambient) as blank,
                    ' and any other code leaves the column null. The raw code stays in column 4
                    ' for saving and write-back.
                    If cdel = 1 Then
                        newrow(6) = "Face mask"
                    ElseIf cdel = 2 Then
                        newrow(6) = ""
                    ElseIf cdel = 0 Then
                        newrow(6) = "Breath test"
                    End If

                    newrow.AcceptChanges()
                End If
            Next
        End If
        ' The grid is hidden while rebinding, and resetlist shows it again before it sets the
        ' columns: under Mono the grid's first showing binds it afresh and drops their settings.
        Me.datain.Visible = False
        Me.datain.DataSource = tempread
        resetlist()
        Return True

    End Function


    Sub resetlist()

        Me.datain.Visible = True
        Me.datain.AllowUserToAddRows = False
        'resize column 1
        With Me.datain.Columns(0)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 120
            .ReadOnly = True
            'Translate the column
            If glanguageid > 0 Then
                Dim testtext As Object = ""
                testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col1' and languageid = " & glanguageid)
                If testtext <> "" Then
                    .HeaderText = Trim(Replace(testtext, ":", ""))
                Else
                    .HeaderText = "Test Date"
                End If
            Else
                .HeaderText = "Test Date"
            End If
            .MinimumWidth = 80
        End With

        'resize column 2
        With Me.datain.Columns(1)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 100
            .ReadOnly = True
            'Translate the column
            If glanguageid > 0 Then
                Dim testtext As Object = ""
                testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col2' and languageid = " & glanguageid)
                If testtext <> "" Then
                    .HeaderText = Trim(Replace(testtext, ":", ""))
                Else
                    .HeaderText = "Test Time"
                End If
            Else
                .HeaderText = "Test Time"
            End If
            .MinimumWidth = 80
        End With

        'resize column 3
        With Me.datain.Columns(2)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
            .ReadOnly = False
            'Translate the column
            If glanguageid > 0 Then
                Dim testtext As Object = ""
                testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col3' and languageid = " & glanguageid)
                If testtext <> "" Then
                    .HeaderText = Trim(Replace(testtext, ":", ""))
                Else
                    .HeaderText = "PPM"
                End If
            Else
                .HeaderText = "PPM"
            End If
            .MinimumWidth = 60
        End With

        'resize column 4
        With Me.datain.Columns(3)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 60
            .ReadOnly = False
            'Translate the column
            If glanguageid > 0 Then
                Dim testtext As Object = ""
                testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col4' and languageid = " & glanguageid)
                If testtext <> "" Then
                    .HeaderText = Trim(Replace(testtext, ":", ""))
                Else
                    .HeaderText = "%COHb"
                End If
            Else
                .HeaderText = "%COHb"
            End If
            .MinimumWidth = 60
        End With

        'Make the del column invisible
        Me.datain.Columns(4).Visible = False

        'resize column 5
        With Me.datain.Columns(5)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 185
            .ReadOnly = False
            'Translate the column
            If glanguageid > 0 Then
                Dim testtext As Object = ""
                testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col5' and languageid = " & glanguageid)
                If testtext <> "" Then
                    .HeaderText = Trim(Replace(testtext, ":", ""))
                Else
                    .HeaderText = "Patient"
                End If
            Else
                .HeaderText = "Patient"
            End If
            .MinimumWidth = 185
        End With

        'resize column 6
        With Me.datain.Columns(6)
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .Width = 100
            .ReadOnly = True
            'Translate the column
            If glanguageid > 0 Then
                Dim testtext As Object = ""
                testtext = dlookup("labeltext", "translation", "formname = 'sync' and labelname = 'col6' and languageid = " & glanguageid)
                If testtext <> "" Then
                    .HeaderText = Trim(Replace(testtext, ":", ""))
                Else
                    .HeaderText = "Type"
                End If
            Else
                .HeaderText = "Type"
            End If
            .MinimumWidth = 100
        End With

        'Add the combo box
        For i As Integer = 0 To Me.datain.Rows.Count - 1
            Dim dvc As New DataGridViewComboBoxCell
            dvc.Items.Add("Ambient")
            dvc.Items.Add("<Discard Reading>")
            dvc.Items.Add("<Leave On Device>")
            Dim dvcb As New DataGridViewComboBoxCell
            popdgcombo("SELECT patientid, [title] & "" "" & [firstname] & "" "" & [surname] from patients where deleted <> -1 order by surname", dvcb, "patients")

            ' Cells 0-4 are locked per row, whatever the column settings say.
            For j As Integer = 0 To 4
                Me.datain.Rows(i).Cells(j).ReadOnly = True
            Next

            ' Ambient readings (type code 2) get only the fixed options with Ambient chosen, and
            ' all others get the patient list.
            If CLng(Me.datain.Rows(i).Cells(4).Value) = 2 Then
                ' The value is set before the cell is swapped, so the bound value is already
                ' Ambient when the combo cell shows.
                Me.datain.Rows(i).Cells(5).Value = "Ambient"
                Me.datain.Rows(i).Cells(5) = dvc
            Else
                Me.datain.Rows(i).Cells(5) = dvcb
            End If
            ' Mono's Cells(5) = inserts the new cell, so the one it pushed to 6 goes.
            If Me.datain.Rows(i).Cells.Count > Me.datain.ColumnCount Then Me.datain.Rows(i).Cells.RemoveAt(6)

        Next
        Me.datain.Refresh()
        Me.ignoreme = 0
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.syncopen = True
        ' The value 3 also ends a probe loop that may be waiting inside contimer_Tick.
        Me.checkedit = 3
        Me.waittimer.Enabled = False
        Me.contimer.Enabled = False
        While Me.SerialPort1.IsOpen
            'close the port

            Try
                Me.SerialPort1.DiscardInBuffer()
                Me.SerialPort1.DiscardOutBuffer()
                Me.SerialPort1.Close()
            Catch
            End Try
        End While
        Me.SerialPort1.Dispose()


        outerwin.hidesync()
    End Sub


    Private Sub datain_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles datain.CellBeginEdit
        Me.celldoing = Me.datain.Rows(e.RowIndex).Cells(e.ColumnIndex)
        Me.rowdoing = e.RowIndex
    End Sub

    Private Sub datain_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datain.CellLeave
        ' While focus is moved by code (3), scb is kept for the selection that follows.
        If ignoreme <> 3 Then
            scb = Nothing
        End If
    End Sub

    Private Sub datain_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles datain.CellValueChanged
        If Me.ignoreme = 2 Then
            'If they select the "Add new patient" ettings
            If Me.datain.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "<Add New Patient>" Then
                'Open the patient dialogue
                Dim addform As New addpatient
                addform.ShowDialog()
                If addform.DialogResult = Windows.Forms.DialogResult.OK Then
                    'repopulate the combo box
                    Dim sendid As Long = addform.patientid.Text
                    ' The edit ends first: Mono would commit it later to the replaced cell's column.
                    Me.datain.EndEdit()
                    For i As Integer = 0 To Me.datain.Rows.Count - 1
                        Dim tempsave As Object = Me.datain.Rows(i).Cells(5).Value
                        Dim comboitem As New DataGridViewComboBoxCell
                        popdgcombo("SELECT patientid, [title] & "" "" & [firstname] & "" "" & [surname] from patients where deleted <> -1 order by surname", comboitem, "patients")
                        ' Every patient combo is rebuilt so the new patient appears, and each row
                        ' keeps its choice; ambient rows keep their fixed list.
                        If CLng(Me.datain.Rows(i).Cells(4).Value) <> 2 Then
                            Me.datain.Rows(i).Cells(5) = comboitem
                            If Me.datain.Rows(i).Cells.Count > Me.datain.ColumnCount Then Me.datain.Rows(i).Cells.RemoveAt(6)
                            Me.datain.Rows(i).Cells(5).Value = tempsave
                        End If
                    Next


                    Me.scb.Refresh()
                    Me.ignoreme = 3
                    ' Moving to another column and back makes the grid show a fresh editing
                    ' control, which EditingControlShowing stores in scb. ignoreme at 3 stops
                    ' CellLeave from clearing it meanwhile.
                    Me.datain.CurrentCell = Me.datain.Item(3, Me.rowdoing)
                    Me.datain.CurrentCell = Me.datain.Item(5, Me.rowdoing)

                    ' The new patient is selected by its position in the same surname order the
                    ' combo uses. ignoreme at 2 keeps dgvcomboindexchanged from acting on this
                    ' change.
                    Me.scb.SelectedIndex = getpos("SELECT patientid from patients where deleted <> -1 order by surname", sendid)
                    Me.ignoreme = 2
                    Me.datain.Refresh()
                Else
                    Me.scb.SelectedIndex = 0
                End If
                addform.Dispose()
            End If
        End If
        ' Every path ends with the guard back at 0.
        Me.ignoreme = 0
    End Sub

    Private Sub datain_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles datain.EditingControlShowing
        Me.scb = TryCast(e.Control, ComboBox)
        If Me.scb IsNot Nothing Then
            ' Removing the handler first keeps only one attached when the grid reuses the same
            ' editing control for later cells.
            RemoveHandler Me.scb.SelectedIndexChanged, New EventHandler(AddressOf dgvcomboindexchanged)
            AddHandler Me.scb.SelectedIndexChanged, New EventHandler(AddressOf dgvcomboindexchanged)
        End If
    End Sub

    Sub dgvcomboindexchanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.ignoreme <> 2 Then
            If Not IsNothing(scb) Then
                Me.ignoreme = 2
                ' Writing the selection fires CellValueChanged with ignoreme at 2, which is where
                ' "<Add New Patient>" is handled.
                Me.celldoing.Value = Me.scb.SelectedItem
            End If
        End If
    End Sub


End Class
