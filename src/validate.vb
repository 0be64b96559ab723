' Opens the serial port named in comm at 115200 baud, sends "r", then downloads a file over XMODEM
' into gapppos. It returns True only when the saved file's byte at index 1022 equals 1, and False
' on any failed step.
Imports WCSC.Commdrv

Partial Public Class validate

    Public Function checkver(ByVal comm) As Boolean
        If IsNothing(comm) Or comm = "" Then
            Return False
        End If
        ' Mid from position 4 drops the first three characters, so "COM7" yields "7", which CInt
        ' turns into the port number.
        Dim portnum = Mid(comm, 4)
        Dim driver As New CdrvLibNet

        driver.SetBaud(115200)
        Dim result = driver.OpenComPort(CInt(portnum), 1024, 1024)

        If result = CdrvLibNet.CommStatus.COMMSTAT_SUCCESS Then


            If driver.PutString("r" & vbCrLf) = CdrvLibNet.CommStatus.COMMSTAT_SUCCESS Then
                Threading.Thread.Sleep(1000)
                ' Reads and discards whatever arrived during the one-second wait, before the
                ' transfer starts.
                driver.GetString()
                Try
                    ' Removes any earlier copy, and the empty Catch ignores the error when there
                    ' is none.
                    Kill(gapppos & "\microdown.txt")
                Catch
                End Try


                Dim received = driver.ReceiveFiles(CdrvLibNet.FileXferProt.XFERPROT_XMODEM, gapppos & "\microdown.txt", False)

                If received = CdrvLibNet.CommStatus.COMMSTAT_SUCCESS Then
                    Dim filedata As Byte() = My.Computer.FileSystem.ReadAllBytes(gapppos & "\microdown.txt")
                    ' Index 1022 exists only when the file holds at least 1023 bytes, so any
                    ' shorter download counts as False.
                    If filedata.Length > 1022 Then
                        If filedata(1022) = 1 Then
                            checkver = True
                        Else
                            checkver = False
                        End If
                    Else
                        checkver = False
                    End If
                Else
                    checkver = False
                End If
                Try
                    driver.FlushTransmitBuffer()
                    driver.FlushReceiveBuffer()
                    driver.Abort()
                    driver.CloseComPort()
                Catch
                    ' An error while flushing, aborting or closing turns the result to False even
                    ' after a passing check.
                    checkver = False
                End Try

            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

End Class
