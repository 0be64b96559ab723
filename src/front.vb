Imports Super2d3dGraphLibrary
Imports System.Data.OleDb

Public Class front
    ''' <summary>
    ''' Becomes True when any detail field is edited while ignoreme is not 1. It is cleared by
    ''' clearit and by a successful saveit. Closing the form, pressing Button5 and clicking another
    ''' patient all check it, so the user is asked to save before edits are lost.
    ''' </summary>
    Dim isdirty As Boolean = False
    ''' <summary>
    ''' Set to 1 while code fills or clears the detail controls, so firstname_TextChanged does not
    ''' count those changes as user edits. Every routine that sets it to 1 puts it back to 0 before
    ''' leaving, including on its error exits.
    ''' </summary>
    Dim ignoreme As Integer = 0
    ''' <summary>
    ''' Id of the patient shown in the detail fields. A value of 0 means no stored patient is
    ''' loaded, which makes saveit build an INSERT instead of an UPDATE.
    ''' </summary>
    Dim patientid As Long
    ''' <summary>
    ''' Sets up the form in a fixed order. It points the help provider at the .chm file, fills the
    ''' grid with non-deleted patients, translates the labels, hides Button6 when gappinuse is 2,
    ''' and then starts Timer1.
    ''' </summary>
    Private Sub front_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.HelpProvider1.HelpNamespace = gapppos & "\toxco.chm"
        Me.HelpProvider1.SetHelpKeyword(Me, 2)
        ignoreme = 1
        ' resetlist indexes grid columns 0 to 3, so it runs only when poplist returns True for
        ' this four-column query.
        If poplist("SELECT patientid,firstname,surname,addr1 from patients where deleted = 0 order by surname", custlist) Then
            resetlist()
        End If
        poplang()
        If gappinuse = 2 Then
            Button6.Visible = False
        End If
        ignoreme = 0
        ' Timer1 is a one-shot: its Tick handler turns it off again after its first run.
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Translates the form from the translation table for the current glanguageid. Each row names a
    ''' control and up to three nested parent containers, and the labeltext is written into that
    ''' control. Afterwards the patient grid's three visible column headers are retitled from the
    ''' same table.
    ''' </summary>
    Sub poplang()
        ignoreme = 1
        Dim dt As New DataTable()
        Dim DS As New DataSet()
        ' Rows are sorted by parent1, parent2 and parent3, so rows for the same container come
        ' together. The language id is joined straight into the SQL text.
        Dim objCmd As New OleDb.OleDbCommand("select [labelname],[labeltext],[parent1],[parent2],[parent3] from [translation] where [languageid] = " & glanguageid & " and formname = 'front' order by [parent1],[parent2],[parent3],[labelname]", dbconn)
        objCmd.CommandType = CommandType.Text
        Dim objDA As New OleDbDataAdapter
        objDA.SelectCommand = objCmd
        Try
            objDA.Fill(DS)
        Catch excpt As OleDbException
            ' The translated message and title are used only when both getmsg lookups return text.
            ' Otherwise a fixed English message with the raw exception text is shown.
            If Not getmsg(128) = "" And Not getmsg(149) = "" Then
                MsgBox(getmsg(128), MsgBoxStyle.Exclamation, getmsg(149))
            Else
                MsgBox("An error occured translating the form, the raw error message follows:" & vbNewLine & vbNewLine & excpt.Message, MsgBoxStyle.Exclamation, "Error")
            End If
            ' This path ends with Exit Sub, so the cleanup at the end of the routine is skipped.
            ' It is repeated here, and ignoreme is reset here too.
            DS.Dispose()
            DS = Nothing
            dt.Dispose()
            dt = Nothing
            objCmd.Dispose()
            objCmd = Nothing
            objDA.Dispose()
            objDA = Nothing
            ignoreme = 0
            Exit Sub
        End Try
        dt = DS.Tables(0)
        ' Example row: parent1 = "GroupBox2", parent2 and parent3 are null, labelname = "Label6".
        ' This sets Me.Controls("GroupBox2").Controls("Label6").Text to that row's labeltext.
        For Each thisrow As DataRow In dt.Rows
            ' If a named control is not found, the lookup returns Nothing and setting .text
            ' throws. The empty Catch skips just that row, so the remaining rows are still
            ' applied.
            Try
                If Not IsDBNull(thisrow.Item("parent1")) Then
                    ' Joining "" on each side turns the field value into a String, so Controls is
                    ' searched by control name.
                    Dim p1 = Me.Controls.Item("" & thisrow.Item("parent1") & "")
                    If Not IsDBNull(thisrow.Item("parent2")) Then
                        Dim p2 = p1.Controls("" & thisrow.Item("parent2") & "")
                        If Not IsDBNull(thisrow.Item("parent3")) Then
                            Dim p3 = p2.Controls("" & thisrow.Item("parent3") & "")
                            p3.Controls("" & thisrow.Item("labelname") & "").text = thisrow.Item("labeltext")
                            p3 = Nothing
                        Else
                            p2.Controls("" & thisrow.Item("labelname") & "").text = thisrow.Item("labeltext")
                        End If
                        p2 = Nothing
                    Else
                        p1.Controls("" & thisrow.Item("labelname") & "").text = thisrow.Item("labeltext")
                    End If
                    p1 = Nothing
                Else
                    Me.Controls.Item("" & thisrow.Item("labelname") & "").text = thisrow.Item("labeltext")
                End If
            Catch
                'do nothing
            End Try
        Next thisrow
        DS.Dispose()
        DS = Nothing
        dt.Dispose()
        dt = Nothing
        objCmd.Dispose()
        objCmd = Nothing
        objDA.Dispose()
        objDA = Nothing
        ' Label15's text may have just changed, so filter_patientno is moved back to 6 pixels past
        ' Label15's right edge.
        filter_patientno.Left = Label15.Right + 6
        ' The grid has columns only after poplist has filled it. With no columns, the header block
        ' is skipped entirely.
        If custlist.Columns.Count > 0 Then
            ' Column 0 holds patientid and is hidden by resetlist. Columns 1 to 3 take their
            ' titles from label5, label4 and label6, the same labels resetlist uses.
            With custlist.Columns(1)
                If glanguageid > 0 Then
                    Dim gettrans As Object = dlookup("labeltext", "translation", "formname = 'front' and labelname = 'label5' and languageid = " & glanguageid)
                    ' The label text has its colon removed and is trimmed before it becomes a
                    ' header, so "Surname:" becomes "Surname". An empty lookup falls back to the
                    ' English title.
                    If Not gettrans = "" Then
                        .HeaderText = Trim(Replace(gettrans, ":", ""))
                    Else
                        .HeaderText = "First Name"
                    End If
                Else
                    .HeaderText = "First Name"
                End If
            End With
            With custlist.Columns(2)
                If glanguageid > 0 Then
                    Dim gettrans As Object = dlookup("labeltext", "translation", "formname = 'front' and labelname = 'label4' and languageid = " & glanguageid)
                    If Not gettrans = "" Then
                        .HeaderText = Trim(Replace(gettrans, ":", ""))
                    Else
                        .HeaderText = "Surname"
                    End If
                Else
                    .HeaderText = "Surname"
                End If
            End With
            With custlist.Columns(3)
                If glanguageid > 0 Then
                    Dim gettrans As Object = dlookup("labeltext", "translation", "formname = 'front' and labelname = 'label6' and languageid = " & glanguageid)
                    If Not gettrans = "" Then
                        .HeaderText = Trim(Replace(gettrans, ":", ""))
                    Else
                        .HeaderText = "Address"
                    End If
                Else
                    .HeaderText = "Address"
                End If
            End With
        End If
        ignoreme = 0
    End Sub
    ''' <summary>
    ''' Clears any row selection, stops the grid offering a new-row line, and hides column 0, which
    ''' CellClick reads to get patientid. Sizing and titling of columns 1 to 3 happen only when the
    ''' grid is wide enough. Setting updateflag to 10 makes the next front_Paint clear the selection
    ''' again.
    ''' </summary>
    Sub resetlist()
        For t As Long = 0 To custlist.Rows.Count - 1
            custlist.Rows(t).Selected = False
        Next t
        custlist.AllowUserToAddRows = False
        custlist.Columns(0).Visible = False
        ' Example with gscalex 1 and a 1000-pixel grid: columns get widths 280, 280 and 380, which
        ' is 94% of the grid. Their minimum widths are 200, 280 and 200. Below 663 scaled pixels
        ' the columns keep their current sizes.
        If custlist.Width >= 663 * gscalex Then
            With custlist.Columns(1)
                .Width = 0.28 * custlist.Width
                .ReadOnly = True
                If glanguageid > 0 Then
                    Dim gettrans As Object = dlookup("labeltext", "translation", "formname = 'front' and labelname = 'label5' and languageid = " & glanguageid)
                    If Not gettrans = "" Then
                        .HeaderText = Trim(Replace(gettrans, ":", ""))
                    Else
                        .HeaderText = "First Name"
                    End If
                Else
                    .HeaderText = "First Name"
                End If
                .MinimumWidth = 0.2 * custlist.Width
            End With
            With custlist.Columns(2)
                .Width = 0.28 * custlist.Width
                .ReadOnly = True
                If glanguageid > 0 Then
                    Dim gettrans As Object = dlookup("labeltext", "translation", "formname = 'front' and labelname = 'label4' and languageid = " & glanguageid)
                    If Not gettrans = "" Then
                        .HeaderText = Trim(Replace(gettrans, ":", ""))
                    Else
                        .HeaderText = "Surname"
                    End If
                Else
                    .HeaderText = "Surname"
                End If
                .MinimumWidth = 0.28 * custlist.Width
            End With
            With custlist.Columns(3)
                .Width = 0.38 * custlist.Width
                .ReadOnly = True
                If glanguageid > 0 Then
                    Dim gettrans As Object = dlookup("labeltext", "translation", "formname = 'front' and labelname = 'label6' and languageid = " & glanguageid)
                    If Not gettrans = "" Then
                        .HeaderText = Trim(Replace(gettrans, ":", ""))
                    Else
                        .HeaderText = "Address"
                    End If
                Else
                    .HeaderText = "Address"
                End If
                .MinimumWidth = 0.2 * custlist.Width
            End With
        End If
        updateflag = 10
    End Sub
    ''' <summary>
    ''' Returns True once outerwin.hidefront has been called. It returns False only when the user
    ''' chose to save and saveit failed, so the caller can tell the form is still open.
    ''' </summary>
    Public Function autoclose() As Boolean
        If isdirty Then
            Dim msgtext As Object = getmsg(129)
            Dim msgtitle As Object = getmsg(171)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Do you want to save the changes to the current patient?"
                msgtitle = "Save Changes?"
            End If
            ' Answering No hides the form without saving. isdirty is left as it is.
            If MsgBox(msgtext, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, msgtitle) = MsgBoxResult.No Then
                outerwin.hidefront()
                Return True
            Else
                If saveit() = True Then
                    outerwin.hidefront()
                    Return True
                Else
                    Return False
                End If
            End If

        Else
            outerwin.hidefront()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Runs once after Load. It unfreezes ff if ff is set, then turns the timer off so it does not
    ''' fire again.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not IsNothing(ff) Then
            ff.Unfreeze(False)
        End If
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' Follows the same save-prompt rules as autoclose, but returns nothing. A failed save just
    ''' leaves the form open.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If isdirty Then
            Dim msgtext As Object = getmsg(129)
            Dim msgtitle As Object = getmsg(171)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Do you want to save the changes to the current patient?"
                msgtitle = "Save Changes?"
            End If
            If MsgBox(msgtext, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, msgtitle) = MsgBoxResult.No Then
                outerwin.hidefront()
            Else
                If saveit() = True Then
                    outerwin.hidefront()
                Else
                    Exit Sub
                End If
            End If
        Else
            outerwin.hidefront()
        End If
    End Sub

    Private Sub front_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' A value of 10 is left by resetlist. The row deselection is repeated here, at the first
        ' paint after the grid was refilled.
        If updateflag = 10 Then
            For t As Long = 0 To custlist.Rows.Count - 1
                custlist.Rows(t).Selected = False
            Next t
        End If
        ' Cleared on every paint, so the deselection above happens only once per resetlist call.
        updateflag = 0
    End Sub
    ''' <summary>
    ''' Lays out the form again from the current size. The two group boxes scale with the form
    ''' height, and fixed widths scale by gscalex.
    ''' </summary>
    Private Sub front_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        GroupBox1.Width = Me.Width - 24 * gscalex
        ' The ratio compares the current height with 526 scaled pixels. Example: gscalex 1 and
        ' height 789 give a ratio of 1.5, so GroupBox1 becomes 297 pixels high and GroupBox2
        ' becomes 360.
        Dim ratio As Object = (Me.Height) / (526 * gscalex)
        GroupBox1.Height = (198 * gscalex) * ratio
        custlist.Width = GroupBox1.Width - 12
        custlist.Height = GroupBox1.Height - 52

        GroupBox2.Top = GroupBox1.Bottom + 6 * gscalex
        GroupBox2.Width = Me.Width - 24 * gscalex
        GroupBox2.Height = (240 * gscalex) * ratio

        ' custlist has just been resized. resetlist recalculates the column widths from the new
        ' width, once the grid has columns.
        If custlist.Columns.Count > 0 Then resetlist()

        'GroupBox2
        firstname.Width = 218 * gscalex
        surname.Width = 218 * gscalex
        Label6.Left = firstname.Right - 12 * gscalex
        Label7.Left = Label6.Left
        addr1.Left = Label6.Right + 6 * gscalex
        addr1.Width = 218 * gscalex
        addr2.Left = addr1.Left
        addr2.Width = 218 * gscalex
        addr3.Left = addr1.Left
        addr3.Width = 218 * gscalex
        addr4.Left = addr1.Left
        addr4.Width = 218 * gscalex
        addr5.Left = addr1.Left
        addr5.Width = 218 * gscalex
        postcode.Width = 104 * gscalex
        postcode.Left = addr5.Left

        Button5.Top = GroupBox2.Bottom + 6 * gscalex
        Button5.Left = (Me.Width / 2) - (Button5.Width / 2)

        filter_surname.Width = 156 * gscalex
        Label15.Left = filter_surname.Left + filter_surname.Width + 4
        filter_patientno.Left = Label15.Right + 6
        filter_patientno.Width = 85 * gscalex
        Button1.Left = custlist.Right - Button1.Width

        ' The buttons inside GroupBox2 sit along its bottom edge. Button2 is placed at the right,
        ' the others step leftward from it, and all share Button3's Top.
        Button3.Top = (GroupBox2.Height - (Button1.Height + 12 * gscalex))
        Button2.Left = GroupBox2.Width - (Button2.Width + 6 * gscalex)
        Button3.Left = Button2.Left - Button3.Width - 12 * gscalex
        Button4.Left = Button3.Left - Button6.Width - 12 * gscalex
        Button2.Top = Button3.Top
        Button6.Top = Button3.Top
        Button4.Top = Button3.Top
        Button7.Top = Button6.Top
    End Sub

    ''' <summary>
    ''' The form is cleared and the list reloaded only when the save succeeded. On failure the
    ''' entered data stays in place.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If saveit() = True Then
            clearit(2)
        End If
    End Sub

    ''' <summary>
    ''' Searches the patient list. argcount and mycriteria are reset first because AddToAny and
    ''' AddToexact add conditions to them. surname goes through AddToAny and patientno through
    ''' AddToexact. "deleted = 0" is always added, so with both filters empty the WHERE clause is
    ''' just " deleted = 0".
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        argcount = 0
        mycriteria = ""
        Dim sqlstring = "SELECT patientid,firstname,surname,addr1 from patients where "
        AddToAny(filter_surname.Text, "surname")
        AddToexact(filter_patientno.Text, "patientno")
        If mycriteria = "" Then
            mycriteria = " deleted = 0"
        Else
            mycriteria = mycriteria & " and deleted = 0"
        End If
        sqlstring = sqlstring & mycriteria & " order by surname"

        If poplist(sqlstring, custlist) Then
            resetlist()
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        clearit(2)
    End Sub
    ''' <summary>
    ''' With whatdoin = 2 it does a full reset: it forgets the patient, clears the surname filter,
    ''' reloads the full list and hides Button4, Button6 and Button7. With any other value, such as
    ''' the 1 passed by CellClick, it only blanks the detail fields before showpatient fills them.
    ''' In both cases the form ends up not dirty.
    ''' </summary>
    Private Sub clearit(ByVal whatdoin As Object)
        ignoreme = 1
        If whatdoin = 2 Then
            patientid = 0
            filter_surname.Text = ""
            If poplist("SELECT patientid,firstname,surname,addr1 from patients where deleted = 0 order by surname", custlist) Then
                resetlist()
            End If
            Button4.Visible = False
            Button6.Visible = False
            Button7.Visible = False
        End If
        title.Text = ""
        surname.Text = ""
        firstname.Text = ""
        addr1.Text = ""
        addr2.Text = ""
        addr3.Text = ""
        addr4.Text = ""
        addr5.Text = ""
        postcode.Text = ""
        patientno.Text = ""
        sex.SelectedIndex = -1
        ' dob is reset to now. saveit rejects a birth date that is not before today, so a new
        ' patient cannot be saved until dob is changed.
        dob.Value = Now
        ignoreme = 0
        isdirty = False
    End Sub

    ''' <summary>
    ''' One handler covers the change events of every detail control. It marks the form dirty unless
    ''' a programmatic fill is running.
    ''' </summary>
    Private Sub firstname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles firstname.TextChanged, surname.TextChanged, title.TextChanged, addr1.TextChanged, addr2.TextChanged, addr3.TextChanged, addr4.TextChanged, addr5.TextChanged, postcode.TextChanged, patientno.TextChanged, sex.SelectedIndexChanged, dob.ValueChanged
        If ignoreme = 1 Then
            'do nothing
        Else
            isdirty = True
        End If
    End Sub

    Private Sub custlist_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles custlist.CellClick
        ' A RowIndex of -1 is a header click and is ignored.
        If e.RowIndex > -1 Then
            If isdirty Then
                Dim msgtext As Object = getmsg(129)
                Dim msgtitle As Object = getmsg(171)
                If msgtext = "" Or msgtitle = "" Then
                    msgtext = "Do you want to save the changes to the current patient?"
                    msgtitle = "Save Changes?"
                End If
                ' No discards the edits and loads the clicked patient. Yes saves first and
                ' switches only if the save succeeds; otherwise the current patient and its edits
                ' stay on screen.
                If MsgBox(msgtext, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, msgtitle) = MsgBoxResult.No Then
                    ' The patient id comes from the hidden column 0 of the clicked row.
                    patientid = custlist.Rows(e.RowIndex).Cells(0).Value
                    clearit(1)
                    showpatient()
                Else
                    If saveit() = True Then
                        patientid = custlist.Rows(e.RowIndex).Cells(0).Value
                        clearit(1)
                        showpatient()
                    End If
                End If
            Else
                patientid = custlist.Rows(e.RowIndex).Cells(0).Value
                clearit(1)
                showpatient()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads the row for patientid into the detail controls while ignoreme is 1, so loading does
    ''' not mark the form dirty. It then shows the delete and print buttons, and the export button
    ''' only when checkexcel succeeds.
    ''' </summary>
    Public Sub showpatient()
        ignoreme = 1
        Dim dt As New DataTable()
        Dim DS As New DataSet()
        Dim objCmd As New OleDb.OleDbCommand("select * from patients where patientid = " & patientid, dbconn)
        objCmd.CommandType = CommandType.Text
        Dim objDA As New OleDbDataAdapter
        objDA.SelectCommand = objCmd
        Try
            objDA.Fill(DS)
        Catch excpt As OleDbException
            Dim msgtext As Object = getmsg(130)
            Dim msgtitle As Object = getmsg(149)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "An error occured populating the form, the raw error message follows:"
                msgtitle = "Error"
            End If
            MessageBox.Show(msgtext & vbNewLine & vbNewLine & excpt.Message, msgtitle)
            DS.Dispose()
            DS = Nothing
            dt.Dispose()
            dt = Nothing
            objCmd.Dispose()
            objCmd = Nothing
            objDA.Dispose()
            objDA = Nothing
            ignoreme = 0
            Exit Sub
        End Try
        dt = DS.Tables(0)
        Dim thisrow As DataRow = dt.Rows(0)
        ' Null columns are skipped. The control keeps the blank value that clearit(1) gave it just
        ' before.
        If Not IsDBNull(thisrow.Item("title")) Then title.Text = thisrow.Item("title")
        If Not IsDBNull(thisrow.Item("surname")) Then surname.Text = thisrow.Item("surname")
        If Not IsDBNull(thisrow.Item("firstname")) Then firstname.Text = thisrow.Item("firstname")
        If Not IsDBNull(thisrow.Item("surname")) Then surname.Text = thisrow.Item("surname")
        If Not IsDBNull(thisrow.Item("addr1")) Then addr1.Text = thisrow.Item("addr1")
        If Not IsDBNull(thisrow.Item("addr2")) Then addr2.Text = thisrow.Item("addr2")
        If Not IsDBNull(thisrow.Item("addr3")) Then addr3.Text = thisrow.Item("addr3")
        If Not IsDBNull(thisrow.Item("addr4")) Then addr4.Text = thisrow.Item("addr4")
        If Not IsDBNull(thisrow.Item("addr5")) Then addr5.Text = thisrow.Item("addr5")
        If Not IsDBNull(thisrow.Item("postcode")) Then postcode.Text = thisrow.Item("postcode")
        ' The stored text is selected as the combo item. saveit writes sex.SelectedItem back in
        ' the same form.
        If Not IsDBNull(thisrow.Item("sex")) Then sex.SelectedItem = thisrow.Item("sex")
        If Not IsDBNull(thisrow.Item("dob")) Then dob.Value = thisrow.Item("dob")
        If Not IsDBNull(thisrow.Item("patientno")) Then patientno.Text = thisrow.Item("patientno")
        Button4.Visible = True
        Button6.Visible = True
        If checkexcel() Then Button7.Visible = True
        ' saveit reads dob.Text, not dob.Value, for both the date check and the saved value. The
        ' text is therefore set to the stored date as a short date.
        If Not IsDBNull(thisrow.Item("dob")) Then
            dob.Text = Format(thisrow.Item("dob"), "short date")
        End If
        DS.Dispose()
        DS = Nothing
        dt.Dispose()
        dt = Nothing
        objCmd.Dispose()
        objCmd = Nothing
        objDA.Dispose()
        objDA = Nothing
        ignoreme = 0
    End Sub
    ''' <summary>
    ''' Checks the fields in order: a name, then addr1, then the date of birth. The first failure
    ''' shows a message, focuses that field and falls through to the end, which returns the Boolean
    ''' default False. Only a successful write returns True and clears isdirty.
    ''' </summary>
    Public Function saveit() As Boolean
        ' A first name alone or a surname alone is enough. A blank surname with firstname "Ann"
        ' passes this check.
        If (Trim(surname.Text) = "" Or IsNothing(surname.Text)) And (IsNothing(firstname.Text) Or Trim(firstname.Text) = "") Then
            Dim msgtext As Object = getmsg(131)
            Dim msgtitle As Object = getmsg(143)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "You must enter either a first name or a surname"
                msgtitle = "Missing Data"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
            surname.Focus()
        ElseIf Trim(addr1.Text) = "" Or IsNothing(addr1.Text) Then
            Dim msgtext As Object = getmsg(132)
            Dim msgtitle As Object = getmsg(143)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "You must enter an address"
                msgtitle = "Missing Data"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
            addr1.Focus()
        ElseIf DateDiff("d", dob.Text, Now) <= 0 Then
            Dim msgtext As Object = getmsg(133)
            Dim msgtitle As Object = getmsg(181)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Date of birth must be before today"
                msgtitle = "Invalid Value"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
            dob.Focus()
        Else
            Dim sqlstring As String = ""
            ' A nonzero patientid updates that row. A patientid of 0, as clearit(2) leaves it,
            ' inserts a new patient row. Every value is passed through ssql with a type tag before
            ' it goes into the SQL text.
            If Not IsNothing(patientid) And Not patientid = 0 Then
                '' patient already exists, and is editing existing . . .
                sqlstring = "UPDATE patients set title = " & ssql(title.Text, "text") & _
                ", surname = " & ssql(surname.Text, "text") & _
                ", firstname = " & ssql(firstname.Text, "text") & _
                ", addr1 = " & ssql(addr1.Text, "text") & _
                ", addr2 = " & ssql(addr2.Text, "text") & _
                ", addr3 = " & ssql(addr3.Text, "text") & _
                ", addr4 = " & ssql(addr4.Text, "text") & _
                ", addr5 = " & ssql(addr5.Text, "text") & _
                ", postcode = " & ssql(postcode.Text, "text") & _
                ", sex = " & ssql(sex.SelectedItem, "text") & _
                ", dob = " & ssql(dob.Text, "date") & _
                ", patientno = " & ssql(patientno.Text, "text") & _
                " where patientid = " & patientid
            Else
                ''patient is new
                sqlstring = "INSERT INTO patients(title,surname,firstname,addr1,addr2,addr3,addr4,addr5,postcode,sex,dob,patientno)" & _
                        " VALUES (" & ssql(title.Text, "text") & "," & _
                                ssql(surname.Text, "text") & "," & _
                                ssql(firstname.Text, "text") & "," & _
                                ssql(addr1.Text, "text") & "," & _
                                ssql(addr2.Text, "text") & "," & _
                                ssql(addr3.Text, "text") & "," & _
                                ssql(addr4.Text, "text") & "," & _
                                ssql(addr5.Text, "text") & "," & _
                                ssql(postcode.Text, "text") & "," & _
                                ssql(sex.SelectedItem, "text") & "," & _
                                ssql(dob.Text, "date") & "," & _
                                ssql(patientno.Text, "text") & ")"
            End If
            ' A failed write shows a message and returns False with isdirty left True, so the
            ' caller's save prompt can come up again.
            Dim objCmd As New OleDb.OleDbCommand(sqlstring, dbconn)
            Try
                objCmd.ExecuteNonQuery()
            Catch
                Dim msgtext As Object = getmsg(150)
                Dim msgtitle As Object = getmsg(149)
                If msgtext = "" Or msgtitle = "" Then
                    msgtext = "Error saving data, please restart ToxCO and try again"
                    msgtitle = "Error"
                End If
                MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
                objCmd.Dispose()
                Return False
            End Try
            objCmd.Dispose()
            Me.isdirty = False
            Return True
        End If
    End Function

    ''' <summary>
    ''' After confirmation the patient is marked deleted = -1 rather than removed. Every list query
    ''' here keeps only rows with deleted = 0, so the patient no longer appears. clearit(2) runs
    ''' whether or not the update succeeded.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        If MsgBox("Are you sure you want to delete this patient?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Are you sure?") = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim sqlstring As String = "UPDATE patients set deleted = -1 where patientid = " & patientid
        Dim objCmd As New OleDb.OleDbCommand(sqlstring, dbconn)
        Try
            objCmd.ExecuteNonQuery()
        Catch
            Dim msgtext As Object = getmsg(135)
            Dim msgtitle As Object = getmsg(149)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Error communicating with data, please restart ToxCO and try again"
                msgtitle = "Error"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
        End Try
        objCmd.Dispose()
        clearit(2)
    End Sub

    Private Sub Button6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' The patient is saved first, and nothing is printed if saveit fails.
        If Not saveit() Then Exit Sub
        ' savechart returns 1 when the chart image was written, 2 when the patient has no
        ' readings, and anything else on an error.
        If savechart(patientid) = 1 Then
            Dim myprinting As New printout
            ' printtype is set before the printout dialog opens. Cancelling the dialog stops
            ' before printresults is called.
            printtype = 1
            myprinting.ShowDialog()
            If myprinting.DialogResult = Windows.Forms.DialogResult.Cancel Then
                myprinting.Dispose()
                Exit Sub
            End If
            myprinting.Dispose()
            If printresults(patientid, Nothing, Nothing) Then
                ' The PDF is shown only when printresults succeeded and gdoc holds a document
                ' name.
                If Not IsNothing(gdoc) And Not gdoc = "" Then
                    outerwin.showpdf()
                End If
            End If
        ElseIf savechart(patientid) = 2 Then
            Dim msgtext As Object = getmsg(136)
            Dim msgtitle As Object = getmsg(148)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "This patient has no results to be printed"
                msgtitle = "No Results"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
        Else
            Dim msgtext As Object = getmsg(137)
            Dim msgtitle As Object = getmsg(149)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Error saving chart data, please restart ToxCO and try again"
                msgtitle = "Error"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
        End If
    End Sub
    ''' <summary>
    ''' Builds a line chart of the patient's non-deleted readings and saves it as chart.bmp in the
    ''' startup folder. The readings are sorted by reading date and then reading id. Returns 1 when
    ''' the image is saved, 2 when there are no readings, and 3 when the query or any later step
    ''' fails, since the outer Try catches everything.
    ''' </summary>
    Private Function savechart(ByVal patientid) As Integer
        Try
            Try
                ' Any old chart image is deleted first. The error when no file exists is ignored.
                Kill(Application.StartupPath & "\chart.bmp")
            Catch
            End Try
            Dim dt As New DataTable()
            Dim DS As New DataSet()
            Dim objCmd As New OleDb.OleDbCommand("SELECT patients.title, patients.surname, patients.firstname, patients.addr1, patients.addr2, patients.addr3, patients.addr4, patients.addr5, patients.postcode, patients.sex, patients.patientno, patients.dob, readings.readingdate, readings.readingid, readings.ppm, readings.cohb, readings.deleted, patients.patientid FROM patients INNER JOIN readings ON patients.patientid = readings.patientid WHERE readings.deleted = 0 And patients.patientid = " & patientid & " ORDER BY readings.readingdate, readings.readingid", dbconn)
            objCmd.CommandType = CommandType.Text
            Dim objDA As New OleDbDataAdapter
            objDA.SelectCommand = objCmd
            Try
                objDA.Fill(DS)
            Catch excpt As OleDbException
                Cursor.Current = Cursors.Default
                objCmd.Dispose()
                DS.Dispose()
                DS = Nothing
                objDA.Dispose()
                objDA = Nothing
                Return 3
            End Try
            dt = DS.Tables(0)
            ' xc ends as the index of the last reading. Three readings of 4, 7 and 12 give xc = 2
            ' and ppms = "4|7|12".
            Dim xc As Integer = -1
            Dim ppms As String = ""
            For Each thisrow As DataRow In dt.Rows
                xc = xc + 1
                If Not ppms = "" Then
                    ppms = ppms & "|" & thisrow.Item("ppm")
                Else
                    ppms = thisrow.Item("ppm")
                End If
            Next thisrow

            ' The y-axis top is at least 25, and otherwise the highest ppm rounded up to a
            ' multiple of 5. A maximum of 37 steps ytick through 0, 5, … 40 and gives 40; a
            ' maximum of 40 stops at 40; a maximum of 12 gives 25.
            Dim mx As Object = dmax("ppm", "readings", "patientid = " & patientid & " and deleted = 0")
            Dim ytick As Object = -5
            Dim ymax As Object = 0
            If Not mx < 25 Then
                Do While ytick < mx
                    ytick = ytick + 5
                    ymax = ytick
                Loop
            Else
                ymax = 25
            End If

            ' xc stays at -1 only when the query returned no rows, which is the "no results" case.
            If xc > -1 Then
                With Me.testgraph
                    .LicenseeIdentifier = "YOUR-LICENSEE-ID"
                    .AutoRefresh = False
                    .Title = ""
                    .Height = 200
                    .Width = 500

                    .Style = STYLE2D3D.STYLE3D_3DLINE
                    .BackStyle = STYLEBACKGROUND.STYLEBK_GRADIENT
                    .BackColor = Color.White

                    .ShowDataTable = False
                    .ShowLegend = False
                    .ShowValues = False

                    .YAxisScaleMode = SCALEMODE.SCALE_VALUES_OVERRIDE
                    .YAxisScaleMinimum = 0
                    .YAxisScaleMaximum = ymax
                    .YAxisDividersCount = 5
                    .XAxisScaleMode = SCALEMODE.SCALE_VALUES_OVERRIDE
                    .XAxisScaleMinimum = 0
                    ' The x axis runs from 0 to the last reading index, with one divider per step
                    ' between readings.
                    .XAxisScaleMaximum = xc
                    .XAxisDividersCount = xc
                    .YAxisTitle = "   "
                    .XAxisTitle = "   "
                    .ShowXAxis = True
                    .PointSize = 1
                    ' There are four pens, one per series. The loop below gives all four series
                    ' the same points, so each pen draws the same line.
                    .SeriesLineStyle = New System.Drawing.Pen() {New System.Drawing.Pen(Color.Green, 1), _
                                                                New System.Drawing.Pen(Color.Orange, 1), _
                                                                New System.Drawing.Pen(Color.Red, 1), _
                                                                New System.Drawing.Pen(Color.Blue, 2.5)}
                    Dim mySeriesFactory As New SeriesFactory()
                    For i = 0 To 3
                        mySeriesFactory.NewSerie()
                        For ivals = 0 To UBound(ppms.Split("|"))
                            ' Each ppm is converted with CLng, so fractional readings are rounded
                            ' to whole numbers. For example, 7.5 becomes 8.
                            mySeriesFactory.AddPoint(ivals, CLng(ppms.Split("|")(ivals)))
                        Next ivals
                    Next i
                    mySeriesFactory.ApplyTo(Me.testgraph)
                    .RefreshChart()
                    ' AutoRefresh is off, so RefreshChart draws the points added above. The result
                    ' replaces the file that was removed at the start.
                    .Image.Save(Application.StartupPath & "\chart.bmp", Imaging.ImageFormat.Bmp)
                End With
                Return 1
            Else
                Return 2
            End If
        Catch
            Return 3
        End Try
    End Function
    ''' <summary>
    ''' Reads column whichone from profiles for the named profile, leaving out rows whose status is
    ''' 3. An empty lookup result returns 0.
    ''' </summary>
    Public Function getprof(ByVal whichone, ByVal prof) As Long
        Dim retval = dlookup(whichone, "profiles", "profilename = " & ssql(prof, "text") & " and status <> 3")
        If Not retval = "" Then
            Return retval
        Else
            Return 0
        End If
    End Function


    ''' <summary>
    ''' excelexport returns a file path, which is opened with Process.Start. It returns "none" when
    ''' there are no readings, which shows the no-results message. An empty string shows nothing.
    ''' The wait cursor stays on throughout.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Cursor = Cursors.WaitCursor
        Dim myexcelreport As Object = excelexport(patientid)
        If Not myexcelreport = "" And Not myexcelreport = "none" Then
            Process.Start(myexcelreport)
        ElseIf myexcelreport = "none" Then
            Dim msgtext As Object = getmsg(136)
            Dim msgtitle As Object = getmsg(148)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "This patient has no results to be printed"
                msgtitle = "No Results"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
        End If
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Returns True when an Excel.Application COM object can be created, and False if creation or
    ''' any later step throws. A created instance is quit and its COM reference released before
    ''' returning, after the two forced garbage collection passes.
    ''' </summary>
    Private Function checkexcel() As Boolean
        Try
            Dim xlapp As Object = CreateObject("Excel.Application")
            checkexcel = True
            GC.Collect()
            GC.WaitForPendingFinalizers()
            GC.Collect()
            GC.WaitForPendingFinalizers()
            xlapp.Quit()
            System.Runtime.InteropServices.Marshal.FinalReleaseComObject(xlapp)
            xlapp = Nothing
        Catch ex As Exception
            checkexcel = False
        End Try
    End Function

End Class
