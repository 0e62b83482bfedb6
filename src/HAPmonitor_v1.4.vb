' Polls a serial-connected controller on each timer tick and refreshes the program-operation tab's
' labels with the values it reads. Every reading comes from getPV or getPVdecimal, called with a
' four-character address string, and each checkbox decides whether its label is filled or blanked.
' When the port is found closed, the same handler puts the form back into its disconnected state:
' the settings controls are enabled again, both polling timers stop and the device tabs are
' removed.
Imports System
Imports System.IO.Ports
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading

Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every tick of Timer_getTemp_prog, so it must stay cheap enough to finish before the
    ''' next tick; each getPV call inside is a separate read, so nested conditions issue several
    ''' reads of the same address per tick.
    ''' </summary>
    Private Sub Timer_getTemp_prog_Tick(sender As Object, e As EventArgs) Handles Timer_getTemp_prog.Tick
        Dim ctemp, stemp, sample As String

        ' The open-port branch does all reading; the closing branch further down handles a port
        ' that has dropped since the last tick.
        If SerialPort1.IsOpen = True Then

            ' The value at 040E selects between the two readers: 0 uses getPV and 1 uses
            ' getPVdecimal for the same address; any other value leaves ctemp unassigned, so the
            ' label shows only the unit.
            If getPV("040E") = 0 Then
                ctemp = getPV("0000")
            ElseIf getPV("040E") = 1 Then
                ctemp = getPVdecimal("0000")
            End If
            Label_measureTemp_prog.Text = ctemp & "℃"

            'ALPV測定値
            If CheckBox_ALPV_prog.Checked = True Then
                ' Step values 0 and -1 show the placeholder straight away, so the per-step lookup
                ' below only runs for a step from 1 to 8.
                If getPV("500E") = "0" Or getPV("500E") = "-1" Then
                    Label_measureTemp_ALPV_prog.Text = "----℃"
                Else
                    ' The ISEL value at 0400 picks which register family is checked for the
                    ' current step: 1 uses addresses of the form 1n1C and 2 uses 1n08, where n is
                    ' the step plus one, so step 3 checks 141C or 1408.
                    If getPV("0400") = "1" Then
                        ' A zero at the step's register sets stemp to 0 (placeholder shown) and
                        ' any nonzero value sets it to 1 (sample shown); stemp is a String, so the
                        ' 0 and 1 are stored as text and compared back by conversion.
                        If getPV("500E") = "1" And getPV("121C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "1" And getPV("121C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "2" And getPV("131C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "2" And getPV("131C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "3" And getPV("141C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "3" And getPV("141C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "4" And getPV("151C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "4" And getPV("151C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "5" And getPV("161C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "5" And getPV("161C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "6" And getPV("171C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "6" And getPV("171C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "7" And getPV("181C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "7" And getPV("181C") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "8" And getPV("191C") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "8" And getPV("191C") <> 0 Then
                            stemp = 1
                        End If
                    ElseIf getPV("0400") = "2" Then
                        If getPV("500E") = "1" And getPV("1208") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "1" And getPV("1208") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "2" And getPV("1308") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "2" And getPV("1308") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "3" And getPV("1408") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "3" And getPV("1408") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "4" And getPV("1508") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "4" And getPV("1508") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "5" And getPV("1608") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "5" And getPV("1608") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "6" And getPV("1708") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "6" And getPV("1708") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "7" And getPV("1808") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "7" And getPV("1808") <> 0 Then
                            stemp = 1
                        ElseIf getPV("500E") = "8" And getPV("1908") = 0 Then
                            stemp = 0
                        ElseIf getPV("500E") = "8" And getPV("1908") <> 0 Then
                            stemp = 1
                        End If
                    End If

                    ' If 0400 is neither 1 nor 2, stemp is never set and neither branch below
                    ' runs, so the label keeps whatever it showed on the previous tick.
                    If stemp = 0 Then
                        Label_measureTemp_ALPV_prog.Text = "----℃"
                    ElseIf stemp = 1 Then
                        ' Uses the same 040E switch as the main temperature to choose the reader
                        ' for 0008.
                        If getPV("040E") = 0 Then
                            sample = getPV("0008")
                        ElseIf getPV("040E") = 1 Then
                            sample = getPVdecimal("0008")
                        End If

                        ' Even with a nonzero step register, the sample is displayed only when
                        ' 0544 reads 1; a 0 forces the placeholder.
                        If getPV("0544") = "0" Then
                            Label_measureTemp_ALPV_prog.Text = "----℃"
                        ElseIf getPV("0544") = "1" Then
                            Label_measureTemp_ALPV_prog.Text = sample & "℃"
                        End If
                    End If
                End If
            ElseIf CheckBox_ALPV_prog.Checked = False Then
                Label_measureTemp_ALPV_prog.Text = "----℃"
            End If

            'ISEL
            If CheckBox_isel_prog.Checked = True Then
                ' Only ISEL 1 and 2 have a text; any other value leaves the previous label text in
                ' place.
                If getPV("0400") = 1 Then
                    Label_ISEL_prog.Text = "制御用センサー ： 吐出口センサー" & vbCrLf & "警報用センサー ： 外部温度センサー" & vbCrLf & "（ISEL ： 1）"
                ElseIf getPV("0400") = 2 Then
                    Label_ISEL_prog.Text = "制御用センサー ： 外部温度センサー" & vbCrLf & "警報用センサー ： 吐出口センサー" & vbCrLf & "（ISEL ： 2）"
                End If
            ElseIf CheckBox_isel_prog.Checked = False Then
                Label_ISEL_prog.Text = ""
            End If

            Dim stat As String
            Dim outs As String

            '運転状態モニター
            If CheckBox_opMode_prog.Checked = True Then
                ' stat is read once and reused, while the auto-tuning test below reads 0510, 0514,
                ' 0518 and 051A on each check.
                stat = getPV("500A")
                If stat = "0" Then
                    Label_opMode_prog.Text = "停止中"
                ElseIf stat = "1" And getPV("500C") = "0" Then  '冷却時間未設定
                    Label_opMode_prog.Text = "送風運転中"
                ElseIf stat = "1" And getPV("500C") = "1" Then
                    Label_opMode_prog.Text = "送風運転中（遅延運転中）"
                ElseIf stat = "2" And (getPV("0510") = "1" Or getPV("0514") = "1" Or getPV("0518") = "1" Or getPV("051A") = "1") Then
                    Label_opMode_prog.Text = "オートチューニング実行中"
                ElseIf stat = "2" Then
                    Label_opMode_prog.Text = "熱風運転中"
                ElseIf stat = "3" Then
                    Label_opMode_prog.Text = "プログラム運転中"
                Else
                    Label_opMode_prog.Text = "読み出しエラー"
                End If
            ElseIf CheckBox_opMode_prog.Checked = False Then
                Label_opMode_prog.Text = ""
            End If

            'プログラム運転ステータス
            If CheckBox_pro_con.Checked = True Then
                ' Only "0" and "1" are recognised; anything else, including an empty read, shows
                ' the read-error text.
                outs = getPV("5008")
                Select Case outs
                    Case "0"
                        Label_pro_con.Text = "停止中"
                    Case "1"
                        Label_pro_con.Text = "実行中"
                    Case Else
                        Label_pro_con.Text = "読み出しエラー"
                End Select
            ElseIf CheckBox_pro_con.Checked = False Then
                Label_pro_con.Text = ""
            End If

            '制御出力比
            If CheckBox_MV_prog.Checked = True Then
                Dim output As String
                Dim double_output As Double
                output = getPV("000E")
                double_output = Convert.ToDouble((output)) / 10
                Label_output_prog.Text = Convert.ToString(double_output) & "%"
            ElseIf CheckBox_MV_prog.Checked = False Then
                Label_output_prog.Text = ""
            End If

            'プログラムステップナンバー
            If CheckBox_step_n.Checked = True Then
                Dim stepn As String
                stepn = getPV("500E")
                ' Steps 0 to 8 are echoed as text, -1 shows the stopped text and anything else
                ' shows the read-error text; when the checkbox is cleared the label is not reset
                ' and keeps its last value.
                Select Case stepn
                    Case "0"
                        Label_step_n.Text = "0"
                    Case "1"
                        Label_step_n.Text = "1"
                    Case "2"
                        Label_step_n.Text = "2"
                    Case "3"
                        Label_step_n.Text = "3"
                    Case "4"
                        Label_step_n.Text = "4"
                    Case "5"
                        Label_step_n.Text = "5"
                    Case "6"
                        Label_step_n.Text = "6"
                    Case "7"
                        Label_step_n.Text = "7"
                    Case "8"
                        Label_step_n.Text = "8"
                    Case "-1"
                        Label_step_n.Text = "停止中"
                    Case Else
                        Label_step_n.Text = "読み出しエラー"
                End Select
            End If

            'SV残時間
            If CheckBox_step_m.Checked = True Then
                ' The remaining time at 0014 is shown only while 5008 reads 1, the value the
                ' program-status panel treats as running; otherwise a dash is shown.
                If getPV("5008") = 1 Then
                    Label_step_m.Text = getPV("0014") & "分"
                Else
                    Label_step_m.Text = "-"
                End If
            ElseIf CheckBox_step_m.Checked = False Then
                Label_step_m.Text = "-"
            End If

            '繰り返し実行残回数
            If CheckBox_re_pro.Checked = True Then
                ' Same running check as the remaining-time panel, applied to the repeat count at
                ' 0016.
                If getPV("5008") = 1 Then
                    Label_re_pro.Text = getPV("0016") & "回"
                Else
                    Label_re_pro.Text = "-"
                End If
            ElseIf CheckBox_re_pro.Checked = False Then
                Label_re_pro.Text = "-"
            End If

            'プログラムSV値
            If getPV("500E") = "1" Then
                ' This panel has no checkbox and is read on every tick; step n reads address
                ' 1(n+1)04, so step 1 reads 1204 and step 8 reads 1904, while any other step
                ' value, including 0 and -1, falls back to 1000.
                Label_pro_SV.Text = getPVdecimal("1204")
            ElseIf getPV("500E") = "2" Then
                Label_pro_SV.Text = getPVdecimal("1304")
            ElseIf getPV("500E") = "3" Then
                Label_pro_SV.Text = getPVdecimal("1404")
            ElseIf getPV("500E") = "4" Then
                Label_pro_SV.Text = getPVdecimal("1504")
            ElseIf getPV("500E") = "5" Then
                Label_pro_SV.Text = getPVdecimal("1604")
            ElseIf getPV("500E") = "6" Then
                Label_pro_SV.Text = getPVdecimal("1704")
            ElseIf getPV("500E") = "7" Then
                Label_pro_SV.Text = getPVdecimal("1804")
            ElseIf getPV("500E") = "8" Then
                Label_pro_SV.Text = getPVdecimal("1904")
            Else
                Label_pro_SV.Text = getPVdecimal("1000")
            End If

        ElseIf SerialPort1.IsOpen = False Then
            ' Reached only when IsOpen is already False; Close is called anyway before the form is
            ' reset.
            SerialPort1.Close()

            TabPage1.Focus()
            ' Restores every connection setting to editable, matching the state the form has
            ' before connecting.
            Button_COMconnect.Text = "接続"
            lbl_serial_stat.Text = "USBシリアルポートOFF"
            NumericUpDown_slaveAdr.Enabled = True
            ComboBox_BaudRate.Enabled = True
            ComboBox_DataBits.Enabled = True
            ComboBox_Parity.Enabled = True
            ComboBox_StopBits.Enabled = True
            NumericUpDown_ReadTimeout.Enabled = True
            ComboBox_comport.Enabled = True
            ' Both timers are stopped before the message box, so no further tick runs this branch
            ' again while the box is open.
            Timer_getTemp_prog.Enabled = False
            Timer_geterr.Enabled = False

            ' Any exception raised while showing the message is discarded so the tab removal below
            ' still runs.
            Try
                MsgBox("通信が切断されました。")
            Catch ex As Exception
            End Try

            ' Six device tabs are removed; TabControl.TabPages.Remove does nothing for a page that
            ' is not currently in the collection, so repeating this after a prior removal does not
            ' throw.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            TabControl1.TabPages.Remove(TabPage6)
        End If
    End Sub
End Class
