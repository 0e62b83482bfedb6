' Code-behind for the monitor form, driving a serial-connected device through getPV and
' getPVdecimal, which are called with four-character codes and return strings that are compared
' with "0", "1" and similar values. Entering tab 3 or 4 reads code "0544" and turns on only the
' matching polling timer, so at most one of the two tabs is usable at a time. While either tab is
' active, the read and write buttons stay locked. Timer_getTemp_Tick refreshes the monitoring
' labels on each tick. ReceivedSerialData and the tick handler share one teardown path: when
' SerialPort1 is found closed, they restore the connection settings UI, stop the timers and remove
' the device tabs.
Imports System.Threading


Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    Public Function ReceivedSerialData() As String
        ' If the port is open, every path returns inside the Try, so the final Return Nothing is
        ' reached only after the disconnect teardown below.
        If SerialPort1.IsOpen = True Then
            Try
                Dim received_data As String = SerialPort1.ReadExisting()
                If received_data Is Nothing Then
                    ' The caller sees the literal text "nothing" followed by CRLF, not Nothing,
                    ' when the read yields no object.
                    Return "nothing" + vbCrLf
                Else
                    Return received_data
                End If
            Catch e As TimeoutException
                Return "Error: Serial Port read timed out."
            End Try
        ElseIf SerialPort1.IsOpen = False Then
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
            ' Any exception from showing the message box is swallowed, so the tab removal below
            ' still runs.
            Try
                MsgBox("通信が切断されました。")
            Catch ex As Exception
            End Try
            ' The device tabs are removed so they cannot be entered until a new connection is
            ' made.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            TabControl1.TabPages.Remove(TabPage6)
        End If
        Return Nothing
    End Function

    Private Sub TabPage1_Leave(sender As Object, e As EventArgs) Handles TabPage1.Leave
        ' Leaving the first tab swaps the polling from Timer_getTemp to Timer_geterr.
        Timer_getTemp.Enabled = False
        Timer_geterr.Enabled = True
    End Sub

    Private Sub TabPage3_Enter(sender As Object, e As EventArgs) Handles TabPage3.Enter
        ' Each getPV call is a separate request, so the If and ElseIf below can compare two
        ' different replies for the same code.
        If SerialPort1.IsOpen = True Then
            ' "0" makes tab 3 usable and tab 4's timer idle, while "1" disables tab 3. Any other
            ' reply leaves the tab and timer states as they were.
            If getPV("0544") = "0" Then
                TabPage3.Enabled = True
                Timer_getTemp.Enabled = True
                Timer_getTemp_prog.Enabled = False
                Label_SV.Text = getPVdecimal("0002") + "℃"
                Label_Fr.Text = getPV("0004") + "Hz"
                Label_tm.Text = getPV("0006") + "分"
                ' The read and write buttons stay locked while this tab is shown. TabPage3_Leave
                ' unlocks them.
                Button_read_opdisp.Enabled = False
                Button_read_SET1.Enabled = False
                Button_read_SET2.Enabled = False
                Button_read_SET3.Enabled = False
                Button_read_SET4.Enabled = False
                Button_read_SET5.Enabled = False
                Button_read_all.Enabled = False
                Button_write_opdisp.Enabled = False
                Button_write_SET1.Enabled = False
                Button_write_SET2.Enabled = False
                Button_write_SET3.Enabled = False
                Button_write_SET4.Enabled = False
                Button_write_SET5.Enabled = False
            ElseIf getPV("0544") = "1" Then
                TabPage3.Enabled = False
                Timer_getTemp.Enabled = False
            End If

            ' GroupBox4 is disabled if any of the five codes reads "1", and enabled only when all
            ' five read "0". A mix of other replies leaves it unchanged.
            If getPV("0510") = "1" Or getPV("0514") = "1" Or getPV("0518") = "1" Or getPV("051A") = "1" Or getPV("0104") = "1" Then
                GroupBox4.Enabled = False
            ElseIf getPV("0510") = "0" And getPV("0514") = "0" And getPV("0518") = "0" And getPV("051A") = "0" And getPV("0104") = "0" Then
                GroupBox4.Enabled = True
            End If

            If getPV("0104") = "1" Then
                Label65.Visible = True
            ElseIf getPV("0104") = "0" Then
                Label65.Visible = False
            End If

        End If
    End Sub

    Private Sub TabPage3_Leave(sender As Object, e As EventArgs) Handles TabPage3.Leave
        ' Stopping the timer first means no tick updates the labels after the tab is left.
        Timer_getTemp.Enabled = False

        Button_read_opdisp.Enabled = True
        Button_read_SET1.Enabled = True
        Button_read_SET2.Enabled = True
        Button_read_SET3.Enabled = True
        Button_read_SET4.Enabled = True
        Button_read_SET5.Enabled = True
        Button_read_all.Enabled = True
        Button_write_opdisp.Enabled = True
        Button_write_SET1.Enabled = True
        Button_write_SET2.Enabled = True
        Button_write_SET3.Enabled = True
        Button_write_SET4.Enabled = True
        Button_write_SET5.Enabled = True
    End Sub

    Private Sub TabPage4_Enter(sender As Object, e As EventArgs) Handles TabPage4.Enter
        If SerialPort1.IsOpen = True Then
            ' This mirrors TabPage3_Enter with the "0544" values reversed: "1" enables this tab
            ' and Timer_getTemp_prog, and "0" disables them.
            If getPV("0544") = "1" Then
                TabPage4.Enabled = True
                Timer_getTemp_prog.Enabled = True
                Timer_getTemp.Enabled = False
                Button_read_opdisp.Enabled = False
                Button_read_SET1.Enabled = False
                Button_read_SET2.Enabled = False
                Button_read_SET3.Enabled = False
                Button_read_SET4.Enabled = False
                Button_read_SET5.Enabled = False
                Button_read_all.Enabled = False
                Button_write_opdisp.Enabled = False
                Button_write_SET1.Enabled = False
                Button_write_SET2.Enabled = False
                Button_write_SET3.Enabled = False
                Button_write_SET4.Enabled = False
                Button_write_SET5.Enabled = False
            ElseIf getPV("0544") = "0" Then
                TabPage4.Enabled = False
                Timer_getTemp_prog.Enabled = False
            End If

            ' This uses the same all-"0" or any-"1" rule as tab 3, applied to GroupBox8.
            If getPV("0510") = "1" Or getPV("0514") = "1" Or getPV("0518") = "1" Or getPV("051A") = "1" Or getPV("0104") = "1" Then
                GroupBox8.Enabled = False
            ElseIf getPV("0510") = "0" And getPV("0514") = "0" And getPV("0518") = "0" And getPV("051A") = "0" And getPV("0104") = "0" Then
                GroupBox8.Enabled = True
            End If

            If getPV("0104") = "1" Then
                Label66.Visible = True
            ElseIf getPV("0104") = "0" Then
                Label66.Visible = False
            End If
        End If
    End Sub

    Private Sub TabPage4_Leave(sender As Object, e As EventArgs) Handles TabPage4.Leave
        ' This undoes TabPage4_Enter: the program timer stops and every button it locked is
        ' unlocked again.
        Timer_getTemp_prog.Enabled = False

        Button_read_opdisp.Enabled = True
        Button_read_SET1.Enabled = True
        Button_read_SET2.Enabled = True
        Button_read_SET3.Enabled = True
        Button_read_SET4.Enabled = True
        Button_read_SET5.Enabled = True
        Button_read_all.Enabled = True
        Button_write_opdisp.Enabled = True
        Button_write_SET1.Enabled = True
        Button_write_SET2.Enabled = True
        Button_write_SET3.Enabled = True
        Button_write_SET4.Enabled = True
        Button_write_SET5.Enabled = True
    End Sub

    Private Sub Timer_getTemp_Tick(sender As Object, e As EventArgs) Handles Timer_getTemp.Tick
        ' Each tick checks the port first. A closed port goes to the teardown branch instead of
        ' issuing reads.
        If SerialPort1.IsOpen = True Then
            Dim temPV As String
            Dim temALPV As String

            ' Comparing with the number 0 converts the reply to a number, so a non-numeric reply
            ' throws InvalidCastException. "0" selects the integer reading and "1" the decimal
            ' reading. Any other value leaves temPV as Nothing, so the label shows only "℃".
            If getPV("040E") = 0 Then
                temPV = getPV("0000")
            ElseIf getPV("040E") = 1 Then
                temPV = getPVdecimal("0000")
            End If

            Label_measureTemp.Text = temPV + "℃"

            If CheckBox_ALPV.Checked = True Then
                ' And binds tighter than Or, so this reads (0400="1" and 0300="0") or (0400="2"
                ' and 0200="0"). Neither And nor Or short-circuits, so all four reads run every
                ' time.
                If getPV("0400") = "1" And getPV("0300") = "0" Or getPV("0400") = "2" And getPV("0200") = "0" Then
                    Label_measureTemp_ALPV.Text = "----℃"
                Else
                    If getPV("040E") = 0 Then
                        temALPV = getPV("0008")
                    ElseIf getPV("040E") = 1 Then
                        temALPV = getPVdecimal("0008")
                    End If

                    ' The alarm value is shown only when "0544" is "0". With "1" the label shows
                    ' dashes.
                    If getPV("0544") = "0" Then
                        If getPV("0400") = "1" And getPV("0300") = "0" Then
                            Label_measureTemp_ALPV.Text = "未設定"
                        ElseIf getPV("0400") = "2" And getPV("0200") = "0" Then
                            Label_measureTemp_ALPV.Text = "未設定"
                        ElseIf getPV("0400") = "1" And Array.IndexOf(New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"}, getPV("0300")) >= 0 Then
                            Label_measureTemp_ALPV.Text = temALPV + "℃"
                        ElseIf getPV("0400") = "2" And Array.IndexOf(New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"}, getPV("0200")) >= 0 Then
                            Label_measureTemp_ALPV.Text = temALPV + "℃"
                        End If
                    ElseIf getPV("0544") = "1" Then
                        Label_measureTemp_ALPV.Text = "----℃"
                    End If
                End If
            ElseIf CheckBox_ALPV.Checked = False Then
                Label_measureTemp_ALPV.Text = "----℃"
            End If

            If CheckBox_isel.Checked = True Then
                ' These are numeric comparisons, as with "040E" above. A reply other than 1 or 2
                ' keeps the previous ISEL text.
                If getPV("0400") = 1 Then
                    Label_ISEL.Text = "制御用センサー ： 吐出口センサー" + vbCrLf + "警報用センサー ： 外部温度センサー" + vbCrLf + "（ISEL ： 1）"
                ElseIf getPV("0400") = 2 Then
                    Label_ISEL.Text = "制御用センサー ： 外部温度センサー" + vbCrLf + "警報用センサー ： 吐出口センサー" + vbCrLf + "（ISEL ： 2）"
                End If
            ElseIf CheckBox_isel.Checked = False Then
                Label_ISEL.Text = ""
            End If

            If CheckBox_con.Checked = True Then
                Dim stat As String = getPV("500A")
                If stat = "0" Then
                    Label_opMode.Text = "停止中"
                ElseIf stat = "1" Then
                    Label_opMode.Text = "送風運転中"
                ElseIf stat = "2" And (getPV("0510") = "1" Or getPV("0514") = "1" Or getPV("0518") = "1" Or getPV("051A") = "1") Then
                    Label_opMode.Text = "オートチューニング実行中"
                ElseIf stat = "2" Then
                    Label_opMode.Text = "熱風運転中"
                ElseIf stat = "3" Then
                    Label_opMode.Text = "プログラム運転中"
                Else
                    Label_opMode.Text = "読み出しエラー"
                End If
            ElseIf CheckBox_con.Checked = False Then
                Label_opMode.Text = ""
            End If

            ' Both timer values are read once and shared by the two timer labels below, so those
            ' labels agree within a tick.
            Dim tmstat As String = getPV("5000")
            Dim delay As String = getPV("500C")

            If CheckBox_tmcon.Checked = True Then
                ' The order decides priority. A tmstat of "1" or "2" wins over delay, and delay
                ' "1" is shown only when tmstat is neither. For example, tmstat "0" with delay "1"
                ' shows the delay-count text.
                If tmstat = "0" And delay = "0" Then
                    Label_tmMode.Text = "-"
                ElseIf tmstat = "1" Then
                    Label_tmMode.Text = "タイマー運転中"
                ElseIf tmstat = "2" Then
                    Label_tmMode.Text = "タイマー停止中"
                ElseIf delay = "1" Then
                    Label_tmMode.Text = "遅延タイマーカウント中"
                End If
            ElseIf CheckBox_tmcon.Checked = False Then
                Label_tmMode.Text = ""
            End If

            If CheckBox_tm_m.Checked = True Then
                ' This uses the same branch order as the mode label. All three active states show
                ' the minutes value read from "0010".
                If tmstat = "0" And delay = "0" Then
                    Label_tm_m.Text = "-"
                ElseIf tmstat = "1" Then
                    Label_tm_m.Text = getPV("0010") + "分"
                ElseIf tmstat = "2" Then
                    Label_tm_m.Text = getPV("0010") + "分"
                ElseIf delay = "1" Then
                    Label_tm_m.Text = getPV("0010") + "分"
                End If
            ElseIf CheckBox_tm_m.Checked = False Then
                Label_tm_m.Text = ""
            End If

            If CheckBox_MV.Checked = True Then
                Dim out As String = getPV("000E")
                ' The raw reply is in tenths, so "523" becomes 52.3 and shows as "52.3%". Both
                ' conversions use the current culture, and a non-numeric reply throws
                ' FormatException.
                Dim MV As Double = (Convert.ToDouble(out) / 10)
                Dim MVcomma As String = Convert.ToString(MV)
                Label_output.Text = MVcomma + "%"
            ElseIf CheckBox_MV.Checked = False Then
                Label_output.Text = ""
            End If

        ElseIf SerialPort1.IsOpen = False Then
            ' This is the same teardown as in ReceivedSerialData. Disabling Timer_getTemp here
            ' ends further ticks until a reconnect re-enables it.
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
            Try
                MsgBox("通信が切断されました。")
            Catch ex As Exception
            End Try
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            TabControl1.TabPages.Remove(TabPage6)
        End If
    End Sub

End Class
