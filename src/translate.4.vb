Partial Public Class translate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' whatdoin 1 only empties the label boxes. 2 also resets the form for a fresh choice:
    ''' languageid 0, combo refilled and shown, editing group disabled.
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
        If whatdoin = 2 Then
            languageid.Text = 0
            lang.Visible = True
            ' ignoreme is 1 only while the list is refilled and its selection cleared, and is back
            ' to 0 before this returns.
            ignoreme = 1
            ' Language id 1 is never offered for editing.
            popcomboadd("SELECT distinct [language] from languages where languageid <> 1 order by [language]", lang)
            lang.SelectedIndex = -1
            ignoreme = 0
            newlang.Text = Nothing

            newlang.Visible = False
            GroupBox2.Enabled = False
        End If
    End Sub
    Public Sub poplang()

    End Sub
    Sub showlang()
        ' Index 0 is treated as a new language: the free-text box replaces the combo and the id is
        ' 0.
        If lang.SelectedIndex = 0 Then

            lang.Visible = False
            newlang.Visible = True
            newlang.Focus()
            languageid.Text = 0
        Else
            ' Val below turns an empty or non-numeric id into 0.
            languageid.Text = dlookup("languageid", "languages", "[language] = " & ssql(lang.SelectedItem, "text"))
        End If
        ' Mode 1 is needed here because mode 2 would reset languageid and the combo, which the
        ' lookups below still read.
        clearlang(1)
        For t = 1 To 208
            ' Keep this index-to-tab mapping in step with the one in clearlang.
            Select Case t - 1
                Case 0 To 4, 6 To 13, 72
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
        ' Editing stays disabled until a language has been loaded.
        GroupBox2.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        clearlang(2)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The combo position is passed, not the id; it is -1 after a reset with nothing chosen.
        savelang(lang.SelectedIndex)
    End Sub

End Class
