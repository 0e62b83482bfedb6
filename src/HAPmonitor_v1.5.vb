' Polls a controller over a serial port with Modbus ASCII style frames. It shows the controller's
' error bits as labels, and it starts or stops the controller's timer run. The error timer reads
' registers 5010 and 5012 each tick and turns every set bit into a timestamped red label. It then
' reads six registers and treats all-zero replies as a lost link, after which it closes the port,
' unlocks the connection settings and removes the connected-only tabs. getPV, getPVdecimal and
' SetSV each build a frame with a check byte, write it, wait 100 ms, then read receivedData. All
' three share SerialPort1, the slave address from NumericUpDown_slaveAdr and the polling timers.
' The start and stop buttons write 1 or 2 to register 5000 and read it back to confirm.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '-------------------------------------------------------------------------------------------------------------------------

    Private Sub Timer_geterr_Tick(sender As Object, e As EventArgs) Handles Timer_geterr.Tick

        ' Error decoding needs an open port, but the disconnect check further down runs on every
        ' tick either way.
        If SerialPort1.IsOpen = True Then
            'internal error
            err_code = getPV("5010")
            ' getPV returns a decimal string. For example, "5" becomes 5, which is "101" in binary
            ' and "00000101" after padding, so position 8 is bit 0 and position 1 is bit 7. Here
            ' bits 0 and 2 are set, so Err0 and Err2 light up.
            Dim errcode As Int16 = Convert.ToInt32(err_code, 10)
            Dim errcode_bin As String = Convert.ToString(errcode, 2).PadLeft(8, "0")
            '---------------------------------------------------------
            If Mid(errcode_bin, 8, 1) = "1" Then
                ' The label text is overwritten on every tick that the bit is set, so the
                ' timestamp shows the most recent tick on which the error was seen.
                Label_er0.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err0：送風機異常"
                Label_er0.ForeColor = Color.Red
                ' Focus is a call that tries to give TabPage9 input focus. When that succeeds,
                ' both polling timers stop, which freezes the shown error until a timer is enabled
                ' again.
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 8, 1) = "0" Then
                ' A cleared bit only turns the label black. The old text and timestamp stay as a
                ' record of the last occurrence.
                Label_er0.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 7, 1) = "1" Then
                Label_er1.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err1：温度調節異常１"
                Label_er1.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 7, 1) = "0" Then
                Label_er1.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 6, 1) = "1" Then
                Label_er2.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err2：温度調節異常２"
                Label_er2.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 6, 1) = "0" Then
                Label_er2.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 5, 1) = "1" Then
                Label_er3.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err3：センサー１断線異常"
                Label_er3.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 5, 1) = "0" Then
                Label_er3.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 4, 1) = "1" Then
                Label_er4.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err4：過昇温度異常"
                Label_er4.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 4, 1) = "0" Then
                Label_er4.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 3, 1) = "1" Then
                Label_er5.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err5：吸入温度異常"
                Label_er5.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 3, 1) = "0" Then
                Label_er5.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 2, 1) = "1" Then
                Label_er6.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err6：センサー２断線異常"
                Label_er6.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 2, 1) = "0" Then
                Label_er6.ForeColor = Color.Black
            End If

            If Mid(errcode_bin, 1, 1) = "1" Then
                Label_er7.Text = Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err7：外部過昇異常"
                Label_er7.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf Mid(errcode_bin, 1, 1) = "0" Then
                Label_er7.ForeColor = Color.Black
            End If
            '-------------------------------------------------------
            '-------------------------------------------------------
            '--anaylizer error-----------------------------------------
            err_code2 = getPV("5012")
            ' Register 5012 holds the analyzer error bits and is decoded the same way as 5010,
            ' with position 8 as bit 0.
            Dim errcode2 As Int16 = Convert.ToInt32(err_code2, 10)
            Dim errcode2_bin As String = Convert.ToString(errcode2, 2).PadLeft(8, "0")
            '------------
            If Label_er_an2.Text.IndexOf("Err20") >= 0 Then
            ElseIf Mid(errcode2_bin, 8, 1) = "1" Then
                ' Err20 and Err21 go into Label_er_an2, which replaces Label_er_an on screen. The
                ' IndexOf guard above stops the line from being appended again on later ticks, so
                ' each code is logged once and the text accumulates instead of being overwritten.
                Label_er_an.Visible = False
                Label_er_an2.Visible = True
                Label_er_an2.Text &= Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err20：メモリエラー" & vbCrLf
                Label_er_an2.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            End If
            ' Label_er_an2 is hidden only when both bit 0 and bit 1 are clear. Its text is kept,
            ' so the IndexOf guard still blocks a second entry if the error comes back.
            If Mid(errcode2_bin, 7, 2) = "00" Then
                Label_er_an2.Visible = False
            End If

            If Label_er_an2.Text.IndexOf("Err21") >= 0 Then
            ElseIf Mid(errcode2_bin, 7, 1) = "1" Then
                Label_er_an.Visible = False
                Label_er_an2.Visible = True
                Label_er_an2.Text &= Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err21：ADエラー" & vbCrLf
                Label_er_an2.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            End If
            If Mid(errcode2_bin, 7, 2) = "00" Then
                Label_er_an2.Visible = False
            End If

            If Label_er_an.Text.IndexOf("Err22") >= 0 Then
            ElseIf Mid(errcode2_bin, 6, 1) = "1" Then
                ' Err22 is appended to Label_er_an under the same once-only guard. The error reset
                ' button sets this label back to ".", which lets a later Err22 be logged again.
                Label_er_an.Text &= Format(Now(), "yyyy/MM/dd HH:mm") & vbCrLf & "　Err22：ATエラー" & vbCrLf

                Label_er_an.ForeColor = Color.Red
                If TabPage9.Focus = True Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            End If
            ' Only the color is reset. The logged Err22 text stays.
            If Mid(errcode2_bin, 6, 1) = "0" Then
                Label_er_an.ForeColor = Color.Black
            End If
        End If
        '-------------------------------------------------------
        '-------------------------------------------------------

        If getPV("0004") = "0" And getPV("0006") = "0" And getPV("000A") = "0" And getPV("000C") = "0" And getPV("0408") = "0" And getPV("040C") = "0" Then
            ' getPV returns "0" when there is no reply, a wrong-length reply or an exception, so
            ' all six registers reading "0" is taken as a lost link. With the port closed, getPV
            ' returns Nothing, which is not equal to "0", so that case falls to the ElseIf branch.
            ' And evaluates all six reads on every tick. Closing the port and re-enabling the
            ' settings controls lets the user reconnect with other settings, and stopping both
            ' timers keeps later ticks from polling.
            SerialPort1.Close()
            TabPage1.Focus()
            Button_COMconnect.Text = "接続"
            lbl_serial_stat.Text = "USBシリアルポートOFF"
            NumericUpDown_slaveAdr.Enabled = True
            ComboBox_BaudRate.Enabled = True
            ComboBox_DataBits.Enabled = True
            ComboBox_Parity.Enabled = True
            ComboBox_StopBits.Enabled = True
            NumericUpDown_ReadTimeout.Enabled = True
            ComboBox_comport.Enabled = True
            Timer_getTemp.Enabled = False
            Timer_geterr.Enabled = False

            ' The message asks the user to check that the communication settings match the
            ' controller, that the right port is selected, and that the controller is powered.
            MsgBox("通信が切断されました。" & vbCrLf &
                   "以下の項目を確認し、再接続を行ってください。" & vbCrLf &
                   "・通信設定がコントローラーの設定値とあっているか" & vbCrLf &
                   "・正しい通信ポートが選択されているか" & vbCrLf &
                   "・コントローラーの電源が入っているか")

            ' These six tab pages are taken out of the tab control, so the views that need a live
            ' link cannot be reached after the disconnect.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            TabControl1.TabPages.Remove(TabPage6)
        ElseIf SerialPort1.IsOpen = False Then      'if serial port is closed
            ' Same reset as the lost-link branch for a port that is already closed, but without
            ' the message box.
            SerialPort1.Close()
            TabPage1.Focus()
            Button_COMconnect.Text = "接続"
            lbl_serial_stat.Text = "USBシリアルポートOFF"
            NumericUpDown_slaveAdr.Enabled = True
            ComboBox_BaudRate.Enabled = True
            ComboBox_DataBits.Enabled = True
            ComboBox_Parity.Enabled = True
            ComboBox_StopBits.Enabled = True
            NumericUpDown_ReadTimeout.Enabled = True
            ComboBox_comport.Enabled = True
            Timer_getTemp.Enabled = False
            Timer_geterr.Enabled = False

            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            TabControl1.TabPages.Remove(TabPage6)
        End If
    End Sub

    '-------------------------------------------------------------------------------------------------------------------------
    '----------Error reset button-------------

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If SerialPort1.IsOpen = True Then
            ' vbDefaultButton2 makes No the default choice, so pressing Enter does not clear the
            ' error history.
            Dim response As Integer = MsgBox("エラー情報を消去します。" & vbCrLf &
                                             "（コントローラー側のエラーはリセットされません。）",
                                              vbCritical + vbDefaultButton2 + vbYesNo + vbQuestion)

            ' Only the on-screen labels are reset to ".". The message states that the controller's
            ' own errors are not reset.
            If response = MsgBoxResult.Yes Then   ' user chose Yes.
                Label_er0.Text = "."
                Label_er1.Text = "."
                Label_er2.Text = "."
                Label_er3.Text = "."
                Label_er4.Text = "."
                Label_er5.Text = "."
                Label_er6.Text = "."
                Label_er7.Text = "."
                Label_er_an.Text = "."
            ElseIf response = MsgBoxResult.No Then   ' user chose No.

            End If

            ' Polling resumes by selected tab whether the user chose Yes or No: index 2 restarts
            ' Timer_getTemp and index 4 restarts Timer_getTemp_prog. Timer_geterr is not
            ' re-enabled here.
            If TabControl1.SelectedIndex = 2 Then
                Timer_getTemp.Enabled = True
            ElseIf TabControl1.SelectedIndex = 4 Then
                Timer_getTemp_prog.Enabled = True
            End If
        ElseIf SerialPort1.IsOpen = False Then      'if serial port is closed
            ' With the port closed, all three timers are stopped so that no tick tries to talk to
            ' it.
            Timer_getTemp.Enabled = False
            Timer_getTemp_prog.Enabled = False
            Timer_geterr.Enabled = False
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    '-------------------------------header of communication------------------------------
    Public Function getTimerRemaining() As String
        ' Builds, but does not send, a read request for two registers from address 0010. For slave
        ' 1, the sum is 01+03+10+02 = 0x16 and 256-0x16 = 0xEA, giving ":010300100002ea" plus
        ' CRLF. The check byte is lower case here because no ToUpper is applied.
        Dim slaveAddress, byteSum, checkByte As Integer
        slaveAddress = CInt(NumericUpDown_slaveAdr.Text)                      '00 00 03 to FF for 255, 00 as perspective to all
        Dim slave_id_hex As String = Hex(NumericUpDown_slaveAdr.Text)          'to convert DEC to HEX
        Dim sndHead As String

        byteSum = slaveAddress + &H3 + &H2 + &H10
        ' The final And &HFF maps a sum whose low byte is 0 to a check byte of 0 instead of 256.
        ' For example, byteSum 0x100 gives 256-0 = 256, which becomes 0.
        checkByte = (256 - (byteSum And &HFF)) And &HFF
        ' Hex turns the decimal slave number into hex digits and PadLeft makes it two characters,
        ' so slave 10 becomes "0A".
        sndHead = ":" & slave_id_hex.PadLeft(2, "0") & "0300100002" & Convert.ToString(checkByte, 16).PadLeft(2, "0") & vbCrLf

        Return sndHead

    End Function

    ''' <summary>
    ''' Reads two consecutive registers starting at address (four hex digits) with a Modbus ASCII
    ''' style function 03 request. Returns the combined 32-bit value as a decimal string. Returns
    ''' Nothing when the port is closed, and "0" when any step throws.
    ''' </summary>
    Public Function getPV(ByVal address As String) As String
        Dim result As String
        Dim registerValue As Integer

        Try
            If SerialPort1.IsOpen = True Then
                Dim slaveAddress, byteSum, checkByte As Integer
                slaveAddress = CInt(NumericUpDown_slaveAdr.Text)                      '00 00 03 to FF for 255, 00 as perspective to all
                Dim slave_id_hex As String = Hex(NumericUpDown_slaveAdr.Text)          'to convert DEC to HEX

                ' The check byte is the low byte of 256 minus the low byte of the sum of all frame
                ' bytes. The count high byte 00 adds nothing, so it is left out of the sum.
                byteSum = slaveAddress + &H3 + Convert.ToInt32(Mid(address, 1, 2), 16) + Convert.ToInt32(Mid(address, 3, 2), 16) + &H2
                checkByte = (256 - (byteSum And &HFF)) And &HFF
                ' Example: slave 1 and address = "5010" give ":0103501000029A" plus CRLF, since
                ' 01+03+50+10+00+02 = 0x66 and 0x100 - 0x66 = 0x9A.
                Dim sndHead As String = ":" & slave_id_hex.PadLeft(2, "0") & "03" & address & "0002" & Convert.ToString(checkByte, 16).PadLeft(2, "0") & vbCrLf

                ' Convert.ToString(,16) gives lower-case digits and the address may be lower case
                ' too, so the whole frame is upper-cased before it is written.
                SerialPort1.Write(sndHead.ToUpper())
                ' The 100 ms pause gives the controller time to answer before the buffer is read.
                ' The calling thread is blocked for that time on every read.
                System.Threading.Thread.Sleep(100)
                receivedData = ReceivedSerialData()
                ' With no reply, or a reply of the wrong length, registerValue stays 0 and "0" is
                ' returned. The disconnect check in Timer_geterr_Tick depends on this.
                If receivedData = Nothing Then
                ElseIf receivedData.Length = 19 Then
                    ' A 19-character reply is ":", slave, function and byte count (positions 1-7),
                    ' eight data digits (8-15), a check byte (16-17) and CRLF. The second register
                    ' is taken as the high word. For example, data "00050000" gives "0000"&"0005",
                    ' which is 5.
                    Dim highWord As String = Mid(receivedData, 12, 4)
                    Dim lowWord As String = Mid(receivedData, 8, 4)
                    Dim hexValue As String = highWord & lowWord

                    ' Eight hex digits with the top bit set come out negative in two's complement,
                    ' for example "FFFFFFFF" gives -1, which matches how SetSV encodes negative
                    ' values.
                    registerValue = Convert.ToInt32(hexValue, 16)
                Else
                    ' A reply of any other length stops the temperature timers, while Timer_geterr
                    ' keeps running.
                    Timer_getTemp.Enabled = False
                    Timer_getTemp_prog.Enabled = False
                End If

                result = Convert.ToString(registerValue)
                Return result
            End If
        Catch ex As Exception
            ' A read that throws, such as on a dropped line, counts as no reply.
            Return "0"
        End Try

    End Function
    ''' <summary>
    ''' Sends the same two-register read as getPV but returns the value divided by 10 with one
    ''' decimal place. The Catch block returns nothing, so an exception gives Nothing rather than
    ''' "0", and a closed port also gives Nothing.
    ''' </summary>
    Public Function getPVdecimal(ByVal address As String) As String
        Dim result As String
        Dim registerValue As Integer

        Try
            If SerialPort1.IsOpen = True Then
                Dim slaveAddress, byteSum, checkByte As Integer

                slaveAddress = CInt(NumericUpDown_slaveAdr.Text)                      '00 00 03 to FF for 255, 00 as perspective to all

                Dim slave_id_hex As String = Hex(NumericUpDown_slaveAdr.Text)          'to convert DEC to HEX

                byteSum = slaveAddress + &H3 + Convert.ToInt32(Mid(address, 1, 2), 16) + Convert.ToInt32(Mid(address, 3, 2), 16) + &H2
                checkByte = (256 - (byteSum And &HFF)) And &HFF
                Dim sndHead As String = ":" & slave_id_hex.PadLeft(2, "0") & "03" & address & "0002" & Convert.ToString(checkByte, 16).PadLeft(2, "0") & vbCrLf

                SerialPort1.Write(sndHead.ToUpper())
                System.Threading.Thread.Sleep(100)
                receivedData = ReceivedSerialData()
                If receivedData = Nothing Then
                ElseIf receivedData.Length = 19 Then
                    Dim highWord As String = Mid(receivedData, 12, 4)
                    Dim lowWord As String = Mid(receivedData, 8, 4)
                    Dim hexValue As String = highWord & lowWord
                    registerValue = Convert.ToInt32(hexValue, 16)
                Else
                    Timer_getTemp.Enabled = False
                    Timer_getTemp_prog.Enabled = False
                End If

                ' For example, register value 253 gives 25.3 and is formatted as "25.3". No reply
                ' leaves the value at 0, which gives "0.0". The decimal separator follows the
                ' current culture.
                result = Convert.ToString(String.Format("{0:0.0}", registerValue / 10))
                Return result
            End If
        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Writes integer value to the two registers starting at address with function 10. Returns
    ''' the sent frame, a space and the raw reply, for display.
    ''' </summary>
    Public Function SetSV(ByVal address As String, ByVal value As String) As String
        Dim write_sv As Integer
        Dim wsv_converted As String
        Dim frameAndReply As String
        Try
            If SerialPort1.IsOpen = True Then
                ' A value that is not a decimal integer throws here. The empty Catch then makes
                ' the function return Nothing with no frame sent.
                write_sv = Convert.ToInt32(value, 10)
                wsv_converted = Convert.ToString(write_sv, 16)
                ' A negative value already gives eight hex digits in two's complement (e.g. -1
                ' gives "ffffffff"), so the loop does not run.
                Do Until wsv_converted.Length = 8
                    wsv_converted = "0" & wsv_converted
                Loop
                Dim slaveAddress, byteSum, checkByte As Integer

                slaveAddress = CInt(NumericUpDown_slaveAdr.Text)
                Dim slave_id_hex As String = Hex(NumericUpDown_slaveAdr.Text)

                ' Example: slave 1, address = "5000", value = "1": 01+10+50+00+02+04+00+00+00+01 =
                ' 0x68, and 256 - 0x68 = 0x98.
                byteSum = slaveAddress + &H10 + Convert.ToInt32(Mid(address, 1, 2), 16) + Convert.ToInt32(Mid(address, 3, 2), 16) + &H2 + &H4 + Convert.ToInt32(Mid(wsv_converted, 1, 2), 16) + Convert.ToInt32(Mid(wsv_converted, 3, 2), 16) + Convert.ToInt32(Mid(wsv_converted, 5, 2), 16) + Convert.ToInt32(Mid(wsv_converted, 7, 2), 16)
                checkByte = (256 - (byteSum And &HFF)) And &HFF
                ' The data goes out as the low word followed by the high word, the same order
                ' getPV reads it in. Value 1 ("00000001") is sent as "00010000". The check byte
                ' sums the same four bytes in any order, so the swap does not change it.
                Dim sndHead_write As String = ":" & slave_id_hex.PadLeft(2, "0") & "10" & address & "000204" & Mid(wsv_converted, 5, 2) & Mid(wsv_converted, 7, 2) & Mid(wsv_converted, 1, 2) & Mid(wsv_converted, 3, 2) & Convert.ToString(checkByte, 16).PadLeft(2, "0") & vbCrLf
                SerialPort1.Write(sndHead_write.ToUpper())
                System.Threading.Thread.Sleep(100)


                ' A 17-character reply is ":", slave, function, the echoed address and count, a
                ' check byte and CRLF. Any other non-empty length stops the temperature timers.
                receivedData = ReceivedSerialData()
                If receivedData = Nothing Then
                ElseIf receivedData.Length = 17 Then
                    Dim replyAddress As String = Mid(receivedData, 6, 4)
                    Dim replyAddressValue As Integer = Convert.ToInt32(replyAddress, 16)
                Else
                    Timer_getTemp.Enabled = False
                    Timer_getTemp_prog.Enabled = False
                End If
                ' When there is no reply, receivedData adds nothing, so only the sent frame and a
                ' space are shown.
                frameAndReply = sndHead_write.ToUpper() & " " & receivedData
                Return frameAndReply
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' A nonzero register 0544 sends the user to the program tab. Register 500A picks between two
    ''' confirmation texts, and values other than 0 or 1 do nothing. The getPV strings are compared
    ''' with numbers, so they are converted to numbers before comparing.
    ''' </summary>
    Private Sub Button_startTimer_Click_1(sender As Object, e As EventArgs) Handles Button_startTimer.Click
        If SerialPort1.IsOpen = True Then
            If getPV("0544") = 0 Then
                If getPV("500A") = 0 Then
                    ' The delay in minutes is read live from register 0006 while the dialog text
                    ' is being built.
                    Dim response_timerstart As Integer = MsgBox("タイマー運転を開始します。" & vbCrLf &
                                                                "実行した場合、" & getPV("0006") & "分後に熱風運転が開始されます。" & vbCrLf &
                                                                "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                                                vbCritical + vbQuestion + vbYesNo)

                    If response_timerstart = MsgBoxResult.Yes Then
                        ' Writing 1 to register 5000 requests a timer start. The register is then
                        ' read back: 0 means the write did not take and 1 means the start was
                        ' accepted. Each getPV in the If and ElseIf is a separate serial exchange.
                        Label_setSV_result.Text = SetSV("5000", "1")
                        If getPV("5000") = 0 Then
                            MsgBox("タイマー運転操作に失敗しました。" & vbCrLf & "再度運転操作を行ってください。")
                        ElseIf getPV("5000") = 1 Then
                            MsgBox("タイマー運転を開始しました。" & vbCrLf & getPV("0006") & "分後に熱風運転が開始されます。")
                        End If
                    ElseIf response_timerstart = MsgBoxResult.No Then
                    End If

                ElseIf getPV("500A") = 1 Then
                    Dim response_timerstart As Integer = MsgBox("タイマー運転カウントを開始します。" & vbCrLf &
                                                                "実行した場合、送風運転が停止し、" & getPV("0006") & "分後に熱風運転が開始されます。" & vbCrLf &
                                                                "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                                                vbCritical + vbQuestion + vbYesNo)

                    If response_timerstart = MsgBoxResult.Yes Then
                        Label_setSV_result.Text = SetSV("5000", "1")
                        ' When 5000 reads back 0 and register 500C reads 1, a separate message
                        ' says a start is not possible while the delay timer is counting. This
                        ' test comes before the general failure message so that it is not hidden
                        ' by it.
                        If (getPV("5000") = 0) And (getPV("500C") = 1) Then
                            MsgBox("遅延タイマーカウント中はタイマー運転を開始できません。" & vbCrLf & "運転停止後に再度操作を行ってください。")
                        ElseIf getPV("5000") = 0 Then
                            MsgBox("タイマー運転操作に失敗しました。" & vbCrLf & "再度運転操作を行ってください。")
                        ElseIf getPV("5000") = 1 Then
                            MsgBox("タイマー運転カウントを開始しました。" & vbCrLf & getPV("0006") & "分後に熱風運転が開始されます。")
                        End If

                    ElseIf response_timerstart = MsgBoxResult.No Then
                    End If
                End If

            Else
                MsgBox("プログラム運転モードになっています。" & vbCrLf & "プログラム運転タブから運転操作を行ってください。")
            End If

        ElseIf Timer_getTemp.Enabled = False Then      'if serial port is closed
            ' This message appears only when the port is closed and Timer_getTemp is disabled. A
            ' closed port with that timer running shows nothing.
            MsgBox("USB通信ポート接続されていません。")
            Threading.Thread.Sleep(50)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the start button but writes 2 to register 5000. States 0 and 1 of 500A share
    ''' one message that also warns the hot-air run will begin. State 2 only starts the stop
    ''' countdown.
    ''' </summary>
    Private Sub Button_stopTimer_Click_1(sender As Object, e As EventArgs) Handles Button_stopTimer.Click
        If SerialPort1.IsOpen = True Then
            If getPV("0544") = 0 Then
                If (getPV("500A") = 0) Or (getPV("500A") = 1) Then
                    Dim response_timerstop As Integer = MsgBox("タイマー停止カウントを開始します。" & vbCrLf &
                                                                "実行した場合、熱風運転が開始され、" & getPV("0006") & "分後に停止動作に移行します。" & vbCrLf &
                                                                "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                                                vbCritical + vbQuestion + vbYesNo)
                    If response_timerstop = MsgBoxResult.Yes Then
                        ' Success is confirmed only when 5000 reads back 2. A readback of 0
                        ' reports failure, and any other value shows no message.
                        Label_setSV_result.Text = SetSV("5000", "2")
                        If getPV("5000") = 0 Then
                            MsgBox("タイマー停止操作に失敗しました。" & vbCrLf & "再度運転操作を行ってください。")
                        ElseIf getPV("5000") = 2 Then
                            MsgBox("タイマー停止カウントおよび熱風運転を開始しました。" & vbCrLf & getPV("0006") & "分後に停止動作に移行します。")
                        End If
                    ElseIf response_timerstop = MsgBoxResult.No Then
                    End If
                ElseIf getPV("500A") = 2 Then
                    Dim response_timerstop As Integer = MsgBox("タイマー停止カウントを開始します。" & vbCrLf &
                                                                "実行した場合、" & getPV("0006") & "分後に停止動作に移行します。" & vbCrLf &
                                                                "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                                                vbCritical + vbQuestion + vbYesNo)
                    If response_timerstop = MsgBoxResult.Yes Then
                        Label_setSV_result.Text = SetSV("5000", "2")
                        If getPV("5000") = 0 Then
                            MsgBox("タイマー停止操作に失敗しました。" & vbCrLf & "再度操作を行ってください。")
                        ElseIf getPV("5000") = 2 Then
                            MsgBox("タイマー停止カウントを開始しました。" & vbCrLf & getPV("0006") & "分後に停止動作に移行します。")
                        End If
                    ElseIf response_timerstop = MsgBoxResult.No Then
                    End If
                End If
            Else
                MsgBox("プログラム運転モードになっています。" & vbCrLf & "プログラム運転タブから運転操作を行ってください。")
            End If

        ElseIf Timer_getTemp.Enabled = False Then      'if serial port is closed
            MsgBox("USB通信ポート接続されていません。")
            Threading.Thread.Sleep(50)
        End If
    End Sub
End Class
