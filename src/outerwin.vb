' Main MDI window that hosts one working child form at a time, sizes it from the frame's current
' geometry, and shows a logo when no child is open. On load it defers data loading to a timer. If
' loading or version checks fail, it schedules a close; otherwise it enables the menu and applies
' the saved language. Each child has a show/hide pair: the show routine closes existing children
' through closeforms, creates the form and records it in openforms. The hide routine releases the
' slot unless autoclose is set. The file also builds an ambient-reading chart bitmap for printing
' and clears ambient readings.
Option Explicit On

Imports System.Data.OleDb
Imports System.IO
Imports Super2d3dGraphLibrary

Public Class outerwin

    ''' <summary>
    ''' Starts from the base window parameters and ORs one extra class style bit into ClassStyle, so
    ''' every style the base class already set is kept.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp

        End Get
    End Property

    ''' <summary>
    ''' Shows the demo notice and then returns True, so every caller's "= False then Exit Sub" check
    ''' lets execution continue.
    ''' </summary>
    Function showdemo() As Boolean

        MsgBox("DEMO VERSION" & vbCrLf & vbCrLf & "This message will not appear in the full version", MsgBoxStyle.Information, "Demo Version")
        Return True

    End Function


    ''' <summary>
    ''' Recomputes the shared geometry globals that child forms are sized from, then repositions the
    ''' side strip and logo images. For example, a 1000-pixel-wide frame gives gscalex 1.25, so
    ''' gwidth is 1000 - gleftpos - 25.
    ''' </summary>
    Private Sub outerwin_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

        'SET DEFAULT SCALING TO INITIAL RESOLUTION, this is because later versions of .net changed the mdichildrens inner size but not the outer.
        If gscalex = Nothing Then
            gscalex = 1
        End If

        ' The scale factor is always recomputed from the width against an 800-pixel base, so the
        ' default of 1 set just above is replaced on every resize.
        gscalex = Me.Width / 800

        ' gleftpos is the right edge of PictureBox1 (set in Load), so children start just past the
        ' side strip and keep a scaled margin on the right.
        gwidth = Me.Width - gleftpos - (20 * gscalex)
        gheight = Me.Height - 74

        PictureBox1.Height = Me.Height - 66
        PictureBox4.Top = PictureBox1.Bottom
        PictureBox2.Top = PictureBox1.Bottom - 72

        ' Pins PictureBox3 to the top-right corner, 10 pixels in from the client edge and 10
        ' pixels below the menu.
        PictureBox3.Left = Me.ClientSize.Width - 10 - PictureBox3.Width
        PictureBox3.Top = Me.ClientRectangle.Top + MenuStrip1.Height + 10


        ' Centres PictureBox6 horizontally in the client area to the right of PictureBox1. With
        ' client width 800, PictureBox1 at 0–160 and a 200-wide picture, Left = 160 + 320 - 100 =
        ' 380, centring it on x=480.
        PictureBox6.Left = ((PictureBox1.Right) + ((Me.ClientSize.Width - PictureBox1.Width) / 2)) - PictureBox6.Width / 2

        ' Centres PictureBox6 vertically in the space below the menu strip.
        PictureBox6.Top = MenuStrip1.Height + ((Me.ClientSize.Height - MenuStrip1.Height) / 2) - (PictureBox6.Height / 2)

        ' Runs after the globals are updated, so resizeforms sees the new gwidth and gheight.
        resizeforms()

    End Sub

    ''' <summary>
    ''' Closes the frame only if closeforms reports that the open children were closed; otherwise
    ''' the click does nothing.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click

        If closeforms() = True Then
            Me.Close()
        Else
        End If
    End Sub

    ''' <summary>
    ''' The same pattern is used by the other show routines. If closeforms does not succeed, it
    ''' stops. Otherwise it creates the child, places it at gleftpos with the shared size, bumps
    ''' formsopen and stores the form at index formsopen - 1.
    ''' </summary>
    Sub showfront()

        If closeforms() = True Then
        Else
            Exit Sub
        End If

        If showdemo() = False Then
            Exit Sub
        End If

        ' The wait cursor is reset on the next curtimer tick, after the new form has had a chance
        ' to show.
        Cursor = Cursors.WaitCursor
        updateflag = 1
        frontfrm = New front
        With frontfrm
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            ' Called after formsopen is incremented, so showlogo sees a nonzero count and hides
            ' the logo images.
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = frontfrm

        End With
    End Sub

    ''' <summary>
    ''' Reverses showfront's bookkeeping. When autoclose is True, the counter and openforms slot are
    ''' left unchanged here and only the form is disposed.
    ''' </summary>
    Sub hidefront()

        If autoclose = False Then
            formsopen -= 1
            openforms(formsopen) = Nothing
        End If

        frontfrm.Dispose()
        'MODIFY FORM UNIQUELY AFTER CLOSING
        showlogo()

    End Sub

    Sub showsync()

        If closeforms() = True Then
        Else
            Exit Sub
        End If

        If showdemo() = False Then
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        updateflag = 1
        syncfrm = New sync
        With syncfrm
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = syncfrm

        End With
    End Sub

    Sub hidesync()

        If autoclose = False Then
            formsopen -= 1
            openforms(formsopen) = Nothing
        End If

        syncfrm.Dispose()
        'MODIFY FORM UNIQUELY AFTER CLOSING
        showlogo()

    End Sub

    ''' <summary>
    ''' Unlike the other show routines, this one does not call closeforms first. The document form
    ''' opens alongside any child already open and takes the next openforms slot.
    ''' </summary>
    Sub showpdf()

        If showdemo() = False Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        updateflag = 1
        pdf = New showdoc
        With pdf
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = pdf

        End With
    End Sub

    ''' <summary>
    ''' Same as showpdf, except that existing children must be closed through closeforms before the
    ''' document form opens.
    ''' </summary>
    Sub showpdfnew()
        If closeforms() = True Then
        Else
            Exit Sub
        End If

        If showdemo() = False Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        updateflag = 1
        pdf = New showdoc
        With pdf
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = pdf

        End With

    End Sub

    ''' <summary>
    ''' Resets the cursor itself, because the document form can be closed before curtimer has fired.
    ''' </summary>
    Sub hidepdf()

        Cursor = Cursors.Default

        If autoclose = False Then
            formsopen -= 1
            openforms(formsopen) = Nothing
        End If

        pdf.Dispose()
        'MODIFY FORM UNIQUELY AFTER CLOSING

        showlogo()

    End Sub


    Private Sub AddEditPatientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddEditPatientToolStripMenuItem.Click

        ff = New FormFreezer(Me, True)

        showfront()


    End Sub

    ''' <summary>
    ''' Shows the splash dialog only if Splash.png exists in the startup folder. It then sets the
    ''' initial geometry globals and help file path, and starts loadtimer so the data load happens
    ''' after Load returns.
    ''' </summary>
    Private Sub outerwin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        If checkfile(Application.StartupPath & "\Splash.png") = True Then
            Dim sf As New splash
            sf.ShowDialog()
            sf.Dispose()
        End If


        ' The menu stays disabled until loadtimer_Tick has loaded the data and poplangout
        ' succeeds.
        MenuStrip1.Enabled = False

        gleftpos = PictureBox1.Left + PictureBox1.Width
        gscalex = (Me.Width / 800)
        gwidth = (Me.Width - gleftpos) - (20 * gscalex)
        ' At startup the height margin is scaled by gscalex, whereas SizeChanged subtracts a fixed
        ' 74.
        gheight = (Me.Height - (74 * gscalex))

        gapppos = Application.StartupPath

        HelpProvider1.HelpNamespace = (gapppos & "\toxco.chm")

        loadtimer.Enabled = True

    End Sub

    ''' <summary>
    ''' One-shot timer used by loadtimer_Tick on failure, so the frame closes from a separate tick
    ''' rather than from inside the handler that showed the error.
    ''' </summary>
    Private Sub closetimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closetimer.Tick

        closetimer.Enabled = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' The whichone argument is not read; gappinuse is always set to 1. The title gets the version
    ''' number, and "1" is stored through saveloc against gdatapos.
    ''' </summary>
    Sub setapp(ByVal whichone)


        gappinuse = 1

        Me.Text = "ToxCO v" & gverno
        Me.Refresh()
        saveloc(gdatapos, "1")
        showlogo()

    End Sub


    ''' <summary>
    ''' Runs once: it disables itself first so a slow load cannot re-enter.
    ''' </summary>
    Private Sub loadtimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles loadtimer.Tick

        loadtimer.Enabled = False

        'attempt data load

        If getdata() = True Then
            'NOW CHECK THAT WE HAVE AT LEAST 1 CORRECT VERSION
            If checkver() = True Then
            Else
                MsgBox("Error updating data, please make sure no other users are accessing ToxCO and try again", MsgBoxStyle.Exclamation, "Error updating")
                closetimer.Enabled = True
                Exit Sub
            End If
        Else
            MsgBox("Error loading data, please re-install ToxCO or restore your data file from a backup", MsgBoxStyle.Exclamation, "Error loading")
            closetimer.Enabled = True
            Exit Sub
        End If

        ' If poplangout returns False, the menu stays disabled for the session.
        If poplangout() = True Then
            MenuStrip1.Enabled = True
        End If

        ' A languageid of 0 or less means no saved language, so the menu keeps its design-time
        ' text and no item is highlighted.
        If glanguageid > 0 Then
            greenlang()
            showlang()
        End If

        If gappinuse <= 0 Then
            gappinuse = 1
        End If


        setapp(gappinuse)

    End Sub

    ''' <summary>
    ''' Looks up the current language's name by ID and colours the first matching Language menu
    ''' entry green.
    ''' </summary>
    Sub greenlang()

        Dim curlang

        If glanguageid > 0 Then
            curlang = dlookup("language", "languages", "languageid = " & glanguageid)


            'NOW GO GREEN,....ON THE LANGUAGE ITSELF
            For index As Integer = 0 To LanguageToolStripMenuItem.DropDownItems.Count - 1
                ' Both sides pass through addwherequotes, so the names are compared in the same
                ' escaped form.
                If addwherequotes(LanguageToolStripMenuItem.DropDownItems(index).Text) = addwherequotes(curlang) Then
                    LanguageToolStripMenuItem.DropDownItems(index).ForeColor = Color.Green
                    Exit For
                End If

            Next

        End If
    End Sub

    ''' <summary>
    ''' The sender's ToString gives the clicked menu item's text. The Add/Edit entry opens the
    ''' translation form; any other entry becomes the active language.
    ''' </summary>
    Sub changelang(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If sender.ToString() <> "&Add/Edit Language(s)" Then

            setlang(sender.ToString)
            showlang()

            ' Every entry is recoloured, so only the chosen language stays green and the previous
            ' choice turns black.
            For index As Integer = 0 To LanguageToolStripMenuItem.DropDownItems.Count - 1

                If addwherequotes(LanguageToolStripMenuItem.DropDownItems(index).Text) = addwherequotes(sender.ToString) Then
                    LanguageToolStripMenuItem.DropDownItems(index).ForeColor = Color.Green
                Else
                    LanguageToolStripMenuItem.DropDownItems(index).ForeColor = Color.Black

                End If

            Next

        Else
            ff = New FormFreezer(Me, True)
            showtrans()
        End If

    End Sub

    Sub shownico()

        If closeforms() = True Then
        Else
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        updateflag = 1
        nicofrm = New nicodep
        With nicofrm
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = nicofrm

        End With

    End Sub

    Sub hidenico()

        If autoclose = False Then
            formsopen -= 1
            openforms(formsopen) = Nothing
        End If

        nicofrm.Dispose()
        'MODIFY FORM UNIQUELY AFTER CLOSING
        showlogo()

    End Sub

    Sub shownicotest()

        If closeforms() = True Then
        Else
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        updateflag = 1
        nicotestfrm = New nicotest
        With nicotestfrm
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = nicotestfrm

        End With
    End Sub

    Sub hidenicotest()

        If autoclose = False Then
            formsopen -= 1
            openforms(formsopen) = Nothing
        End If

        nicotestfrm.Dispose()

        showlogo()

    End Sub

    Sub showtrans()

        If closeforms() = True Then
        Else
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        updateflag = 1
        trans = New translate
        With trans
            .MdiParent = Me
            .Left = gleftpos
            .width = gwidth
            .height = gheight
            .Show()
            formsopen += 1
            showlogo()
            curtimer.Enabled = True
            openforms(formsopen - 1) = trans

        End With

    End Sub

    Sub hidetrans()

        If autoclose = False Then
            formsopen -= 1
            openforms(formsopen) = Nothing
        End If

        trans.Dispose()
        'MODIFY FORM UNIQUELY AFTER CLOSING
        showlogo()

    End Sub

    Private Sub NiCOdepTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NiCOdepTestToolStripMenuItem.Click

        ff = New FormFreezer(Me, True)

        shownico()


    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        If showdemo() = False Then
            Exit Sub
        End If

        Dim abt As New about
        abt.ShowDialog()
        abt.Dispose()

    End Sub

    Private Sub SiteInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SiteInformationToolStripMenuItem.Click


        If showdemo() = False Then
            Exit Sub
        End If

        Dim sf As New siteinfo
        sf.ShowDialog()
        sf.Dispose()

    End Sub

    Private Sub HelpIndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpIndexToolStripMenuItem.Click

        MsgBox("Coming Soon")

    End Sub

    ''' <summary>
    ''' Loads this form's translated menu captions for glanguageid and applies them to MenuStrip1 by
    ''' control name.
    ''' </summary>
    Sub showlang()

        'CREATE A DATAADAPTER OBJECT
        Dim da As New OleDb.OleDbDataAdapter

        ' CREATE A DATATABLE ARRAY
        Dim dt As New DataTable

        ' CREATE A DATASET OBJECT
        Dim ds As New DataSet

        ' CREATE A DATACOMMAND
        Dim cmd As New OleDbCommand("select [labelname],[labeltext],[parent1],[parent2],[parent3] from [translation] where [languageid] = " & glanguageid & " and formname = 'outerwin' order by [parent1],[parent2],[parent3],[labelname]", dbconn)

        ' SET THE COMMAND TYPE TO TEXT
        cmd.CommandType = CommandType.Text

        ' SET THE DATAADAPTER SELECT COMMAND TO THE COMMAND STRING
        da.SelectCommand = cmd

        ' attempt load of data from OLE DB DATA ADAPTER
        Try

            ' FILL THE DATASET
            da.Fill(ds)

        Catch sqlEx As System.Data.OleDb.OleDbException
            ' USEFUL FOR DEBUGGIN DATABASE PROBLEMS
            MessageBox.Show("An error occured translating the form, the raw error message follows:" & vbCrLf & vbCrLf & sqlEx.Message, "Error")


            ds.Dispose()
            ds = Nothing
            dt.Dispose()
            dt = Nothing
            cmd.Dispose()
            cmd = Nothing
            da.Dispose()
            da = Nothing

            ' On a database error the objects are released and no captions change.
            Exit Sub
        Catch Ex As Exception

        End Try

        ' WHEN SUCCESSFUL GET THE TABLE FROM THE DATASET
        dt = ds.Tables(0)

        Dim thisrow As DataRow

        ' Rows are ordered by parent columns, but only parent1 is used. A null parent1 means
        ' labelname names a top-level item; otherwise parent1 names the top-level item and
        ' labelname one of its drop-down items.
        For Each thisrow In dt.Rows

            With MenuStrip1

                If IsDBNull(thisrow("parent1")) = False Then

                    Dim parent1 As Object

                    ' Items.Item(string) looks up by the item's Name. Concatenating with "" turns
                    ' the field into a string key.
                    parent1 = .Items.Item("" & thisrow("parent1") & "")
                    Try
                        ' A name with no matching item throws; the empty Catch skips that row so
                        ' the remaining captions are still applied.
                        parent1.DropDownItems("" & thisrow("labelname") & "").Text = thisrow("labeltext")
                    Catch
                    End Try

                Else

                    Try
                        .Items.Item("" & thisrow("labelname") & "").text = thisrow("labeltext")
                    Catch
                    End Try
                End If

            End With

        Next

        ds.Dispose()
        ds = Nothing
        dt.Dispose()
        dt = Nothing
        cmd.Dispose()
        cmd = Nothing
        da.Dispose()
        da = Nothing

    End Sub

    Private Sub NiCOdepTestToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NiCOdepTestToolStripMenuItem1.Click

        ff = New FormFreezer(Me, True)

        shownicotest()

    End Sub

    ''' <summary>
    ''' The logo images show only when no child form is counted as open.
    ''' </summary>
    Sub showlogo()


        If formsopen > 0 Then
            PictureBox3.Visible = False
            PictureBox6.Visible = False
        Else
            PictureBox3.Visible = True
            PictureBox6.Visible = True
        End If

    End Sub


    ''' <summary>
    ''' One-shot timer started by each show routine; it returns the cursor to normal and stops
    ''' itself.
    ''' </summary>
    Private Sub curtimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles curtimer.Tick
        Cursor = Cursors.Default
        curtimer.Enabled = False

    End Sub


    ''' <summary>
    ''' Opens the device manual for the current language, such as toxcodev_3.pdf for glanguageid 3.
    ''' It falls back to toxcodev_1.pdf, and shows a message if neither file exists.
    ''' </summary>
    Private Sub MicroToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MicroToolStripMenuItem.Click

        If checkfile(gapppos & "\toxcodev_" & glanguageid & ".pdf") = True Then
            Process.Start(gapppos & "\toxcodev_" & glanguageid & ".pdf")
        Else
            ' USE ENGLISH AS DEFAULT
            If checkfile(gapppos & "\toxcodev_1.pdf") = True Then
                Process.Start(gapppos & "\toxcodev_1.pdf")
            Else
                MsgBox("The ToxCO Device manual (toxcodev_1.pdf) cannot be found, please re-install ToxCO, or contact us to obtain this file", MsgBoxStyle.Exclamation, "Error locating file")
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same lookup as the device manual, using toxco_&lt;languageid&gt;.pdf with toxco_1.pdf as the
    ''' fallback.
    ''' </summary>
    Private Sub ToxCOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToxCOToolStripMenuItem.Click

        If checkfile(gapppos & "\toxco_" & glanguageid & ".pdf") = True Then
            Process.Start(gapppos & "\toxco_" & glanguageid & ".pdf")
        Else
            ' USE ENGLISH AS DEFAULT
            If checkfile(gapppos & "\toxco_1.pdf") = True Then
                Process.Start(gapppos & "\toxco_1.pdf")
            Else
                MsgBox("The ToxCO manual (toxco_1.pdf) cannot be found, please contact us to obtain this file", MsgBoxStyle.Exclamation, "Error locating file")
            End If
        End If

    End Sub


    Private Sub MultilyzerToolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MultilyzerToolToolStripMenuItem.Click

        showsync()

    End Sub

    ''' <summary>
    ''' Asks for print options, charts patient 1's readings for gdatefrom to gdateto, and shows the
    ''' resulting document if printresults sets gdoc.
    ''' </summary>
    Private Sub PrintAmbientReadingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintAmbientReadingsToolStripMenuItem.Click

        If showdemo() = False Then
            Exit Sub
        End If

        Dim pf As New printout
        ' printtype is set before ShowDialog so the dialog can read it while open.
        printtype = 2
        pf.ShowDialog()

        If pf.DialogResult = Windows.Forms.DialogResult.Cancel Then
            pf.Dispose()
            Exit Sub
        End If

        pf.Dispose()


        Dim msgtext

        ' savechart returns 1 when a chart was saved, 2 when no readings matched, and 3 on a query
        ' error.
        If savechart(1, gdatefrom, gdateto) = 1 Then
            If printresults(1, gdatefrom, gdateto) = True Then
                If IsNothing(gdoc) = False And gdoc <> "" Then
                    showpdf()

                End If
            End If
        Else
            ' This second call runs the whole query and chart step again to get the code for
            ' choosing a message.
            If savechart(1, gdatefrom, gdateto) = 2 Then

                msgtext = getmsg(287)
                Dim msgtitle

                msgtitle = getmsg(148)

                ' If either translated string is empty, both fall back to the English text, so the
                ' title and text stay in one language.
                If msgtext = "" Or msgtitle = "" Then
                    msgtext = "No results to be printed"
                    msgtitle = "No Results"
                End If

                MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
            Else

                msgtext = getmsg(137)
                Dim msgtitle

                msgtitle = getmsg(149)

                If msgtext = "" Or msgtitle = "" Then
                    msgtext = "Error saving chart data, please restart ToxCO and try again"
                    msgtitle = "Error"
                End If

                MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)

            End If
        End If


    End Sub

    ''' <summary>
    ''' Deletes any old chart.bmp, reads the patient's non-deleted readings in the date range, and
    ''' plots their ppm values. It saves the plot to chart.bmp and returns 1, or returns 2 when
    ''' there are no rows.
    ''' </summary>
    Private Function savechart(ByVal patientid, ByVal datefrom, ByVal dateto) As Integer

        Try
            ' Kill throws when the file is absent; the empty Catch lets the first run go ahead.
            Kill(Application.StartupPath & "\chart.bmp")
        Catch
        End Try

        'CREATE A DATAADAPTER OBJECT
        Dim da As New OleDb.OleDbDataAdapter

        'DELCARE A DATATABLE OBJECT
        Dim dt As New DataTable

        ' CREATE A DATASET OBJECT
        Dim ds As New DataSet

        ' CREATE A DATACOMMAND
        Dim cmd As New OleDbCommand("SELECT patients.title, patients.surname, patients.firstname, patients.addr1, patients.addr2, patients.addr3, patients.addr4, patients.addr5, patients.postcode, patients.sex, patients.patientno, patients.dob, readings.readingdate, readings.readingid, readings.ppm, readings.cohb, readings.deleted, patients.patientid FROM patients INNER JOIN readings ON patients.patientid = readings.patientid WHERE readings.deleted = 0 And patients.patientid = " & patientid & " and readings.readingdate between #" & Format(CDate(datefrom), "MM\/dd\/yyyy") & " 00:00# and #" & Format(CDate(dateto), "MM\/dd\/yyyy") & " 23:59# ORDER BY readings.readingdate, readings.readingid", dbconn)

        ' SET THE COMMAND TYPE TO TEXT
        cmd.CommandType = CommandType.Text

        ' SET THE DATAADAPTER SELECT COMMAND TO THE COMMAND STRING
        da.SelectCommand = cmd

        ' attempt load of data from OLE DB DATA ADAPTER
        Try

            ' FILL THE DATASET
            da.Fill(ds)

        Catch sqlEx As System.Data.OleDb.OleDbException
            Cursor.Current = Cursors.Default

            cmd.Dispose()
            cmd = Nothing
            ds.Dispose()
            ds = Nothing
            da.Dispose()
            da = Nothing
            Return 3
        Catch Ex As Exception

        End Try

        ' WHEN SUCCESSFUL GET THE TABLE FROM THE DATASET
        dt = ds.Tables(0)

        ' Starts at -1 so that after the loop it holds the last zero-based row index, which is the
        ' X-axis maximum. For example, 6 rows leave it at 5.
        Dim thisrecord As Integer = -1

        Dim ppms As String = ""

        Dim thisrow As DataRow

        ' Joins the ppm values into one pipe-separated string, such as "12|18|9", which is split
        ' again when the points are added.
        For Each thisrow In dt.Rows
            thisrecord += 1

            If ppms <> "" Then
                ppms = ppms & "|" & thisrow("ppm")
            Else
                ppms = thisrow("ppm")
            End If

        Next

        ' The Y scale uses the patient's highest ppm across all readings not deleted, not only
        ' those in the date range.
        Dim mx = dmax("ppm", "readings", "patientid = " & patientid & " and deleted = 0")


        'CREATE A GRAPH AND SAVE AS BMP IN APPPATH

        Dim ytick = -5
        ' Below 25 the axis tops at 25. Otherwise ytick climbs by 5 to the first multiple of 5 at
        ' or above mx: mx = 37 gives 40, and mx = 40 stays 40.
        Dim ymax = 0

        If mx < 25 Then
            ymax = 25
        Else
            Do While ytick < mx
                ytick += 5
                ymax = ytick
            Loop
        End If

        ' With no matching rows, nothing is drawn and chart.bmp stays deleted.
        If thisrecord > -1 Then

            testgraph.LicenseeIdentifier = "YOUR-LICENSEE-ID"
            testgraph.AutoRefresh = False

            'THIS SHOULD HIDE STUFF BUT STILL SHOW CO AND PPM AXIS...
            testgraph.Title = ""
            testgraph.Height = 200
            testgraph.Width = 500
            testgraph.Style = STYLE2D3D.SimpleLine2D
            testgraph.BackStyle = STYLEBACKGROUND.Normal
            testgraph.BackColor = Color.White
            testgraph.ShowDataTable = False
            testgraph.ShowLegend = False
            testgraph.ShowValues = False
            ' Both axes use the fixed limits entered here rather than scaling to the data.
            testgraph.YAxisScaleMode = SCALEMODE.LimitEntered
            testgraph.YAxisScaleMinimum = 0
            testgraph.YAxisScaleMaximum = ymax
            testgraph.YAxisDividersCount = 5
            testgraph.XAxisScaleMode = SCALEMODE.LimitEntered
            testgraph.XAxisScaleMinimum = 0
            ' One X divider per gap between readings. A single reading gives a maximum and divider
            ' count of 0.
            testgraph.XAxisScaleMaximum = thisrecord
            testgraph.XAxisDividersCount = thisrecord
            testgraph.YAxisTitle = "   "
            testgraph.XAxisTitle = "   "
            testgraph.ShowXAxis = True
            testgraph.PointSize = 1
            ' Four pens are given, one for each of the four series added below.
            testgraph.SeriesLineStyle = New Pen() {New Pen(Color.Green, 1), New Pen(Color.Orange, 1), New Pen(Color.Red, 1), New Pen(Color.Blue, 2.5)}

            Dim sf As New Super2d3dGraphLibrary.SeriesFactory
            Dim i As Integer
            Dim ivals As Integer
            ' Each of the four series gets the same points: X is the reading's position and Y is
            ' its ppm, converted with CLng so fractional values are rounded.
            For i = 0 To 3
                sf.NewSerie()
                For ivals = 0 To ppms.Split("|").Length - 1
                    sf.AddPoint(ivals, CLng(ppms.Split("|")(ivals)))
                Next
            Next
            sf.ApplyTo(testgraph)

            ' AutoRefresh was turned off above, so the chart is redrawn only here, after all
            ' series are applied and before the image is saved.
            Me.testgraph.RefreshChart()

            Me.testgraph.Image.Save(Application.StartupPath & "\chart.bmp", System.Drawing.Imaging.ImageFormat.Bmp)

            cmd.Dispose()
            cmd = Nothing
            ds.Dispose()
            ds = Nothing
            da.Dispose()
            da = Nothing


            Return 1
        Else

            cmd.Dispose()
            cmd = Nothing
            ds.Dispose()
            ds = Nothing
            da.Dispose()
            da = Nothing


            Return 2
        End If


    End Function

    ''' <summary>
    ''' After a confirmation, marks all of patient 1's readings as deleted rather than removing
    ''' them.
    ''' </summary>
    Private Sub ClearAmbientReadingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearAmbientReadingsToolStripMenuItem.Click

        If showdemo() = False Then
            Exit Sub
        End If

        Dim response As MsgBoxResult

        Dim msgtext As Object = ""
        Dim msgtitle As Object = ""


        msgtext = getmsg(285)
        msgtitle = getmsg(286)

        ' As in the print handler, an empty translation for either string switches both to the
        ' English defaults.
        If msgtext = "" Or msgtitle = "" Then
            msgtext = "Are you sure you want to clear all ambient readings?"
            msgtitle = "Are you sure?"
        End If

        response = MsgBox(msgtext, MsgBoxStyle.YesNo, msgtitle)

        If response = MsgBoxResult.No Then
            Exit Sub
        End If

        ' Setting deleted to -1 removes these rows from savechart, which selects only deleted = 0.
        Dim tcommand As New OleDbCommand("UPDATE readings set deleted = -1 where patientid = 1", dbconn)


        Try
            tcommand.ExecuteNonQuery()
        Catch
            msgtext = getmsg(150)
            msgtitle = getmsg(149)

            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Error saving data, please restart ToxCO and try again"
                msgtitle = "Error"
            End If

            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
        End Try

        ' Disposed on both the success and the failure path, since the Catch does not exit.
        tcommand.Dispose()

    End Sub

End Class
