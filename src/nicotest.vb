''' <summary>
''' A form runs a three-question quiz and rates the combined answers with one of five coloured
''' result texts. On load it points help at ToxCO.chm in glob.gapppos and sets captions from the
''' translation table through poplang. It then starts a timer whose single tick calls
''' glob.ff.Unfreeze(False) when glob.ff is set. Button1 scores the answers and Button2 clears them.
''' Button3 and autoclose both hide the form through outerwin.hidenicotest.
''' </summary>
Public Class nicotest
    ''' <summary>
    ''' The timer disables itself after its first tick, so the unfreeze runs once for each time the
    ''' form loads.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not IsNothing(glob.ff) Then
            glob.ff.Unfreeze(False)
        End If
        Timer1.Enabled = False
    End Sub

    Private Sub nicotest_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HelpProvider1.HelpNamespace = glob.gapppos & "\ToxCO.chm"
        HelpProvider1.SetHelpKeyword(Me, 8)


        poplang()
        ' The timer starts only after poplang has finished, so its tick comes after the captions
        ' are translated.
        Timer1.Enabled = True

    End Sub

    ''' <summary>
    ''' It hides the form and always reports True to its caller.
    ''' </summary>
    Public Function autoclose() As Boolean
        outerwin.hidenicotest()
        Return True

    End Function

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        outerwin.hidenicotest()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        Dim score As Integer = 0
        Dim msg, ttl As Object
        msg = bits.getmsg(151)
        ttl = bits.getmsg(149)
        ' If either lookup comes back empty, both strings fall back to English, so the message and
        ' title never mix languages.
        If msg = "" Or ttl = "" Then
            msg = "You have not answered question"
            ttl = "Error"
        End If
        ' Each question must have a selection, or the question number is appended to the message
        ' and the click ends with nothing scored. In question 1 the first option scores 1, the
        ' second 2, and any of the other five scores 3.
        If q1_1.Checked = False And q1_2.Checked = False And q1_3.Checked = False And q1_4.Checked = False And q1_5.Checked = False And q1_6.Checked = False And q1_7.Checked = False Then
            MsgBox(msg & " 1", MsgBoxStyle.Exclamation, ttl)
            Exit Sub
        Else
            If q1_1.Checked = True Then
                score += 1
            ElseIf q1_2.Checked = True Then
                score += 2
            Else
                score += 3
            End If
        End If
        If q2_1.Checked = False And q2_2.Checked = False And q2_3.Checked = False Then
            MsgBox(msg & " 2", MsgBoxStyle.Exclamation, ttl)
            Exit Sub
        Else
            If q2_1.Checked = True Then
                score += 1
            ElseIf q2_2.Checked = True Then
                score += 2
            Else
                score += 3
            End If
        End If
        If q3_1.Checked = False And q3_2.Checked = False And q3_3.Checked = False Then
            MsgBox(msg & " 3", MsgBoxStyle.Exclamation, ttl)
            Exit Sub
        Else
            If q3_1.Checked = True Then
                score += 1
            ElseIf q3_2.Checked = True Then
                score += 2
            Else
                score += 3
            End If
        End If

        ' Each question gives 1 to 3, so score runs from 3 to 9 and score - 3 from 0 to 6. For
        ' example, answers worth 1, 2 and 2 make 5, which becomes 2 and shows result2 in orange.
        ' Values 0 and 1 are green, and 5 or 6 fall to Case Else. The wording comes from the
        ' controls result1 to result5, which poplang can translate.
        Select Case (score - 3)

            Case 0, 1
                result.Text = result1.Text
                result.ForeColor = Color.Green
            Case 2
                result.Text = result2.Text
                result.ForeColor = Color.Orange
            Case 3
                result.Text = result3.Text
                result.ForeColor = Color.Red
            Case 4
                result.Text = result4.Text
                result.ForeColor = Color.Red
            Case Else
                result.Text = result5.Text
                result.ForeColor = Color.Red
        End Select

    End Sub

    Sub poplang()
        Dim dataadapter As New System.Data.OleDb.OleDbDataAdapter
        Dim langrow As DataRow
        Dim langtable As New DataTable
        Dim myDataSet As New DataSet

        ' The query takes rows for the current glob.glanguageid and this form only. The language
        ' id is joined into the SQL text as it stands.
        Dim sqlcmd As New OleDb.OleDbCommand("select [labelname],[labeltext],[parent1],[parent2],[parent3] from [translation] where [languageid] = " & glob.glanguageid & " and formname = 'nicotest' order by [parent1],[parent2],[parent3],[labelname]", glob.dbconn)
        sqlcmd.CommandType = CommandType.Text
        dataadapter.SelectCommand = sqlcmd

        Try
            dataadapter.Fill(myDataSet)
        Catch ex As OleDb.OleDbException
            Dim msg, ttl As Object
            msg = bits.getmsg(128)
            ttl = bits.getmsg(149)
            If msg = "" Or ttl = "" Then
                msg = "An error occured translating the form, the raw error message follows:"
                ttl = "Error"
            End If
            MessageBox.Show(msg & vbCrLf & vbCrLf & ex.Message, ttl)
            myDataSet.Dispose()
            myDataSet = Nothing
            langtable.Dispose()
            langtable = Nothing
            sqlcmd.Dispose()
            sqlcmd = Nothing
            dataadapter.Dispose()
            dataadapter = Nothing
            Exit Sub
        End Try

        langtable = myDataSet.Tables(0)

        ' Each row starts from the form's top-level controls and goes down through parent1,
        ' parent2 and parent3 by name. It stops at the first null parent and sets labelname's text
        ' there.
        For Each langrow In langtable.Rows
            Try
                If Not IsDBNull(langrow("parent1")) Then
                    Dim parent1 As Object = Me.Controls.Item("" & langrow("parent1") & "")
                    If Not IsDBNull(langrow("parent2")) Then
                        Dim parent2 As Object = parent1.Controls("" & langrow("parent2") & "")
                        If Not IsDBNull(langrow("parent3")) Then
                            Dim parent3 As Object = parent2.Controls("" & langrow("parent3") & "")
                            parent3.Controls("" & langrow("labelname") & "").text = langrow("labeltext")
                            parent3 = Nothing
                        Else
                            parent2.Controls("" & langrow("labelname") & "").text = langrow("labeltext")
                        End If
                        parent2 = Nothing
                    Else
                        parent1.Controls("" & langrow("labelname") & "").text = langrow("labeltext")
                    End If

                    parent1 = Nothing
                Else
                    Me.Controls.Item("" & langrow("labelname") & "").text = langrow("labeltext")
                End If
            Catch
            End Try

        Next
        myDataSet.Dispose()
        myDataSet = Nothing
        langtable.Dispose()
        langtable = Nothing
        sqlcmd.Dispose()
        sqlcmd = Nothing
        dataadapter.Dispose()
        dataadapter = Nothing

    End Sub

    ''' <summary>
    ''' Every option is unchecked and the result text is cleared; the click handlers keep no score
    ''' between clicks.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        q1_1.Checked = False
        q1_2.Checked = False
        q1_3.Checked = False
        q1_4.Checked = False
        q1_5.Checked = False
        q1_6.Checked = False
        q1_7.Checked = False
        q2_1.Checked = False
        q2_2.Checked = False
        q2_3.Checked = False
        q3_1.Checked = False
        q3_2.Checked = False
        q3_3.Checked = False
        result.Text = Nothing
    End Sub
End Class
