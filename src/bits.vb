''' <summary>
''' Shared helpers that read the OleDb database behind the global dbconn connection and push the
''' results into WinForms controls, menus and an Excel workbook. They also set up serial ports, look
''' up COM port names in the registry, convert between ppm and carboxyhaemoglobin, and split paths.
''' Most data helpers follow one pattern: build a command on dbconn, Fill a DataSet or DataTable,
''' take the first column (sometimes the second) while skipping DBNull, then dispose the ADO.NET
''' objects. On an OleDbException most of them show the raw message and return False, 0, -1 or "".
''' getmsg, setlang and popdgcombo build on dlookup, and ssql turns values into SQL literals that
''' are spliced into WHERE text. The module shares global state with the forms: the openforms array
''' and its formsopen count, the autoclose flag, glanguageid, and the size and path globals.
''' </summary>
Module bits

    ''' <summary>
    ''' Maps the numeric app code to its device name text: 1 and 2 each have their own name, and any
    ''' other value, Nothing included, gives an empty string.
    ''' </summary>
    Public Function getdev(ByVal app) As String
        Select Case app
            Case 1
                Return "Smokerlyzer"
            Case 2
                Return "Gastrolyzer"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Clears openforms slots from index 4 down to 0, taking one off formsopen for each cleared
    ''' slot, and returns True when every occupied slot could be cleared. A form whose own autoclose
    ''' is False stops the walk at once. Slots above it are already cleared, it and the slots below
    ''' it stay, ff is unfrozen if set, and False is returned. With formsopen at 0 or below nothing
    ''' is touched.
    ''' </summary>
    Public Function closeforms() As Boolean

        If formsopen <= 0 Then
            Return True
        End If

        ' The global flag is True only while the walk runs; both return paths below put it back to
        ' False.
        autoclose = True

        ' Walking from the top index down means a refusing form leaves every lower slot as it was;
        ' indexes above 4 are not visited here, while resizeforms goes up to 8.
        For i As Integer = 4 To 0 Step -1
            If Not IsNothing(openforms(i)) Then
                If openforms(i).autoclose = False Then
                    If Not IsNothing(ff) Then
                        ff.Unfreeze(False)
                    End If
                    autoclose = False
                    Return False
                Else
                    openforms(i) = Nothing
                    formsopen = formsopen - 1
                End If
            End If
        Next

        autoclose = False
        Return True

    End Function


    ''' <summary>
    ''' Clears the ComboBox and refills it with the first column of each row that sqlin returns,
    ''' skipping DBNull values, then appends the "&lt;Add To List&gt;" entry. Because Clear runs
    ''' only after a successful Fill, an OleDbException leaves the combo as it was, shows the raw
    ''' message and returns False.
    ''' </summary>
    Public Function popcomboet(ByVal sqlin As String, ByVal combo As ComboBox) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return False
        End Try

        ' Fill puts the result in the set's first table; only column 0 is read, so any extra
        ' selected columns are ignored.
        dbtable = dbset.Tables(0)
        combo.Items.Clear()

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                combo.Items.Add(dbread.Item(0))
            End If
        Next
        ' Added after the loop, so it is always the last item, at Items.Count - 1, and the only
        ' item when the query returns no rows.
        combo.Items.Add("<Add To List>")
        combo.Refresh()
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return True


    End Function

    ''' <summary>
    ''' Tries to open filein for sequential input and closes it at once, returning True when that
    ''' works. Any runtime error jumps to checkerr, where error number 75 still counts as True and
    ''' every other number returns False.
    ''' </summary>
    Public Function checkfile(ByVal filein) As Boolean

        ' FreeFile hands out a file number not already in use, so this probe cannot collide with
        ' other open legacy file handles.
        Dim file1 As Integer = FreeFile()
        On Error GoTo checkerr
        FileOpen(file1, filein, OpenMode.Input)
        FileClose(file1)
        Return True

checkerr:
        If Err.Number = 75 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Fetches the translated text for message key valin from the translation row whose textfield
    ''' is "t" followed by the key, so 271 looks up t271, first in the current glanguageid. dlookup
    ''' returns "" for a missing row, a null value or a database error, so each of those leads to
    ''' the fallback lookup. A runtime error in this function returns "".
    ''' </summary>
    Public Function getmsg(ByVal valin) As String

        On Error GoTo failed
        Dim retval As String
        ' glanguageid is spliced in unquoted, so it has to hold a numeric id for the WHERE text to
        ' parse.
        retval = dlookup("labeltext", "translation", "languageid = " & glanguageid & " and textfield = 't" & valin & "'")
        If retval = "" Then
            ' Language 1 is the fallback; if it also lacks the key, the result is the empty string
            ' from dlookup.
            Return dlookup("labeltext", "translation", "languageid = 1 and textfield = 't" & valin & "'")
        Else
            Return retval
        End If

failed:
        Return ""

    End Function

    ''' <summary>
    ''' Closes serialport if it is already open, configures it for 115200 baud, 8 data bits, no
    ''' parity, one stop bit and no handshake on port name commport, then opens it. Returns False
    ''' when closing or configuring throws, or when Open throws and the port is still closed.
    ''' serialport is late bound, so it needs the members of System.IO.Ports.SerialPort.
    ''' </summary>
    Public Function initialisecomm(ByVal commport, ByVal serialport, ByVal whatfor) As Boolean

        Try

            If serialport.isopen = True Then
                serialport.close()
            End If

        Catch
            Return False
        End Try

        Try
            With serialport
                .PortName = commport
                .BaudRate = 115200
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Handshake = IO.Ports.Handshake.None
                .ParityReplace = 0

                ' With whatfor 2 the DataReceived event waits until 1024 bytes are buffered, the
                ' same size as ReadBufferSize below; any other value raises it as soon as one byte
                ' is waiting.
                If whatfor = 2 Then
                    .ReceivedBytesThreshold = 1024
                Else
                    .ReceivedBytesThreshold = 1
                End If
                ' -1 converts to True for these Boolean properties: null bytes are dropped from
                ' input and the RTS and DTR lines are asserted.
                .DiscardNull = -1
                .RtsEnable = -1
                .DtrEnable = -1
                .ReadBufferSize = 1024
                .WriteBufferSize = 1024
            End With

            ' Open failures are judged by IsOpen rather than by the exception, so an exception
            ' raised while the port still ends up open reports success.
            Try
                serialport.Open()
            Catch
                If serialport.isopen = False Then
                    Return False
                End If
            End Try

            Return True

        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets every occupied openforms slot from index 8 down to 0 to the global gwidth and gheight
    ''' and always returns True; nothing happens when formsopen is 0 or below. openforms needs at
    ''' least nine elements for this walk.
    ''' </summary>
    Function resizeforms() As Boolean

        If formsopen <= 0 Then
            Return True
        End If

        For i As Integer = 8 To 0 Step -1
            If Not IsNothing(openforms(i)) Then
                openforms(i).width = gwidth
                openforms(i).height = gheight
            End If
        Next
        Return True

    End Function

    ''' <summary>
    ''' Returns gdatapos up to and including its last backslash. It scans every character and keeps
    ''' the latest match, so x\y\db.mdb gives x\y\. With no backslash, or an empty gdatapos, the
    ''' result is an empty string.
    ''' </summary>
    Function getdatapath() As String

        Dim curchar As String
        Dim retdata As String = ""

        Dim tmpd As String = gdatapos
        For i As Long = 1 To Len(tmpd)
            curchar = Mid(tmpd, i, 1)
            Select Case curchar
                Case "\"
                    retdata = Left(tmpd, i)
            End Select
        Next
        Return retdata

    End Function

    ''' <summary>
    ''' Returns the text after the last backslash or forward slash, so a\b/c.txt gives c.txt. A name
    ''' with no separator gives "" rather than the name itself, and so does a trailing separator.
    ''' </summary>
    Function getfname(ByVal filein As String) As String

        Dim curchar As String
        Dim retdata As String = ""

        For i As Long = 1 To Len(filein)
            curchar = Mid(filein, i, 1)
            Select Case curchar
                Case "\", "/"
                    retdata = Mid(filein, i + 1)
            End Select
        Next
        Return retdata

    End Function

    Public Function getcohb(ByVal ppmval) As String

        'Returns Carboxyhaemoglobin From Parts Per Million    
        If Not IsNothing(ppmval) And Trim(ppmval) <> "" Then
            Select Case ppmval
                Case 0
                    Return 0
                Case Is < 92
                    Return Format((0.16 * CLng(ppmval)) + 0.63, "####0.0")
                Case Else
                    Return Format(15.75 / ((80 / CLng(ppmval)) + 0.1575), "####0.0")
            End Select
        Else
            Return ""
        End If

    End Function


    ''' <summary>
    ''' Inverts getcohb, but takes the carboxyhaemoglobin value in tenths and divides by 10 first.
    ''' 22 becomes 2.2, which is below 15.3, so (2.2 − 0.63) / 0.16 = 9.8125, floored to 9. 164
    ''' becomes 16.4 and gives 80 / (15.75 / 16.4 − 0.1575) ≈ 99.6, floored to 99, so 100 ppm sent
    ''' through getcohb comes back as 99. Zero, Nothing and blank input give 0.
    ''' </summary>
    Public Function getppm(ByVal cohbval) As Integer

        'Returns Parts Per Million From Carboxyhaemoglobin value
        Dim workval

        If Not IsNothing(cohbval) And Trim(cohbval) <> "" Then
            Select Case cohbval
                Case 0
                    Return 0
                Case Else
                    workval = 0
                    cohbval = cohbval / 10
                    Select Case cohbval
                        Case Is < 15.3
                            workval = (cohbval - 0.63) / 0.16
                        Case Else
                            workval = 80 / ((15.75 / cohbval) - 0.1575)
                    End Select
                    ' Floor rather than rounding, so a fractional result always drops to the whole
                    ' ppm below it.
                    workval = Math.Floor(workval)
                    ' Negative results become 0: input 5 means 0.5, giving −0.8125, which floors
                    ' to −1 and is returned as 0.
                    Select Case workval
                        Case Is < 0
                            Return 0
                        Case Else
                            Return workval
                    End Select
            End Select
        Else
            Return 0
        End If


    End Function

    ''' <summary>
    ''' Binds the DataGridView directly to a new DataTable filled from sqlstr, replacing any earlier
    ''' source, and turns on full-row selection. The old DataSource is detached before the query
    ''' runs, so on an OleDbException the grid is left empty while the message is shown and False is
    ''' returned.
    ''' </summary>
    Public Function poplist(ByVal sqlstr As String, ByVal cont As DataGridView) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlstr, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable

        dbadapter.SelectCommand = dbcommand
        cont.DataSource = Nothing
        Try
            dbadapter.Fill(dbtable)
            cont.DataSource = dbtable
            cont.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured populating the list, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbcommand.Dispose()
            dbcommand = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            Return False

        End Try

        cont.Refresh()
        dbcommand.Dispose()
        dbcommand = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Turns valin into a SQL literal for splicing into query text, chosen by typein. "num" keeps
    ''' the text but swaps commas for dots, so 3,5 becomes 3.5. "text" is quoted after passing
    ''' through addwherequotes. "date" and "datetime" go through CDate and come out quoted as
    ''' year-month-day, the latter with 24-hour time. DBNull, Nothing and blank text give the
    ''' unquoted word null, and an unknown typein gives "".
    ''' </summary>
    Public Function ssql(ByVal valin, ByVal typein) As String

        ssql = ""
        If IsDBNull(valin) Then
            ssql = "null"
            Exit Function
        End If

        If Trim(valin) = "" Or IsNothing(valin) Then
            ssql = "null"
            Exit Function
        Else
            ' Only the first character is tested, so text that starts with a digit still reaches
            ' CDate below, and a value CDate cannot parse raises to the caller.
            If typein = "date" Then
                If Not IsNumeric(Left(valin, 1)) Then
                    ssql = "null"
                    Exit Function
                End If
            End If
            Select Case typein
                Case "num"
                    ssql = Replace(valin, ",", ".")
                Case "text"
                    ssql = "'" & addwherequotes(valin) & "'"
                Case "date"
                    ssql = "'" & Format(CDate(valin), "yyyy-MM-dd") & "'"
                Case "datetime"
                    ssql = "'" & Format(CDate(valin), "yyyy-MM-dd HH:mm:ss") & "'"
                Case "sqlbool"
                    ' The comparison is late bound, so the text "1" matches as well; because the
                    ' function returns a String, True and False come out as their text.
                    If valin = 1 Then
                        ssql = True
                    Else
                        ssql = False
                    End If
            End Select
        End If

    End Function

    ''' <summary>
    ''' Returns column valin of the first row of table tabnamein, optionally filtered by the raw
    ''' wherein text added after WHERE, converted to String. No row, a DBNull value and an
    ''' OleDbException all give "" with no message, so callers cannot tell them apart; getmsg
    ''' depends on this for its fallback. Column and table names are bracketed, and wherein is used
    ''' exactly as written.
    ''' </summary>
    Public Function dlookup(ByVal valin As String, ByVal tabnamein As String, Optional ByVal wherein As String = Nothing) As String

        Dim sqlstr As String = "SELECT [" & valin & "] from [" & tabnamein & "]"
        Dim dbcommand As Object
        If Not IsNothing(wherein) And wherein <> "" Then
            sqlstr = sqlstr & " where " & wherein
        End If
        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbcommand = New OleDb.OleDbCommand(sqlstr, dbconn)
        dbcommand.CommandType = CommandType.Text

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return ""
        End Try

        dbtable = dbset.Tables(0)

        ' The result is assigned to the function name, and every branch jumps to reset so disposal
        ' runs once before the function ends with that value.
        If dbtable.Rows.Count <= 0 Then
            dlookup = ""
            GoTo reset
        End If
        dbread = dbtable.Rows(0)

        If Not IsDBNull(dbread.Item(0)) Then
            dlookup = dbread.Item(0)
            GoTo reset
        Else
            dlookup = ""
            GoTo reset
        End If

reset:
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing

    End Function

    ''' <summary>
    ''' Same fill as popcomboet without any added entry: the ComboBox ends up holding only the
    ''' non-null first-column values, in query order.
    ''' </summary>
    Public Function popcombo(ByVal sqlin As String, ByVal combo As ComboBox) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return False
        End Try

        dbtable = dbset.Tables(0)
        combo.Items.Clear()

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                combo.Items.Add(dbread.Item(0))
            End If
        Next
        combo.Refresh()
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return True


    End Function

    ''' <summary>
    ''' For whatdoin "patients", fills the grid combo cell with an empty item, message 271, the
    ''' trimmed column 1 of each row whose column 0 is not null, and then messages 272 and 273. Any
    ''' other whatdoin clears the cell's items and adds nothing, although the query still runs. Item
    ''' positions matter, because getpos counts on exactly two items before the first row.
    ''' </summary>
    Public Function popdgcombo(ByVal sqlin As String, ByVal combo As DataGridViewComboBoxCell, _
                               ByVal whatdoin As String) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return False
        End Try

        dbtable = dbset.Tables(0)
        combo.Items.Clear()

        If whatdoin = "patients" Then
            combo.Items.Add("")
            combo.Items.Add(getmsg(271))
        End If

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                ' Names are trimmed here, and getpatientid trims both sides when matching, so
                ' padded names still map back to their id.
                If whatdoin = "patients" Then combo.Items.Add(Trim(dbread.Item(1)))
            End If
        Next

        If whatdoin = "patients" Then
            combo.Items.Add(getmsg(272))
            combo.Items.Add(getmsg(273))
        End If

        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return True


    End Function

    ''' <summary>
    ''' Runs sqlin and returns column 0 of the first row whose trimmed column 1 equals the trimmed
    ''' patientname. Rows with a null column 0 are skipped, and with duplicate names only the first
    ''' in query order counts. No match leaves the Long at its default 0, and an OleDbException also
    ''' returns 0 after the message.
    ''' </summary>
    Public Function getpatientid(ByVal sqlin As String, ByVal patientname As String) As Long

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return 0
        End Try

        dbtable = dbset.Tables(0)

        Dim patientid As Long

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                If Trim(dbread.Item(1)) = Trim(patientname) Then
                    patientid = dbread.Item(0)
                    Exit For
                End If
            End If
        Next

        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return patientid

    End Function

    ''' <summary>
    ''' Returns the position of whatdoin among the non-null column-0 values of sqlin's rows, offset
    ''' so the first such row counts as 2. curpos starts at −1, gains 2, then gains 1 per counted
    ''' row, so for rows A, B, C and whatdoin B it runs 2, 3 and returns 3. That offset equals the
    ''' two items popdgcombo places before its rows. No match returns −1, as does an OleDbException.
    ''' </summary>
    Public Function getpos(ByVal sqlin As String, ByVal whatdoin As String) As Integer

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow
        Dim curpos As Integer = -1

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return -1
        End Try

        dbtable = dbset.Tables(0)

        curpos = curpos + 2

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                curpos = curpos + 1
                ' The first match wins; later duplicates are never reached.
                If dbread.Item(0) = whatdoin Then
                    GoTo found
                End If
            End If
        Next

        ' Reached only when the loop runs out without a match; the found label skips this line.
        curpos = -1

found:
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return curpos

    End Function

    ''' <summary>
    ''' ListBox counterpart of popcombo: clears the items and adds every non-null first-column value
    ''' in query order.
    ''' </summary>
    Public Function poplistbox(ByVal sqlin As String, ByVal combo As ListBox) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return False
        End Try

        dbtable = dbset.Tables(0)
        combo.Items.Clear()

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                combo.Items.Add(dbread.Item(0))
            End If
        Next
        combo.Refresh()
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return True


    End Function

    ''' <summary>
    ''' Like poplistbox, but each item is a ValueDescriptionPair built from column 0 and the text of
    ''' column 1, so the query has to select at least two columns.
    ''' </summary>
    Public Function poplistboxvd(ByVal sqlin As String, ByVal combo As ListBox) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return False
        End Try

        dbtable = dbset.Tables(0)
        combo.Items.Clear()

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                combo.Items.Add(New ValueDescriptionPair(dbread.Item(0), CStr(dbread.Item(1))))
            End If
        Next
        combo.Refresh()
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return True


    End Function

    ''' <summary>
    ''' Like popcombo, but "&lt;Add New&gt;" goes in first, so index 0 is always that entry and the
    ''' data start at index 1; popcomboet puts its extra entry last instead.
    ''' </summary>
    Public Function popcomboadd(ByVal sqlin As String, ByVal combo As ComboBox) As Boolean

        Dim dbcommand As New OleDb.OleDbCommand(sqlin, dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return False
        End Try

        dbtable = dbset.Tables(0)
        combo.Items.Clear()
        combo.Items.Add("<Add New>")

        For Each dbread In dbtable.Rows
            If Not IsDBNull(dbread.Item(0)) Then
                combo.Items.Add(dbread.Item(0))
            End If
        Next
        combo.Refresh()
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing
        Return True


    End Function


    ''' <summary>
    ''' Returns MAX of column valin in tabnamein, filtered by wherein when it is not empty, as a
    ''' String. A null aggregate, for example when no rows match, comes back as "0", and so do an
    ''' empty result set and an OleDbException (after the message).
    ''' </summary>
    Public Function dmax(ByVal valin As String, ByVal tabnamein As String, ByVal wherein As String) As String

        Dim sqlstr As String = "SELECT max([" & valin & "]) from [" & tabnamein & "]"
        Dim dbcommand As Object
        If Not IsNothing(wherein) And wherein <> "" Then
            sqlstr = sqlstr & " where " & wherein
        End If
        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbcommand = New OleDb.OleDbCommand(sqlstr, dbconn)
        dbcommand.CommandType = CommandType.Text

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return 0
        End Try

        dbtable = dbset.Tables(0)

        If dbtable.Rows.Count <= 0 Then
            dmax = 0
            GoTo reset
        End If
        dbread = dbtable.Rows(0)

        If Not IsDBNull(dbread.Item(0)) Then
            dmax = dbread.Item(0)
            GoTo reset
        Else
            dmax = 0
            GoTo reset
        End If

reset:
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing

    End Function

    ''' <summary>
    ''' Same as dmax but with SUM and a Double result; a SQL sum over no rows is null and so becomes
    ''' 0 here.
    ''' </summary>
    Public Function dsum(ByVal valin As String, ByVal tabnamein As String, ByVal wherein As String) As Double

        Dim sqlstr As String = "SELECT sum([" & valin & "]) from [" & tabnamein & "]"
        Dim dbcommand As Object
        If Not IsNothing(wherein) And wherein <> "" Then
            sqlstr = sqlstr & " where " & wherein
        End If
        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbcommand = New OleDb.OleDbCommand(sqlstr, dbconn)
        dbcommand.CommandType = CommandType.Text

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return 0
        End Try

        dbtable = dbset.Tables(0)

        If dbtable.Rows.Count <= 0 Then
            dsum = 0
            GoTo reset
        End If
        dbread = dbtable.Rows(0)

        If Not IsDBNull(dbread.Item(0)) Then
            dsum = dbread.Item(0)
            GoTo reset
        Else
            dsum = 0
            GoTo reset
        End If

reset:
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing

    End Function


    ''' <summary>
    ''' COUNT of valin over the rows that match wherein, as a Double; COUNT on a column skips nulls,
    ''' so rows where valin is null are not counted.
    ''' </summary>
    Public Function dcount(ByVal valin As String, ByVal tabnamein As String, ByVal wherein As String) As Double

        Dim sqlstr As String = "SELECT count([" & valin & "]) from [" & tabnamein & "]"
        Dim dbcommand As Object
        If Not IsNothing(wherein) And wherein <> "" Then
            sqlstr = sqlstr & " where " & wherein
        End If
        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbset As New DataSet
        Dim dbread As DataRow

        dbcommand = New OleDb.OleDbCommand(sqlstr, dbconn)
        dbcommand.CommandType = CommandType.Text

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbset)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the data, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbset.Dispose()
            dbset = Nothing
            dbtable.Dispose()
            dbtable = Nothing
            dbadapter.Dispose()
            dbadapter = Nothing
            Return 0
        End Try

        dbtable = dbset.Tables(0)

        If dbtable.Rows.Count <= 0 Then
            dcount = 0
            GoTo reset
        End If
        dbread = dbtable.Rows(0)

        If Not IsDBNull(dbread.Item(0)) Then
            dcount = dbread.Item(0)
            GoTo reset
        Else
            dcount = 0
            GoTo reset
        End If

reset:
        dbset.Dispose()
        dbset = Nothing
        dbtable.Dispose()
        dbtable = Nothing
        dbadapter.Dispose()
        dbadapter = Nothing

    End Function

    ''' <summary>
    ''' Reads PortName for each instance under the registry key for the one USB vendor and product
    ''' id in the path. Results go into a 21-slot array from index 0, with unused slots left
    ''' Nothing. Any error returns Nothing for the whole list, including a missing key, an instance
    ''' without Device Parameters, or more than 21 instances.
    ''' </summary>
    Public Function getpossibles() As String()

        On Error GoTo failed

        Dim hklm As Microsoft.Win32.RegistryKey
        Dim subk() As Object
        Dim curport As String
        Dim curitem As Integer = -1
        Dim possibles(20) As String


        hklm = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\\CurrentControlSet\\Enum\\USB\\VID_1B45&PID_ABBA", False)

        subk = hklm.GetSubKeyNames()

        ' An empty key makes subk(0) raise, which On Error routes to failed, so that case also
        ' returns Nothing.
        If Not IsNothing(subk(0)) Then

            For i As Integer = 0 To subk.Length - 1
                ' curitem advances once per instance, so slot order follows the order
                ' GetSubKeyNames returns.
                curport = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\\CurrentControlSet\\Enum\\USB\\VID_1B45&PID_ABBA\\" & subk(i) & "\\Device Parameters", False).GetValue("PortName")
                curitem = curitem + 1
                possibles(curitem) = curport
            Next

        Else
            Return Nothing
        End If

        Return possibles

failed:

        Return Nothing

    End Function

    ''' <summary>
    ''' Handles a devicein made of "micro" followed by a serial number. It takes the first subkey
    ''' under the same USB key as getpossibles, drops that name's last character, appends the
    ''' serial, and returns that instance's PortName. With a first subkey ABC9 and devicein micro123
    ''' it reads instance ABC123. "pico", any other devicein, an empty key and any registry error
    ''' all return "".
    ''' </summary>
    Public Function getcommport(ByVal devicein) As String

        On Error GoTo noport

        Dim hklm As Microsoft.Win32.RegistryKey
        Dim subk() As Object
        Dim vid As Object
        Dim serialnum As Object

        If Mid(devicein, 1, 5) = "micro" Then
            serialnum = Mid(devicein, 6)
            hklm = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\\CurrentControlSet\\Enum\\USB\\VID_1B45&PID_ABBA", False)

            subk = hklm.GetSubKeyNames()
            If Not IsNothing(subk(0)) Then

                vid = Mid(subk(0), 1, Len(subk(0)) - 1)

                Return Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SYSTEM\\CurrentControlSet\\Enum\\USB\\VID_1B45&PID_ABBA\\" & vid & serialnum & "\\Device Parameters", False).GetValue("PortName")

            Else

                ' Falls through to noport, which returns the same empty string.
                getcommport = ""

            End If
        ElseIf devicein = "pico" Then

            Return ""

        Else

            ' Also falls through to noport and its empty string.
            getcommport = ""

        End If

noport:

        Return ""

    End Function

    ''' <summary>
    ''' Switches the UI language and always returns True. It looks up the languageid for the name
    ''' and stores it in glanguageid for getmsg, then passes the first line of config.cfg in gapppos
    ''' to saveloc. Finally each occupied openforms slot refreshes through poplang. A name not found
    ''' leaves glanguageid empty, so getmsg's first lookup fails and falls back to languageid 1.
    ''' Nothing here handles a missing config.cfg, so ReadAllText raises to the caller.
    ''' </summary>
    Public Function setlang(ByVal lang) As Boolean

        ' ssql quotes the language name as a text literal for the WHERE clause.
        Dim tmp = dlookup("languageid", "languages", "[language] = " & ssql(lang, "text"))
        Dim curdata

        glanguageid = tmp
        Dim tmpst As String = My.Computer.FileSystem.ReadAllText(gapppos & "\config.cfg")
        If Not IsNothing(tmpst) And tmpst <> "" Then
            ' Only a file containing at least one CRLF has its first line taken; a single line
            ' without a line break is ignored.
            If InStr(1, tmpst, vbCrLf) > 0 Then
                tmp = Mid(tmpst, InStr(1, tmpst, vbCrLf) + 1)
                curdata = Mid(tmpst, 1, InStr(1, tmpst, vbCrLf) - 1)
                saveloc(curdata, Nothing)
            End If
        End If

        ' Unlike closeforms and resizeforms, this walks the whole openforms array, and every
        ' object stored there has to expose poplang.
        For i As Integer = 0 To openforms.Length - 1
            If Not IsNothing(openforms(i)) Then
                openforms(i).poplang()
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Fills Tools > Language with one item per language, each handled by outerwin.changelang,
    ''' then the item that opens the translation screen. False when the languages cannot be read.
    ''' </summary>
    Public Function poplangout() As Boolean

        ' Ordering by languageid fixes the menu order, independent of how the names sort.
        Dim dbcommand As New OleDb.OleDbCommand("SELECT [language] from [languages] order by [languageid]", dbconn)
        dbcommand.CommandType = CommandType.Text

        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable

        dbadapter.SelectCommand = dbcommand
        Try
            dbadapter.Fill(dbtable)
        Catch errmsg As OleDb.OleDbException
            MessageBox.Show("An error occured reading the languages, the raw error message follows:" & vbCrLf & vbCrLf & errmsg.Message, "Error")
            dbadapter.Dispose()
            dbtable.Dispose()
            Return False
        End Try

        ' Clearing first means each call rebuilds the submenu instead of appending duplicates;
        ' rows with a null name are skipped.
        With outerwin.LanguageToolStripMenuItem.DropDownItems
            .Clear()
            For Each dbread As DataRow In dbtable.Rows
                If Not IsDBNull(dbread.Item(0)) Then
                    .Add(dbread.Item(0), Nothing, AddressOf outerwin.changelang)
                End If
            Next
            .Add("&Add/Edit Language(s)", Nothing, AddressOf outerwin.changelang)
        End With

        dbcommand.Dispose()
        dbadapter.Dispose()
        dbtable.Dispose()
        Return True

    End Function

    ''' <summary>
    ''' Asks for a target .xls file, then reads every non-deleted reading of patientid joined to the
    ''' patient row, ordered by date and then reading id. It writes them to a new workbook through
    ''' late-bound Excel automation, saves it, closes it and quits Excel. Returns the chosen file
    ''' name on success, "none" when the query finds no rows, and "" when the dialog is cancelled,
    ''' the query fails or automation raises. No workbook is created until a file is chosen and rows
    ''' exist.
    ''' </summary>
    Public Function excelexport(ByVal patientid) As String

        Dim xle As New SaveFileDialog
        xle.CheckFileExists = False
        xle.Title = "Select Filename For Exported Excel File"
        xle.InitialDirectory = gapppos
        xle.Filter = "Excel Files (*.xls)|*.xls"
        xle.FilterIndex = 1
        xle.RestoreDirectory = True
        If xle.ShowDialog() <> DialogResult.OK Then
            Return ""
        End If

        ' patientid is concatenated unquoted, so it has to be numeric; the inner join returns
        ' nothing for a patient without readings, which is the "none" case below.
        Dim dbcommand As New OleDb.OleDbCommand("SELECT patients.title, patients.surname, " & _
                                                "patients.firstname, patients.addr1, patients.addr2, " & _
                                                "patients.addr3, patients.addr4, patients.addr5, " & _
                                                "patients.postcode, patients.sex, patients.patientno, " & _
                                                "patients.dob, readings.readingdate, readings.readingid, " & _
                                                "readings.ppm, readings.cohb, readings.deleted, " & _
                                                "patients.patientid, readings.testtype " & _
                                                "FROM patients INNER JOIN readings ON patients.patientid = readings.patientid " & _
                                                "WHERE readings.deleted = 0 And patients.patientid = " & patientid & _
                                                " ORDER BY readings.readingdate, readings.readingid", dbconn)

        dbcommand.CommandType = CommandType.Text
        Dim i As Integer
        Dim dbadapter As New OleDb.OleDbDataAdapter
        Dim dbtable As New DataTable
        Dim dbread As DataRow
        dbadapter.SelectCommand = dbcommand
        ' On Error Resume Next stays in force after Fill, so the count check and early returns
        ' below run under it until the Excel section changes the handler.
        On Error Resume Next
        dbadapter.Fill(dbtable)
        If Err.Number <> 0 Then
            MessageBox.Show("An error occured populating the report, the raw error message follows:" & vbCrLf & vbCrLf & Err.Description, "Error")
            dbcommand.Dispose()
            dbadapter.Dispose()
            dbtable.Dispose()
            Return ""
        Else
            If Not (dbtable.Rows.Count > 0) Then
                Return "none"
            End If
        End If

        Dim xls As Object
        i = 0
' If GetObject succeeds, an instance is already running, so the user is asked to close it and the
' check repeats. i counts the prompts, and the detection at i = 3 gives up through err1 after
' three prompts. Only when GetObject fails is a new instance created, and err1 catches a failed
' CreateObject.
openexcel:
        On Error Resume Next
        xls = GetObject(, "Excel.Application")
        If Err.Number <> 0 Then
            Err.Clear()
            On Error GoTo err1
            xls = CreateObject("Excel.Application")
        Else
            If i = 3 Then
                On Error GoTo err1
                GoTo err1
            End If
            MsgBox("A copy of Microsoft Excel is already running, please close this instance and click ok when ready", MsgBoxStyle.Exclamation, "Excel Already Open")
            i = i + 1
            GoTo openexcel
        End If
        On Error GoTo 0

        Dim row As Integer = 0

        Dim xlc As Object
        ' The first row supplies the patient name, which the join repeats on every row.
        dbread = dbtable.Rows(0)

        Dim xlb As Object

        Dim xlw As Object

        With xls
            xlb = xls.workbooks
            .Visible = 0

            xlc = .Workbooks.Add
            With xlc
                Err.Number = 0
                On Error Resume Next
                ' The new workbook's first sheet is used; if fetching it raises, a sheet is added
                ' instead, and errors then go back to err1.
                xlw = .worksheets(1)
                If Err.Number <> 0 Then
                    xlw = .worksheets.Add
                    Err.Number = 0
                End If
                On Error GoTo err1
                With xlw
                    .Name = "ToxCO Export"

                    ' Row 2 holds the bold, merged patient line; row 4 holds bold column headings
                    ' taken from message texts with their colons removed; readings start at row 5.
                    With .Rows("2:2").Font()
                        .Bold = -1
                    End With
                    .cells(2, 1).Value = "Patient: " & Trim(Trim(dbread.Item("firstname")) & " " & Trim(dbread.Item("surname")))
                    .Rows("2:2").MergeCells = -1
                    'setting the column header for patient number
                    With .Rows("4:4").Font()
                        .Bold = -1
                    End With
                    With .columns("A:A")
                        .ColumnWidth = 8
                    End With
                    .cells(4, 1).value = Replace(getmsg(296), ":", "")
                    With .columns("B:B")
                        .ColumnWidth = 16
                    End With
                    .cells(4, 2).value = Replace(getmsg(295), ":", "")
                    With .Columns("C:C")
                        .ColumnWidth = 12
                    End With
                    With .Columns("C:C")
                        .HorizontalAlignment = -4152
                    End With
                    .cells(4, 3).value = Replace(getmsg(297), ":", "")
                    With .Columns("D:D")
                        .ColumnWidth = 12
                    End With
                    With .Columns("D:D")
                        .HorizontalAlignment = -4152
                    End With
                    .cells(4, 4).value = Replace(getmsg(298), ":", "")
                    ' Column D holds the cohb values and shows them with one decimal place.
                    With .Columns("D:D")

                        .NumberFormat = "0.0"
                    End With
                    With .Columns("E:E")
                        .ColumnWidth = 20
                    End With
                    .cells(4, 5).value = Replace(getmsg(294), ":", "")
                    row = 4
                    'setting the rows for each reading
                    Dim counter As Integer = -1

                    For Each dbread In dbtable.Rows
                        counter = counter + 1
                        row = row + 1
                        .cells(row, 1).value = counter
                        If Not IsDBNull(dbread.Item("readingdate")) Then
                            .cells(row, 2).value = dbread.Item("readingdate")
                        End If
                        If Not IsDBNull(dbread.Item("ppm")) Then .cells(row, 3).value = dbread.Item("ppm")

                        If Not IsDBNull(dbread.Item("cohb")) Then .cells(row, 4).value = dbread.Item("cohb")
                        ' testtype 1 shows message 299 and any other non-null value shows message
                        ' 300; a null testtype leaves column E blank.
                        If Not IsDBNull(dbread.Item("testtype")) Then
                            If dbread.Item("testtype") = 1 Then
                                .cells(row, 5).value = getmsg(299)
                            Else
                                .cells(row, 5).value = getmsg(300)
                            End If
                        End If

                    Next
                    'sets the alignments accordingly
                    With .Columns("A:A")
                        .HorizontalAlignment = -4131
                    End With

                    With .Columns("B:B")
                        .HorizontalAlignment = -4131
                    End With
                    With .Columns("E:E")
                        .WrapText = -1
                    End With
                End With

                ' With DisplayAlerts off, SaveAs replaces an existing file without Excel asking;
                ' alerts are turned back on straight after.
                xls.Application.DisplayAlerts = False
                .SaveAs(Filename:=xle.FileName)
                xls.Application.DisplayAlerts = True
            End With
            ' Two full collections with finalizer waits run before the explicit releases. The
            ' sheet, workbook, Workbooks collection and application are then released in that
            ' order. The workbook is closed without saving because SaveAs has already written it,
            ' and Excel is told to quit before its final release.
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(xlw)
            xlw = Nothing

            xlc.Close(SaveChanges:=False)
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(xlc)
            xlc = Nothing
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(xlb)
            xlb = Nothing
            xls.Quit()
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(xls)
            xls = Nothing

            Dim myProc As Object
            ' Every running process named EXCEL is then ended, whoever started it, with errors
            ' ignored.
            On Error Resume Next
            For Each myProc In System.Diagnostics.Process.GetProcessesByName("EXCEL")
                myProc.Kill()
            Next
            On Error GoTo 0
        End With
        Return xle.FileName
' Reached from the start-up loop and from any automation error while err1 is the active handler;
' it drops the reference without quitting Excel, shows the error and returns "".
err1:
        xls = Nothing
        MsgBox(Err.Description & vbCrLf & vbCrLf & "Cannot export to Excel", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error During Export")
        On Error GoTo 0
        Return ""

    End Function

End Module
