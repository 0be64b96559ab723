' Scores a six-question questionnaire and shows the total with a coloured band. On load the form
' sets up its help file, replaces control captions with translated text from the translation table
' through poplang, and starts a timer that runs once. Button1 checks the questions in order, adds
' the points of each chosen option, and stops with a message at the first question left
' unanswered. Button2 clears every answer and the result. Button3 and autoclose both call
' outerwin.hidenico.
Imports System.Windows.Forms
Imports System.Data
Imports System.Data.OleDb


Public Class nicodep

    ''' <summary>
    ''' Runs once after load: if ff is set, its Unfreeze is called with False, then the timer
    ''' disables itself so the call is not repeated.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        If Not IsNothing(ff) Then
            ff.Unfreeze(False)
        End If
        Timer1.Enabled = False
    End Sub


    Private Sub nicodep_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file path is built from gapppos, and the form itself is linked to keyword 7 in
        ' that file.
        HelpProvider1.HelpNamespace = gapppos & "\ToxCO.chm"
        HelpProvider1.SetHelpKeyword(Me, 7)
        poplang()
        ' The timer is enabled only after poplang returns, so the Tick handler runs after the
        ' captions are translated.
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Always returns True, after making the same hidenico call as Button3.
    ''' </summary>
    Public Function autoclose() As Boolean
        outerwin.hidenico()
        Return True
    End Function
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        outerwin.hidenico()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim result As Integer = 0

        Dim msg, ttl As Object

        ' Message and title come from getmsg, and if either one is empty both fall back to the
        ' English text below, so the two are never mixed.
        msg = getmsg(151)
        ttl = getmsg(149)

        If msg = "" Or ttl = "" Then
            msg = "You have not answered question"
            ttl = "Error"
        End If



        ' Questions are checked strictly from 1 to 6. The first unanswered one shows the message
        ' with its number appended and ends the handler, so resultval and resultdesc keep whatever
        ' they showed before.
        If q1_1.Checked = False And q1_2.Checked = False And q1_3.Checked = False And q1_4.Checked = False Then
            MsgBox(msg & " 1", MsgBoxStyle.Exclamation, ttl)
        Else
            ' For question 1 the options give 3, 2, 1 and 0 points for options 1 to 4, and
            ' question 4 gives the reverse, 0 to 3. Questions 2, 3, 5 and 6 give 1 for the first
            ' option and 0 for the second, so the highest total is 3+1+1+3+1+1 = 10.
            If q1_1.Checked = True Then
                result = result + 3
            ElseIf q1_2.Checked = True Then
                result = result + 2
            ElseIf q1_3.Checked = True Then
                result = result + 1
            ElseIf q1_4.Checked = True Then
                result = result + 0
            End If




            If q2_1.Checked = False And q2_2.Checked = False Then
                MsgBox(msg & " 2", MsgBoxStyle.Exclamation, ttl)
            Else
                If q2_1.Checked = True Then
                    result = result + 1
                ElseIf q2_2.Checked = True Then
                    result = result + 0
                End If


                If q3_1.Checked = False And q3_2.Checked = False Then
                    MsgBox(msg & " 3", MsgBoxStyle.Exclamation, ttl)
                Else

                    If q3_1.Checked = True Then
                        result = result + 1
                    ElseIf q3_2.Checked = True Then
                        result = result + 0
                    End If



                    If q4_1.Checked = False And q4_2.Checked = False And q4_3.Checked = False And q4_4.Checked = False Then
                        MsgBox(msg & " 4", MsgBoxStyle.Exclamation, ttl)
                    Else

                        If q4_1.Checked = True Then
                            result = result + 0
                        ElseIf q4_2.Checked = True Then
                            result = result + 1
                        ElseIf q4_3.Checked = True Then
                            result = result + 2
                        ElseIf q4_4.Checked = True Then
                            result = result + 3
                        End If


                        If q5_1.Checked = False And q5_2.Checked = False Then
                            MsgBox(msg & " 5", MsgBoxStyle.Exclamation, ttl)
                        Else

                            If q5_1.Checked = True Then
                                result = result + 1
                            ElseIf q5_2.Checked = True Then
                                result = result + 0
                            End If


                            If q6_1.Checked = False And q6_2.Checked = False Then
                                MsgBox(msg & " 6", MsgBoxStyle.Exclamation, ttl)
                            Else


                                If q6_1.Checked = True Then
                                    result = result + 1
                                ElseIf q6_2.Checked = True Then
                                    result = result + 0
                                End If

                                ' For example, q1_2 (2) + q2_1 (1) + q3_2 (0) + q4_3 (2) + q5_1
                                ' (1) + q6_2 (0) gives a total of 6.
                                resultval.Text = result

                                ' Totals 0 to 3 are shown green with result1's text, 4 to 6 orange
                                ' with result2's, and 7 to 10 red with result3's, so the example
                                ' total of 6 is orange. The band texts are read from labels, so
                                ' poplang's translation applies to them too.
                                Select Case result

                                    Case 0, 1, 2, 3

                                        resultdesc.Text = result1.Text
                                        resultdesc.ForeColor = Color.Green
                                    Case 4, 5, 6

                                        resultdesc.Text = result2.Text
                                        resultdesc.ForeColor = Color.Orange
                                    Case 7, 8, 9, 10

                                        resultdesc.Text = result3.Text
                                        resultdesc.ForeColor = Color.Red
                                End Select
                            End If

                        End If
                    End If

                End If
            End If

        End If
    End Sub
    Sub poplang()
        Dim da As New OleDbDataAdapter
        Dim dt As New DataTable
        Dim ds As New DataSet

        Dim dr As DataRow
        Dim cmd As OleDbCommand

        ' Selects the captions for this form in glanguageid, ordered by parent1, parent2, parent3
        ' and then labelname.
        cmd = New OleDbCommand("select [labelname],[labeltext],[parent1],[parent2],[parent3] from [translation] where [languageid] = " & glanguageid & " and formname = 'nicodep' order by [parent1],[parent2],[parent3],[labelname]", dbconn)

        cmd.CommandType = CommandType.Text
        da.SelectCommand = cmd

        Try
            ' On a database error the user sees the translated or fallback message followed by the
            ' raw exception text. The objects are then disposed, and no captions change.
            da.Fill(ds)
        Catch ex As OleDbException
            Dim msg, ttl As Object

            msg = getmsg(128)
            ttl = getmsg(149)

            If msg = "" Or ttl = "" Then
                msg = "An error occured translating the form, the raw error message follows:"
                ttl = "Error"
            End If
            MessageBox.Show(msg & vbNewLine & vbNewLine & ex.Message, ttl)
            ds.Dispose()
            ds = Nothing
            dt.Dispose()
            dt = Nothing
            cmd.Dispose()
            cmd = Nothing
            da.Dispose()
            da = Nothing

            Exit Sub
        End Try

        dt = ds.Tables(0)
        ' Each row names a control by labelname, nested under up to three container names. A null
        ' parent1 means the control sits directly on the form, and each further non-null parent
        ' goes one level deeper.
        For Each dr In dt.Rows
            ' Each row has its own Try, so a row naming a control that is not found, where the
            ' lookup gives Nothing and setting text fails, is skipped while the other rows still
            ' apply.
            Try
                If Not IsDBNull(dr("parent1")) Then
                    Dim p1 As Object
                    p1 = Me.Controls("" & dr("parent1") & "")
                    If Not IsDBNull(dr("parent2")) Then
                        Dim p2 As Object
                        p2 = p1.Controls("" & dr("parent2") & "")
                        If Not IsDBNull(dr("parent3")) Then
                            Dim p3 As Object
                            p3 = p2.Controls("" & dr("parent3") & "")
                            p3.Controls("" & dr("labelname") & "").text = dr("labeltext")
                            p3 = Nothing
                        Else
                            p2.Controls("" & dr("labelname") & "").text = dr("labeltext")
                        End If
                        p2 = Nothing
                    Else
                        p1.Controls("" & dr("labelname") & "").text = dr("labeltext")
                    End If
                    p1 = Nothing
                Else
                    Me.Controls("" & dr("labelname") & "").text = dr("labeltext")
                End If
            Catch

            End Try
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

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Sets both result labels back to black, undoing the band colour chosen by Button1.
        resultval.ForeColor = Color.Black
        resultdesc.ForeColor = Color.Black

        ' Unchecks all 16 option buttons, so every question counts as unanswered again on the next
        ' Button1 click.
        q1_1.Checked = False
        q1_2.Checked = False
        q1_3.Checked = False
        q1_4.Checked = False
        q2_1.Checked = False
        q2_2.Checked = False
        q3_1.Checked = False
        q3_2.Checked = False
        q4_1.Checked = False
        q4_2.Checked = False
        q4_3.Checked = False
        q4_4.Checked = False
        q5_1.Checked = False
        q5_2.Checked = False
        q6_1.Checked = False
        q6_2.Checked = False

        resultval.Text = Nothing
        resultdesc.Text = Nothing

    End Sub
End Class
