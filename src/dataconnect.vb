Imports System.Data.OleDb
Module dataconnect
    Public Function getdata() As Boolean
        ' checks to see if the data path is stored somewhere
        Dim filename
        Dim found As Boolean
100:
        ' finddata writes the chosen path to config.cfg, so jumping back here lets checkloc read
        ' it again and connectdata try it.
        filename = checkloc()

        ' If the filename is not null then check if the file exists
        If Not filename = "" Then
            If connectdata(filename) = False Then
                ' data was not found, locate it
                found = finddata()
                If found Then
                    ' user found the databse, try it
                    GoTo 100
                End If
                ' user has not found the datbase, cannot continue
                Return False
            Else
                ' save this location of this versio of the software
                glob.gdatapos = filename
                Return True
            End If
        Else
            ' No location available
            ' enable the user to locate it
            found = finddata()
            If found Then
                GoTo 100
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the user picks a file and its path is written to config.cfg. A cancel
    ''' or a failed write returns False.
    ''' </summary>
    Public Function finddata() As Boolean
        MsgBox("Unable to connect to data, please locate the file 'ToxCOdata.txd' using the next screen", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Unable to connect to data")
        Dim fd As OpenFileDialog = New OpenFileDialog()

        Dim strFileName As String

        fd.Title = "Locate Data File"
        fd.InitialDirectory = glob.gapppos
        fd.Filter = "TXD File (*.txd)|*.txd"
        fd.FilterIndex = 1
        ' Puts the process current directory back after the dialog closes, so later relative paths
        ' are not moved to the data folder.
        fd.RestoreDirectory = True

        If fd.ShowDialog() = DialogResult.OK Then
            strFileName = fd.FileName
            If saveloc(strFileName, Nothing) = True Then
                ' the location of the file has been saved
                Return True
            Else
                ' the location of the file has NOT been saved
                Return False
            End If
        Else
            ' the user cancelled the select file dialogue
            Return False
        End If
    End Function

    ''' <summary>
    ''' config.cfg holds three lines: data path, language id and in-use count, e.g.
    ''' "C:\App\ToxCOdata.txd", "1", "1". A missing or unreadable file jumps to ErrHand, which
    ''' writes a new one.
    ''' </summary>
    Public Function checkloc() As String
        On Error GoTo ErrHand
        ' location stored in a text file called config.cfg 
        Dim datapath As String
        datapath = My.Computer.FileSystem.ReadAllText(glob.gapppos & "\config.cfg")
        ' A non-empty file with no line break skips the return below and falls into ErrHand, where
        ' it is rewritten.
        If Not IsNothing(datapath) And Not datapath = "" Then
            ' found the location, return it
            If InStr(1, datapath, vbCrLf) > 0 Then
                ' found vbcrlf, the file holds the data path, the language id and the appinuse count
                Dim lines
                lines = Split(datapath, vbCrLf)
                ' get the language id
                glob.glanguageid = lines(1)
                glob.gdatapos = lines(0)
                ' set appinuse 
                glob.gappinuse = 1
                Return glob.gdatapos
            End If
        Else
            ' found no location, return an empty string
            Return ""
        End If
ErrHand:
        ' config file was not found, create it
        If saveloc(IIf(glob.gdatapos = "", glob.gapppos & "\ToxCOdata.txd", glob.gdatapos), Nothing) = True Then
            ' Language id defaults to 1, the same fallback saveloc writes to the file.
            If glob.glanguageid <= 0 Then
                glob.glanguageid = 1
            End If
            glob.gappinuse = 1
            glob.gdatapos = IIf(glob.gdatapos = "", glob.gapppos & "\ToxCOdata.txd", glob.gdatapos)
            Return glob.gdatapos
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Overwrites config.cfg with the three lines. Language id and in-use count fall back to 1 when
    ''' not positive. Any skipmess other than Nothing hides the error box, as trydefault does with
    ''' 1.
    ''' </summary>
    Public Function saveloc(ByVal datapath, ByVal skipmess) As Boolean
        Try
            My.Computer.FileSystem.WriteAllText(glob.gapppos & "\config.cfg", datapath & vbCrLf & IIf(glob.glanguageid > 0, glob.glanguageid, 1) & vbCrLf & IIf(glob.gappinuse > 0, glob.gappinuse, 1), False)
            Return True
        Catch
            If IsNothing(skipmess) Then
                MsgBox("Error saving configuration file, please make sure you have full access to the following location: " & vbCrLf & vbCrLf & glob.gapppos, MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Error Saving")
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Only a failure to build the connection gets one retry, with the default path. A failure in
    ''' Open returns False with no retry.
    ''' </summary>
    Public Function connectdata(ByVal fname) As Boolean
        Dim attempt = 0
100:
        Try
            glob.dbconn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source = " & fname & ";")
        Catch
            If attempt = 0 Then
                fname = trydefault()
                attempt = 1
                GoTo 100
            Else
                Return False
            End If
        End Try
        Try
            glob.dbconn.Open()
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Returns the default path only when it could be saved to config.cfg, and an empty string
    ''' otherwise.
    ''' </summary>
    Public Function trydefault() As String
        If saveloc(glob.gapppos & "\ToxCOdata.txd", 1) = True Then
            Return glob.gapppos & "\ToxCOdata.txd"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Returns False only when the stored version is zero. Any other version ends in True.
    ''' </summary>
    Public Function checkver() As Boolean
        Dim ver As Integer = dlookup("versionno", "dataversion", Nothing)
        If ver = 0 Then ' function returns zero if it cannot find the file
            Return False
        Else
            If ver < glob.datarequired Then
                ' prompt to update
                MsgBox("A data update is required, please make sure no one is accessing the coddata.cdd file via an instance of ToxCO+", MsgBoxStyle.Exclamation, "Data Update")
                While (ver <> glob.datarequired)
                    ' update needed: each pass takes the data one version on
                    ver = ver + 1
                End While

                ' update the data version
                Dim tcomm As New OleDbCommand("UPDATE dataversion set versionno = " & ver, glob.dbconn)
                tcomm.ExecuteNonQuery()
                tcomm.Dispose()

                ' return true for normal operation
            End If
            Return True
        End If
    End Function

    ''' <summary>
    ''' True when the select fills at least one table. An OleDbException, such as one for a missing
    ''' table, gives False.
    ''' </summary>
    Public Function checktab(ByVal tabname As String) As Boolean
        Dim da As New OleDbDataAdapter
        Dim ds As New DataSet
        Dim dc = New OleDbCommand("select * from " & tabname, glob.dbconn)
        dc.CommandType = CommandType.Text
        da.SelectCommand = dc
        Try
            da.Fill(ds)
            If ds.Tables.Count <= 0 Then
                checktab = False
            Else
                checktab = True
            End If
        Catch ex As OleDbException
            checktab = False
        End Try
        ds.Dispose()
        ds = Nothing
        da.Dispose()
        da = Nothing
    End Function
End Module
