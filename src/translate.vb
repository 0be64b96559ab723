' Form for editing, per language, the label texts stored in the translation table, with one text
' box per label named "t" plus a number, spread over the tab pages. Choosing a language in the
' lang combo runs showlang, which resolves the language's id into languageid.Text, blanks every
' box through clearlang(1) and fills each box from the translation row whose textfield matches the
' box name. savelang writes the non-blank boxes back as UPDATEs. When the combo index is 0,
' savelang first adds a languages row and copies every translation row of languageid 1 under the
' new id. The fields oldlang and ignoreme let the combo handler put back a refused change without
' asking again. A languageid.Text of "0" means no saved language is loaded.
Imports System.Drawing.Drawing2D
Partial Public Class translate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The language combo's index when it was entered, put back when a change is refused.
    ''' </summary>
    Dim oldlang As Integer
    ''' <summary>
    ''' 1 while code sets the combo (a refused change put back, the list refilled), so no prompt.
    ''' </summary>
    Dim ignoreme As Integer

    ''' <summary>
    ''' Owner-draws the tab headers: white background, light gray tabs, a white and slightly larger
    ''' selected tab, and centred black captions.
    ''' </summary>
    Private Sub TabControl1_DrawItem(ByVal sender As Object, _
ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim r2 As Rectangle = New Rectangle(TabControl1.ClientRectangle.X, _
    TabControl1.ClientRectangle.Y, _
    TabControl1.ClientRectangle.Width, _
    TabControl1.ClientRectangle.Height)
        Dim _TabPage As TabPage = Me.TabControl1.TabPages(e.Index)
        Dim _TabRect As Rectangle = Me.TabControl1.GetTabRect(e.Index)
        ' The path holds the client rectangle plus every tab rectangle; under GDI+'s default
        ' alternate fill mode, areas inside both the client rectangle and a tab rectangle are left
        ' unfilled, so only the area outside the headers is painted white, and this repeats on
        ' each tab's DrawItem call.
        Dim myPath As New GraphicsPath()

        myPath.AddRectangle(r2)
        For x As Integer = 0 To TabControl1.TabCount - 1
            myPath.AddRectangle(TabControl1.GetTabRect(x))
        Next
        e.Graphics.FillPath(Brushes.White, myPath)
        myPath.Dispose()


        Dim _TextBrush As SolidBrush = New SolidBrush(Color.LightGray)
        Dim _TextBrush_font As SolidBrush = New SolidBrush(Color.Black)



        ' Returns alignment that will be used to draw the string - Center in this case...

        Dim _StringFlags As StringFormat = New StringFormat()
        _StringFlags.Alignment = StringAlignment.Center
        _StringFlags.LineAlignment = StringAlignment.Center
        ' e.State is a flag set, so And with Selected is nonzero, and so True, only for the
        ' selected tab.
        If (e.State And DrawItemState.Selected) Then
            ' This code will render a "selected" tab differently - in this case the background color is white
            _TextBrush.Color = Color.White
            _TextBrush_font.Color = Color.Black
            ' Grows the rectangle by one pixel on every side, so the selected tab stands slightly
            ' larger than the others.
            _TabRect.Inflate(1, 1) ' Expand the rectangle

        End If


        ' Side tabs have their caption drawn rotated: 90 degrees for right-aligned tabs and 270
        ' degrees for left-aligned ones.
        If TabControl1.Alignment = TabAlignment.Left Or TabControl1.Alignment = TabAlignment.Right Then
            Dim degrees As Single = 90
            If TabControl1.Alignment = TabAlignment.Left Then degrees = 270

            ' The centre uses integer division, so a tab at (0,100) that is 20 wide and 80 tall
            ' pivots about (10,140).
            Dim points As PointF = New PointF(_TabRect.Left + _TabRect.Width \ 2, _TabRect.Top + _TabRect.Height \ 2)
            e.Graphics.TranslateTransform(points.X, points.Y)
            e.Graphics.RotateTransform(degrees)

            ' After the rotation the rectangle is rebuilt around the new origin with width and
            ' height swapped; the 20 by 80 tab becomes (-40,-10) with size 80 by 20, so the text
            ' runs along the tab.
            _TabRect = New Rectangle(-(_TabRect.Height \ 2), -(_TabRect.Width \ 2), _TabRect.Height, _TabRect.Width)
        End If

        ' Fill the tab rectangle with the background brush
        e.Graphics.FillRectangle(_TextBrush, _TabRect)

        ' Draw the TabPage's text using the correct font and color and alignment
        e.Graphics.DrawString(_TabPage.Text, e.Font, _TextBrush_font, _TabRect, _StringFlags)

        ' Clears the translation and rotation so they do not carry into later drawing on this
        ' Graphics.
        e.Graphics.ResetTransform()


        ' Clean up our GDI+ resources...
        _TextBrush.Dispose()
        _TextBrush_font.Dispose()
    End Sub

    Private Sub translate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is looked up in the folder held in gapppos.
        HelpProvider1.HelpNamespace = gapppos & "\ToxCO.chm"
        HelpProvider1.SetHelpKeyword(Me, 6)
        ' "0" marks that no saved language is loaded, so the first pick in the combo changes
        ' language without a prompt.
        languageid.Text = 0
        ' The combo lists every language except languageid 1, the one savelang copies from when it
        ' creates a new language.
        popcomboadd("SELECT distinct [language] from languages where languageid <> 1 order by [language]", lang)
        ' The timer fires once, after the form has shown, to call Unfreeze (see Timer1_Tick).
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Hides the form through outerwin.hidetrans and always reports True.
    ''' </summary>
    Public Function autoclose() As Boolean
        outerwin.hidetrans()
        Return True

    End Function

    ''' <summary>
    ''' Runs poplangout, then setlang with the name of the language whose id is glanguageid, then
    ''' the outer window's showlang, greenlang and hidetrans, in that order.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        poplangout()
        setlang(dlookup("language", "languages", "languageid = " & glanguageid))
        outerwin.showlang()

        outerwin.greenlang()
        outerwin.hidetrans()
    End Sub

    Private Sub translate_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps a 24-pixel margin, so an 800-wide form gives GroupBox2 a width of 776 and
        ' TabControl1 a width of 764.
        GroupBox2.Width = Me.Width - 24
        GroupBox1.Left = GroupBox2.Right - GroupBox1.Width
        GroupBox2.Height = Me.Height - 95
        ' Buttons 1 and 3 sit 6 pixels below GroupBox2; Button1's right edge lines up with the tab
        ' control's right edge, and Button2 sits 6 pixels to its left.
        Button3.Top = GroupBox2.Bottom + 6
        Button1.Top = Button3.Top
        TabControl1.Width = GroupBox2.Width - 12
        Button1.Left = TabControl1.Right - Button1.Width
        ' The / operator gives a Double, which is rounded back to an Integer when it is assigned
        ' to Left.
        Button3.Left = (Me.Width / 2) - (Button3.Width / 2)
        Button2.Left = Button1.Left - 6 - Button2.width
        Button2.Top = Button1.Top
    End Sub

    Private Sub lang_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lang.Enter
        ' Records the index held when the combo gained focus, so a refused change can go back to
        ' it.
        oldlang = lang.SelectedIndex
    End Sub

    Private Sub lang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lang.SelectedIndexChanged
        ' A change made by code still reloads the boxes for the new index, but it is not confirmed
        ' with the user.
        If ignoreme = 1 Then
            showlang()
            oldlang = lang.SelectedIndex
            Exit Sub
        End If
        ' Asks for confirmation when a saved language is loaded, or when a new language already
        ' has a typed name; before any language is chosen, languageid is "0" and newlang is empty,
        ' so the first pick goes straight through.
        If languageid.Text <> "0" Or (languageid.Text = "0" And newlang.Text <> "") Then
            Dim msgwindow As Integer
            msgwindow = MsgBox("You will lose any changes to the current translation, do you want to change language?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Save Translation?")
            If msgwindow = MsgBoxResult.Yes Then
                showlang()
                oldlang = lang.SelectedIndex


            Else
                ' Putting back oldlang raises this event again; with ignoreme at 1 that call
                ' reloads the boxes of the previous language through showlang and updates oldlang.
                ignoreme = 1
                lang.SelectedIndex = oldlang
                ignoreme = 0
            End If
        Else
            showlang()
            oldlang = lang.SelectedIndex

        End If


    End Sub
    ''' <summary>
    ''' langi is the combo index: -1 means nothing is chosen, 0 means a new language is being
    ''' created, and any other value updates the language already held in languageid.Text. It
    ''' returns False after showing a message when a check or an insert fails.
    ''' </summary>
    Public Function savelang(ByVal langi) As Boolean
        If langi = -1 Then
            MsgBox("You have not selected a language", MsgBoxStyle.Exclamation, "No Language")
            lang.Focus()
            Return False
        End If
        If langi = 0 Then
            If IsNothing(newlang.Text) Or Trim(newlang.Text) = "" Then
                MsgBox("You have not entered an identifier for the new language", MsgBoxStyle.Exclamation, "No Identifier")
                newlang.Focus()
                Return False
            End If

            ' A non-empty id from dlookup means the name is already in use, so a duplicate
            ' languages row is never added.
            If dlookup("languageid", "languages", "[language] = " & ssql(newlang.Text, "text")) <> "" Then
                MsgBox("A language called '" & newlang.Text & "' already exists, please rename this language", MsgBoxStyle.Exclamation, "Invalid Identifier")
                newlang.Focus()
                Return False
            End If
            ' The new row's id is not known until it is read back by name below, which works
            ' because the duplicate check above keeps names unique.
            Dim mycommand = New OleDb.OleDbCommand("INSERT INTO languages([language]) VALUES (" & ssql(newlang.Text, "text") & ")", dbconn)

            Try
                mycommand.ExecuteNonQuery()
            Catch
                MsgBox("Error saving to the data, please restart ToxCO+ and try again", MsgBoxStyle.Exclamation, "Error Saving")
                mycommand.Dispose()
                Return False
            End Try
            languageid.Text = dlookup("languageid", "languages", "[language] = " & ssql(newlang.Text, "text"))
            ' Copies every languageid 1 translation row under the new id, so each box has a row
            ' for the UPDATEs below to change; if this insert fails, the languages row added above
            ' stays in place.
            mycommand = New OleDb.OleDbCommand("INSERT INTO [translation] ( formname, labelname, languageid, labeltext, parent1, parent2, parent3, textfield ) SELECT translation.formname, translation.labelname, " & languageid.Text & " AS Expr1, translation.labeltext, translation.parent1, translation.parent2, translation.parent3, translation.textfield FROM([translation]) WHERE (((translation.languageid)=1))", dbconn)

            Try
                mycommand.ExecuteNonQuery()
            Catch
                MsgBox("Error saving to the data, please restart ToxCO+ and try again", MsgBoxStyle.Exclamation, "Error Saving")
                mycommand.Dispose()
                Return False
            End Try
        End If
        Dim mycommandi As OleDb.OleDbCommand


        ' Only non-blank boxes are written; a blank box leaves the stored text unchanged. These
        ' updates are not inside Try, so a failing one throws to the caller, and the updates
        ' before it stay applied.
        For i = 1 To 208
            Select Case i
                ' The numbers here are the box numbers themselves; clearlang and showlang list the
                ' same boxes as t - 1, so a box moved to another tab page has to be changed in all
                ' three places.
                Case 1, 2, 3, 4, 5, 7, 8, 9, 10, 11, 12, 13, 14, 73
                    If Not IsNothing(TabPage1.Controls("t" & i).Text) And Trim(TabPage1.Controls("t" & i).Text) <> "" Then

                        ' textfield matches the box's own name, so box t73 updates the row whose
                        ' textfield is 't73' for the current languageid.
                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set [labeltext] = " & ssql(TabPage1.Controls("t" & i).Text, "text") & " where [textfield] = 't" & i & "' and [languageid] = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()

                    End If

                Case 15, 16, 17, 18, 19, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 30
                    If Not IsNothing(TabPage2.Controls("t" & i).Text) And Trim(TabPage2.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage2.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 31, 32, 33, 34, 35, 36, 37, 127
                    If Not IsNothing(TabPage7.Controls("t" & i).Text) And Trim(TabPage7.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage7.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 38, 39, 40, 41, 42, 43, 44, 45, 46, 47, 48, 49, 50, 51, 52, 53
                    If Not IsNothing(TabPage3.Controls("t" & i).Text) And Trim(TabPage3.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage3.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 54, 55, 56, 124, 125, 126
                    If Not IsNothing(TabPage8.Controls("t" & i).Text) And Trim(TabPage8.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage8.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 57, 58, 59, 60, 61, 62, 63, 64, 65, 66, 67, 68, 69, 70, 71, 72
                    If Not IsNothing(TabPage4.Controls("t" & i).Text) And Trim(TabPage4.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage4.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 74, 75, 76, 77, 78, 79, 80
                    If Not IsNothing(TabPage6.Controls("t" & i).Text) And Trim(TabPage6.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage6.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 81, 82, 83, 84, 85, 86, 87, 88, 89, 90, 91, 92, 93, 94, 95, 96
                    If Not IsNothing(TabPage5.Controls("t" & i).Text) And Trim(TabPage5.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage5.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If

                Case 97, 98, 99, 100, 101, 102, 103, 104, 105, 106, 107, 108, 109, 110, 111
                    If Not IsNothing(TabPage10.Controls("t" & i).Text) And Trim(TabPage10.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage10.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 112, 113, 114, 115
                    If Not IsNothing(TabPage11.Controls("t" & i).Text) And Trim(TabPage11.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage11.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 116, 117, 118, 119, 120
                    If Not IsNothing(TabPage9.Controls("t" & i).Text) And Trim(TabPage9.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage9.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 121, 122, 123
                    If Not IsNothing(TabPage12.Controls("t" & i).Text) And Trim(TabPage12.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage12.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 204, 205, 206, 207, 208
                    If Not IsNothing(TabPage13.Controls("t" & i).Text) And Trim(TabPage13.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage13.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If
                Case 155, 156, 157, 158, 159, 160, 161, 162, 163, 164, 165, 166, 167
                    If Not IsNothing(TabPage14.Controls("t" & i).Text) And Trim(TabPage14.Controls("t" & i).Text) <> "" Then

                        mycommandi = New OleDb.OleDbCommand("UPDATE [translation] set labeltext = " & ssql(TabPage14.Controls("t" & i).Text, "text") & " where textfield = 't" & i & "' and languageid = " & languageid.Text, dbconn)

                        mycommandi.ExecuteNonQuery()
                    End If


            End Select


        Next
        ' Resets the form after a save: it blanks the boxes, refills the combo and disables
        ' editing until a language is chosen again.
        clearlang(2)
        Return True
    End Function

    ''' <summary>
    ''' Runs once after load: removes the freeze picture, then stops its timer.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not IsNothing(glob.ff) Then glob.ff.Unfreeze(False)
        Timer1.Enabled = False
    End Sub

    ''' <summary>
    ''' whatdoin 1 only blanks the boxes (showlang uses it before refilling them); whatdoin 2 also
    ''' puts the language choice back to its starting state.
    ''' </summary>
    Public Sub clearlang(ByVal whatdoin)

        ' Control names are "t" & t while the cases test t - 1, so case 72 means box "t73".
        ' Indexes in no case (5, 127 to 153, 167 to 202) are skipped. Controls(name) looks only at
        ' direct children of that tab page, so every listed box must sit there.
        For t = 1 To 208
            Select Case t - 1
                Case 0 To 4, 6 To 13, 72
                    TabPage1.Controls("t" & t).Text = Nothing
                Case 14 To 29
                    TabPage2.Controls("t" & t).Text = Nothing
                Case 30 To 36, 126
                    TabPage7.Controls("t" & t).Text = Nothing
                Case 37 To 52
                    TabPage3.Controls("t" & t).Text = Nothing
                Case 53 To 55, 123 To 125
                    TabPage8.Controls("t" & t).Text = Nothing
                Case 56 To 71
                    TabPage4.Controls("t" & t).Text = Nothing
                Case 73 To 79
                    TabPage6.Controls("t" & t).Text = Nothing
                Case 80 To 95
                    TabPage5.Controls("t" & t).Text = Nothing
                Case 96 To 110
                    TabPage10.Controls("t" & t).Text = Nothing
                Case 111 To 114
                    TabPage11.Controls("t" & t).Text = Nothing
                Case 115 To 119
                    TabPage9.Controls("t" & t).Text = Nothing
                Case 120 To 122
                    TabPage12.Controls("t" & t).Text = Nothing
                Case 203 To 207
                    TabPage13.Controls("t" & t).Text = Nothing
                Case 154 To 166
                    TabPage14.Controls("t" & t).Text = Nothing

            End Select
        Next
        ' After this reset, languageid is "0" and newlang is empty, so the next pick in the combo
        ' is not confirmed with the user.
        If whatdoin = 2 Then
            languageid.Text = 0
            lang.Visible = True
            ' Refilling the combo and clearing its selection raise SelectedIndexChanged, and
            ' ignoreme at 1 keeps those changes from asking the user.
            ignoreme = 1
            popcomboadd("SELECT distinct [language] from languages where languageid <> 1 order by [language]", lang)
            lang.SelectedIndex = -1
            ignoreme = 0
            newlang.Text = Nothing

            newlang.Visible = False
            ' Editing stays disabled until showlang loads a language and enables GroupBox2 again.
            GroupBox2.Enabled = False
        End If
    End Sub
    Public Sub poplang()

    End Sub
    ''' <summary>
    ''' Loads the boxes for the combo's current choice. Index 0 is treated as the new-language
    ''' entry: the combo is swapped for the newlang box, where the user types a name, and the id is
    ''' set to 0.
    ''' </summary>
    Sub showlang()
        If lang.SelectedIndex = 0 Then

            lang.Visible = False
            newlang.Visible = True
            newlang.Focus()
            languageid.Text = 0
        Else
            ' The id is found by the selected language's name, which relies on names being unique
            ' in languages.
            languageid.Text = dlookup("languageid", "languages", "[language] = " & ssql(lang.SelectedItem, "text"))
        End If
        ' Clears every box first, so a box that dlookup leaves unchanged cannot keep text from the
        ' previous language.
        clearlang(1)
        For t = 1 To 208
            Select Case t - 1
                Case 0 To 4, 6 To 13, 72
                    ' Val turns languageid.Text into a number for the SQL, so a blank id becomes
                    ' 0.
                    TabPage1.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 14 To 29
                    TabPage2.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 30 To 36, 126
                    TabPage7.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 37 To 52
                    TabPage3.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 53 To 55, 123 To 125
                    TabPage8.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 56 To 71
                    TabPage4.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 73 To 79
                    TabPage6.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 80 To 95
                    TabPage5.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 96 To 110
                    TabPage10.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 111 To 114
                    TabPage11.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 115 To 119
                    TabPage9.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 120 To 122
                    TabPage12.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 203 To 207
                    TabPage13.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
                Case 154 To 166
                    TabPage14.Controls("t" & t).Text = dlookup("labeltext", "translation", "textfield = 't" & t & "' and languageid = " & Val(languageid.Text))
            End Select
        Next
        ' Allows editing only once a language has been loaded.
        GroupBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Discards any edits and returns the form to its starting state.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        clearlang(2)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The combo index decides whether savelang creates a new language (0) or updates the
        ' loaded one; savelang shows its own messages on failure, so the result is not used here.
        savelang(lang.SelectedIndex)
    End Sub

End Class
