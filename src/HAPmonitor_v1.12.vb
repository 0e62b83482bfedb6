' Reads and writes one settings group of a device on SerialPort1 and shows it in
' DataGridView_SET4, using getPV, getPVdecimal and SetSV. The read handler fills each row's
' current-value column 3 and display-flag column 5 from device addresses. The write handler takes
' the values requested in columns 4 and 6, sends them with SetSV, and copies what it sent back
' into columns 3 and 5. Both handlers work only while SerialPort1 is open, and both switch
' Timer_getTemp off without switching it back on. The write order matters, because later range
' checks read back values written earlier in the same click.
Imports System.Threading


Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills rows 0 to 7 of DataGridView_SET4 from the device, turning each numeric code into its
    ''' display label.
    ''' </summary>
    Private Sub Button_read_SET4_Click(sender As Object, e As EventArgs) Handles Button_read_SET4.Click


        If SerialPort1.IsOpen = True Then
            ' Timer_getTemp stays disabled after this handler returns.
            Timer_getTemp.Enabled = False

            'USBポートが接続されていれば以下の処理を実行
            If getPV("0400") = "1" Then
                ' Each ElseIf calls getPV again, so one setting may be read from the device more
                ' than once. A reply other than 1 or 2 leaves column 3 unchanged.
                DataGridView_SET4.Rows(0).Cells(3).Value = "1：吐出口センサー"
            ElseIf getPV("0400") = "2" Then
                DataGridView_SET4.Rows(0).Cells(3).Value = "2：外部温度センサー"
            End If

            ' Each 34xx address paired with a row holds that row's display flag, 0 for OFF and 1
            ' for ON.
            If getPV("3402") = "0" Then
                DataGridView_SET4.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3402") = "1" Then
                DataGridView_SET4.Rows(0).Cells(5).Value = "ON：表示"
            End If
            Dim str_SEN1 As String
            If getPV("0402") = "0" Then
                str_SEN1 = "0：K熱電対"
            ElseIf getPV("0402") = "1" Then
                str_SEN1 = "1：J熱電対"
            ElseIf getPV("0402") = "2" Then
                str_SEN1 = "2：T熱電対"
            ElseIf getPV("0402") = "3" Then
                str_SEN1 = "3：E熱電対"
            ElseIf getPV("0402") = "4" Then
                str_SEN1 = "4：R熱電対"
            ElseIf getPV("0402") = "5" Then
                str_SEN1 = "5：N熱電対"
            End If
            DataGridView_SET4.Rows(1).Cells(3).Value = str_SEN1


            If getPV("3404") = "0" Then
                DataGridView_SET4.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3404") = "1" Then
                DataGridView_SET4.Rows(1).Cells(5).Value = "ON：表示"
            End If


            ' Sensor 2 accepts two codes that sensor 1 lacks: 6 and 7, the resistance
            ' thermometers.
            Dim str_SEN2 As String
            If getPV("0404") = "0" Then
                str_SEN2 = "0：K熱電対"
            ElseIf getPV("0404") = "1" Then
                str_SEN2 = "1：J熱電対"
            ElseIf getPV("0404") = "2" Then
                str_SEN2 = "2：T熱電対"
            ElseIf getPV("0404") = "3" Then
                str_SEN2 = "3：E熱電対"
            ElseIf getPV("0404") = "4" Then
                str_SEN2 = "4：R熱電対"
            ElseIf getPV("0404") = "5" Then
                str_SEN2 = "5：N熱電対"
            ElseIf getPV("0404") = "6" Then
                str_SEN2 = "6：Pt100測温抵抗体"
            ElseIf getPV("0404") = "7" Then
                str_SEN2 = "7：jPt100測温抵抗体"
            End If
            DataGridView_SET4.Rows(2).Cells(3).Value = str_SEN2


            If getPV("3406") = "0" Then
                DataGridView_SET4.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3406") = "1" Then
                DataGridView_SET4.Rows(2).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET4.Rows(3).Cells(3).Value = getPVdecimal("0406")
            If getPV("3408") = "0" Then
                DataGridView_SET4.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3408") = "1" Then
                DataGridView_SET4.Rows(3).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET4.Rows(4).Cells(3).Value = getPVdecimal("0408")
            If getPV("340A") = "0" Then
                DataGridView_SET4.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("340A") = "1" Then
                DataGridView_SET4.Rows(4).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET4.Rows(5).Cells(3).Value = getPV("040A")
            If getPV("340C") = "0" Then
                DataGridView_SET4.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("340C") = "1" Then
                DataGridView_SET4.Rows(5).Cells(5).Value = "ON：表示"
            End If


            DataGridView_SET4.Rows(6).Cells(3).Value = getPV("040C")
            If getPV("340E") = "0" Then
                DataGridView_SET4.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("340E") = "1" Then
                DataGridView_SET4.Rows(6).Cells(5).Value = "ON：表示"
            End If


            ' Address 040E holds the decimal display mode. The write handler reads it to choose
            ' the SV-H ceiling.
            If getPV("040E") = "0" Then
                DataGridView_SET4.Rows(7).Cells(3).Value = "0：小数点以下表示なし"
            ElseIf getPV("040E") = "1" Then
                DataGridView_SET4.Rows(7).Cells(3).Value = "1：小数点以下1桁表示"
            End If

            If getPV("3410") = "0" Then
                DataGridView_SET4.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3410") = "1" Then
                DataGridView_SET4.Rows(7).Cells(5).Value = "ON：表示"
            End If
        Else
            ' The grid keeps its previous contents when the port is closed.
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

    ''' <summary>
    ''' Sends the requested values in columns 4 and 6 to the device. A blank or unmatched request
    ''' cell leaves that setting untouched.
    ''' </summary>
    Private Sub Button_write_SET4_Click(sender As Object, e As EventArgs) Handles Button_write_SET4.Click

        ' The same port check and timer stop as the read handler.
        If SerialPort1.IsOpen = True Then
            Timer_getTemp.Enabled = False


            If DataGridView_SET4.Rows(0).Cells(4).Value = "1：吐出口センサー" Then
                SetSV("0400", "1")
                DataGridView_SET4.Rows(0).Cells(3).Value = "1：吐出口センサー"
            ElseIf DataGridView_SET4.Rows(0).Cells(4).Value = "2：外部温度センサー" Then
                SetSV("0400", "2")
                DataGridView_SET4.Rows(0).Cells(3).Value = "2：外部温度センサー"
            End If

            ' A display flag is written only when column 6 holds exactly one of the two labels.
            If DataGridView_SET4.Rows(0).Cells(6).Value = "OFF：非表示" Then
                SetSV("3402", "0")
                DataGridView_SET4.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET4.Rows(0).Cells(6).Value = "ON：表示" Then
                SetSV("3402", "1")
                DataGridView_SET4.Rows(0).Cells(5).Value = "ON：表示"
            End If

            If DataGridView_SET4.Rows(1).Cells(6).Value = "OFF：非表示" Then
                SetSV("3404", "0")
                DataGridView_SET4.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET4.Rows(1).Cells(6).Value = "ON：表示" Then
                SetSV("3404", "1")
                DataGridView_SET4.Rows(1).Cells(5).Value = "ON：表示"
            End If

            ' The sensor 2 type can change only while 500A reads 0. Otherwise a non-blank request
            ' gets a message and is discarded.
            If getPV("500A") = 0 Then
                If DataGridView_SET4.Rows(2).Cells(4).Value = "0：K熱電対" Then
                    SetSV("0404", "0")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "0：K熱電対"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "1：J熱電対" Then
                    SetSV("0404", "1")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "1：J熱電対"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "2：T熱電対" Then
                    SetSV("0404", "2")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "2：T熱電対"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "3：E熱電対" Then
                    SetSV("0404", "3")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "3：E熱電対"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "4：R熱電対" Then
                    SetSV("0404", "4")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "4：R熱電対"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "5：N熱電対" Then
                    SetSV("0404", "5")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "5：N熱電対"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "6：Pt100測温抵抗体" Then
                    SetSV("0404", "6")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "6：Pt100測温抵抗体"
                ElseIf DataGridView_SET4.Rows(2).Cells(4).Value = "7：jPt100測温抵抗体" Then
                    SetSV("0404", "7")
                    DataGridView_SET4.Rows(2).Cells(3).Value = "7：jPt100測温抵抗体"
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_SET4.Rows(2).Cells(4).Value <> "" Then
                MsgBox("センサー2 種類選択は、運転停止中のみ設定変更可能です。")
                ' Clearing the request cell stops the message from appearing again on the next
                ' click.
                DataGridView_SET4.Rows(2).Cells(4).Value = ""
            End If


            If DataGridView_SET4.Rows(2).Cells(6).Value = "OFF：非表示" Then
                SetSV("3406", "0")
                DataGridView_SET4.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET4.Rows(2).Cells(6).Value = "ON：表示" Then
                SetSV("3406", "1")
                DataGridView_SET4.Rows(2).Cells(5).Value = "ON：表示"
            End If

            ' Both limits start at 0. A selection or sensor code that matches no branch leaves the
            ' range check at 0.
            Dim lower_limit As Single
            Dim upper_limit As Single

            '［SV-L］下限値
            If getPV("0400") = "1" Then
                ' The floor is -190 for every case except sensor 2 code 4, whose floor is -40.
                lower_limit = -190
            ElseIf getPV("0400") = "2" Then
                If getPV("0404") = "0" Then
                    lower_limit = -190
                ElseIf getPV("0404") = "1" Then
                    lower_limit = -190
                ElseIf getPV("0404") = "2" Then
                    lower_limit = -190
                ElseIf getPV("0404") = "3" Then
                    lower_limit = -190
                ElseIf getPV("0404") = "4" Then
                    lower_limit = -40
                ElseIf getPV("0404") = "5" Then
                    lower_limit = -190
                ElseIf getPV("0404") = "6" Then
                    lower_limit = -190
                ElseIf getPV("0404") = "7" Then
                    lower_limit = -190
                End If
            End If

            ' A non-numeric or blank SV-L entry skips both the value and its display flag.
            If IsNumeric(DataGridView_SET4.Rows(3).Cells(4).Value) Then
                ' The entry is truncated toward zero to one decimal place. For example, 123.47
                ' becomes 1234.7, truncates to 1234 and gives 123.4, while -12.37 gives -12.3.
                Dim set_val As Single = Math.Truncate(DataGridView_SET4.Rows(3).Cells(4).Value * 10) / 10
                ' SV-L must stay at least 5 below the SV-H currently on the device. With SV-H at
                ' 100, the highest SV-L accepted is 95.
                If lower_limit <= set_val And set_val <= getPVdecimal("0408") - 5 Then
                    ' The device takes tenths as a whole number, so 123.4 is sent as 1234.
                    SetSV("0406", set_val * 10)
                    ' The cell shows the value read back from the device, not the typed value.
                    DataGridView_SET4.Rows(3).Cells(3).Value = getPVdecimal("0406")
                Else
                    MsgBox("［SV-L］設定範囲外です。正しい値を入力してください。")
                End If

                ' The row 3 display flag is written only inside the numeric check above.
                If DataGridView_SET4.Rows(3).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3408", "0")
                    DataGridView_SET4.Rows(3).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET4.Rows(3).Cells(6).Value = "ON：表示" Then
                    SetSV("3408", "1")
                    DataGridView_SET4.Rows(3).Cells(5).Value = "ON：表示"
                End If
            End If

            '［SV-H］上限値
            If getPV("040E") = "0" Then
                ' The ceiling depends on the decimal mode currently on the device and on the
                ' sensor. In mode 1 the outlet sensor and codes 0, 1, 3 and 5 are capped at 990,
                ' while codes 2, 4, 6 and 7 keep the same ceiling as in mode 0.
                If getPV("0400") = "1" Then
                    upper_limit = 1362
                ElseIf getPV("0400") = "2" Then
                    If getPV("0404") = "0" Then
                        upper_limit = 1362
                    ElseIf getPV("0404") = "1" Then
                        upper_limit = 1190
                    ElseIf getPV("0404") = "2" Then
                        upper_limit = 390
                    ElseIf getPV("0404") = "3" Then
                        upper_limit = 990
                    ElseIf getPV("0404") = "4" Then
                        upper_limit = 1758
                    ElseIf getPV("0404") = "5" Then
                        upper_limit = 1290
                    ElseIf getPV("0404") = "6" Then
                        upper_limit = 840
                    ElseIf getPV("0404") = "7" Then
                        upper_limit = 500
                    End If
                End If
            ElseIf getPV("040E") = "1" Then
                If getPV("0400") = "1" Then
                    upper_limit = 990
                ElseIf getPV("0400") = "2" Then
                    If getPV("0404") = "0" Then
                        upper_limit = 990
                    ElseIf getPV("0404") = "1" Then
                        upper_limit = 990
                    ElseIf getPV("0404") = "2" Then
                        upper_limit = 390
                    ElseIf getPV("0404") = "3" Then
                        upper_limit = 990
                    ElseIf getPV("0404") = "4" Then
                        upper_limit = 1758
                    ElseIf getPV("0404") = "5" Then
                        upper_limit = 990
                    ElseIf getPV("0404") = "6" Then
                        upper_limit = 840
                    ElseIf getPV("0404") = "7" Then
                        upper_limit = 500
                    End If
                End If
            End If

            If IsNumeric(DataGridView_SET4.Rows(4).Cells(4).Value) Then

                ' The same tenths truncation as for SV-L.
                Dim set_val As Single = Math.Truncate(DataGridView_SET4.Rows(4).Cells(4).Value * 10) / 10

                If getPVdecimal("0406") + 5 <= set_val And set_val <= upper_limit Then
                    ' Sent in tenths, like SV-L.
                    SetSV("0408", set_val * 10)
                    DataGridView_SET4.Rows(4).Cells(3).Value = getPVdecimal("0408")
                Else
                    MsgBox("［SV-H］設定範囲外です。正しい値を入力してください。")
                End If

                ' As with SV-L, this flag is written only when a numeric SV-H was entered.
                If DataGridView_SET4.Rows(4).Cells(6).Value = "OFF：非表示" Then
                    SetSV("340A", "0")
                    DataGridView_SET4.Rows(4).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET4.Rows(4).Cells(6).Value = "ON：表示" Then
                    SetSV("340A", "1")
                    DataGridView_SET4.Rows(4).Cells(5).Value = "ON：表示"
                End If
            End If
            '［Fr-L］下限値
            If IsNumeric(DataGridView_SET4.Rows(5).Cells(4).Value) Then
                ' Fr-L is a whole number: 7.9 truncates to 7. It must lie between 0 and the Fr-H
                ' currently on the device.
                Dim set_val As Integer = Math.Truncate(DataGridView_SET4.Rows(5).Cells(4).Value * 1) / 1
                If 0 <= set_val And set_val <= getPV("040C") Then
                    SetSV("040A", set_val)
                    ' The value read back replaces the typed entry.
                    DataGridView_SET4.Rows(5).Cells(3).Value = getPV("040A")
                Else
                    MsgBox("［Fr-L］設定範囲外です。正しい値を入力してください。")
                End If

                ' The Fr-L display flag depends on the numeric check, like the SV rows.
                If DataGridView_SET4.Rows(5).Cells(6).Value = "OFF：非表示" Then
                    SetSV("340C", "0")
                    DataGridView_SET4.Rows(5).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET4.Rows(5).Cells(6).Value = "ON：表示" Then
                    SetSV("340C", "1")
                    DataGridView_SET4.Rows(5).Cells(5).Value = "ON：表示"
                End If
            End If

            '［Fr-H］上限値
            If IsNumeric(DataGridView_SET4.Rows(6).Cells(4).Value) Then
                Dim set_val As Integer = Math.Truncate(DataGridView_SET4.Rows(6).Cells(4).Value * 1) / 1
                ' The Fr-H ceiling is fixed at 60.
                If getPV("040A") <= set_val And set_val <= 60 Then
                    SetSV("040C", set_val)
                    DataGridView_SET4.Rows(6).Cells(3).Value = getPV("040C")
                Else
                    MsgBox("［Fr-H］設定範囲外です。正しい値を入力してください。")
                End If

                ' The Fr-H display flag is written only with a numeric Fr-H entry.
                If DataGridView_SET4.Rows(6).Cells(6).Value = "OFF：非表示" Then
                    SetSV("340E", "0")
                    DataGridView_SET4.Rows(6).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET4.Rows(6).Cells(6).Value = "ON：表示" Then
                    SetSV("340E", "1")
                    DataGridView_SET4.Rows(6).Cells(5).Value = "ON：表示"
                End If
            End If


            ' The decimal mode is written last, so the SV-H ceiling chosen above came from the
            ' mode stored before this click.
            If DataGridView_SET4.Rows(7).Cells(4).Value = "0：小数点以下表示なし" Then
                SetSV("040E", "0")
                DataGridView_SET4.Rows(7).Cells(3).Value = "0：小数点以下表示なし"
            ElseIf DataGridView_SET4.Rows(7).Cells(4).Value = "1：小数点以下1桁表示" Then
                SetSV("040E", "1")
                DataGridView_SET4.Rows(7).Cells(3).Value = "1：小数点以下1桁表示"
            End If

            ' Display flag for the decimal-mode row.
            If DataGridView_SET4.Rows(7).Cells(6).Value = "OFF：非表示" Then
                SetSV("3410", "0")
                DataGridView_SET4.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET4.Rows(7).Cells(6).Value = "ON：表示" Then
                SetSV("3410", "1")
                DataGridView_SET4.Rows(7).Cells(5).Value = "ON：表示"
            End If


        Else
            ' Nothing is sent when the port is closed.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
