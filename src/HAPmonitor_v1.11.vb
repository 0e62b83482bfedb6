' Pushes the settings typed into the DataGridView_SET3 grid out over the serial link, row by row,
' when Button_write_SET3 is clicked. In each of rows 0 to 9, column 4 holds the requested value
' and column 6 the requested display flag. Each accepted value is sent with setSV and then shown
' in column 3 or column 5. Choice rows are matched against fixed label strings and mapped to a
' numeric code. Numeric rows are truncated to one decimal, range-checked, sent as tenths and read
' back with getPVdecimal. The two mode rows, written to 0300 and 030C, come before the numeric
' rows that depend on them, because those rows choose their limits by reading the mode back with
' getPV.
Imports System.Drawing.Imaging.ImageAttributes
Imports System.Drawing.Text

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the whole grid in one pass with no early exit: a failed range check only raises a
    ''' message box for that row, and the rows after it are still written. Limits for numeric rows
    ''' are rebuilt from getPVdecimal("0406") and getPVdecimal("0408") inside each branch, so the
    ''' same pair of reads is repeated for every numeric row.
    ''' </summary>
    Private Sub Button_write_SET3_Click(sender As Object, e As EventArgs) Handles Button_write_SET3.Click
        ' Nothing is written unless SerialPort1 is open. With the port closed, the handler only
        ' shows the message in the Else branch and leaves the timer and the grid as they are.
        If SerialPort1.IsOpen = True Then
            ' Polling stops before the first setSV call, and nothing in this handler switches
            ' Timer_getTemp back on, so it stays disabled after both a full and a partial write.
            Timer_getTemp.Enabled = False
            '################【入力異常（AL3)】#################

            If DataGridView_SET3.Rows(0).Cells(4).Value = "0：(警報なし)" Then
                ' Each choice row compares the column 4 text with exact label strings, including
                ' the full-width colon, and the matching branch sends the leading code. A value
                ' that matches no label, including an empty or Nothing cell, sends nothing and
                ' leaves column 3 alone.
                setSV("0300", "0")
                ' Column 3 is filled from the label itself, not from a read of 0300, so it shows
                ' what was sent rather than what the device reports.
                DataGridView_SET3.Rows(0).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "1：(絶対値上限警報)" Then
                setSV("0300", "1")
                DataGridView_SET3.Rows(0).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "2：(絶対値下限警報)" Then
                setSV("0300", "2")
                DataGridView_SET3.Rows(0).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                setSV("0300", "3")
                DataGridView_SET3.Rows(0).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                setSV("0300", "4")
                DataGridView_SET3.Rows(0).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "5：(偏差上限警報)" Then
                setSV("0300", "5")
                DataGridView_SET3.Rows(0).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "6：(偏差下限警報)" Then
                setSV("0300", "6")
                DataGridView_SET3.Rows(0).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "7：(偏差上下限警報)" Then
                setSV("0300", "7")
                DataGridView_SET3.Rows(0).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                setSV("0300", "8")
                DataGridView_SET3.Rows(0).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                setSV("0300", "9")
                DataGridView_SET3.Rows(0).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_SET3.Rows(0).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                ' The mode is sent as the strings "0" to "10", and getPV("0300") is compared with
                ' the same strings below, so the label list here and the branch list there must
                ' stay in step.
                setSV("0300", "10")
                DataGridView_SET3.Rows(0).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' Display flags map "OFF：非表示" to 0 and "ON：表示" to 1 and mirror column 6 into column 5.
            ' This row's flag goes to 3302 whether or not the alarm mode above matched a label.
            If DataGridView_SET3.Rows(0).Cells(6).Value = "OFF：非表示" Then
                setSV("3302", "0")
                DataGridView_SET3.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(0).Cells(6).Value = "ON：表示" Then
                setSV("3302", "1")
                DataGridView_SET3.Rows(0).Cells(5).Value = "ON：表示"
            End If

            '################【警報設定下限値、上限値)（AL2)】#################
            Dim max_AL2 As Single
            ' Only the branch for the current mode assigns these bounds. If getPV returns none of
            ' "0" to "10", no AL2 branch runs, the column 4 value is not sent and no message
            ' appears.
            Dim min_AL2 As Single

            ' The mode is read from the device after the write above rather than taken from the
            ' grid, so the AL2 limits follow the mode just sent. If that write did not take, the
            ' device's earlier mode decides the limits.
            If getPV("0300") = "0" Then '警報なし
                ' Modes 0 to 4 accept values from the 0406 value up to 50 above the 0408 value.
                ' For example, with 0406 at -10.0 and 0408 at 200.0, the accepted range is -10.0
                ' to 250.0 inclusive.
                max_AL2 = getPVdecimal("0408") + 50
                min_AL2 = getPVdecimal("0406")
                ' A blank or non-numeric entry fails IsNumeric and is skipped without a message,
                ' leaving 0302 and column 3 unchanged.
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    ' Multiplying by 10 before Math.Truncate keeps one decimal and drops the rest
                    ' toward zero. For example, 12.37 becomes 123.7, then 123, then 12.3, and
                    ' -12.37 becomes -12.3.
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        ' The device receives the value in tenths, so 12.3 is sent as 123. The
                        ' range check uses the unscaled CV, compared directly with the
                        ' getPVdecimal results.
                        setSV("0302", CV * 10)
                        ' Column 3 shows the value read back from 0302, not CV, so it reflects
                        ' what the device holds after the write.
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        ' For an out-of-range entry, nothing is sent and column 3 keeps its old
                        ' value, but the handler carries on with the remaining rows.
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "1" Then '絶対値上限
                max_AL2 = getPVdecimal("0408") + 50
                min_AL2 = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "2" Then '絶対値下限
                max_AL2 = getPVdecimal("0408") + 50
                min_AL2 = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "3" Then '待機シーケンス付き絶対値上限
                max_AL2 = getPVdecimal("0408") + 50
                min_AL2 = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "4" Then '待機シーケンス付き絶対値下限
                max_AL2 = getPVdecimal("0408") + 50
                min_AL2 = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "5" Then '偏差上限
                ' Modes 5 to 10 limit the entry to between 0 and the difference between the 0408
                ' and 0406 values. With 200.0 and -10.0 that is 0 to 210.0, so negative entries
                ' are refused in these modes.
                max_AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_AL2 = 0
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "6" Then '偏差下限
                max_AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_AL2 = 0
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "7" Then '偏差上下限
                max_AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_AL2 = 0
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "8" Then '待機シーケンス付き偏差上限
                max_AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_AL2 = 0
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "9" Then '待機シーケンス付き偏差下限
                max_AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_AL2 = 0
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0300") = "10" Then '待機シーケンス付き偏差上下限
                max_AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_AL2 = 0
                If IsNumeric(DataGridView_SET3.Rows(1).Cells(4).Value) = True Then
                    Dim CV As Single = Math.Truncate(DataGridView_SET3.Rows(1).Cells(4).Value * 10) / 10
                    If min_AL2 <= CV And CV <= max_AL2 Then
                        setSV("0302", CV * 10)
                        DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
                    Else
                        MsgBox("［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' The AL2 display flag is written even when the AL2 value above was rejected or
            ' skipped.
            If DataGridView_SET3.Rows(1).Cells(6).Value = "OFF：非表示" Then
                setSV("3304", "0")
                DataGridView_SET3.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(1).Cells(6).Value = "ON：表示" Then
                setSV("3304", "1")
                DataGridView_SET3.Rows(1).Cells(5).Value = "ON：表示"
            End If

            '################【警報ヒステリシス（AL2HY)】#################
            Dim max_A2HY As Single
            ' min_A2HY is never assigned, so it keeps the Single default of 0, and the check below
            ' refuses negative entries.
            Dim min_A2HY As Single

            ' The upper limit is half the span between the 0408 and 0406 values, whatever mode
            ' 0300 holds. With 200.0 and -10.0 the limit is 105.0, giving an accepted range of 0
            ' to 105.0.
            max_A2HY = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            If IsNumeric(DataGridView_SET3.Rows(2).Cells(4).Value) = True Then
                Dim CV As Single
                CV = Math.Truncate(DataGridView_SET3.Rows(2).Cells(4).Value * 10) / 10
                If min_A2HY <= CV And CV <= max_A2HY Then
                    ' Uses the same tenths scaling as AL2: an entry of 2.5 is sent to 0304 as 25.
                    setSV("0304", CV * 10)
                    DataGridView_SET3.Rows(2).Cells(3).Value = getPVdecimal("0304")
                Else
                    MsgBox("［A2HY］設定範囲外です。正しい値を入力してください。")
                End If
                ' This row's display flag sits inside the numeric check, so a blank or non-numeric
                ' hysteresis value also skips writing 3306.
                If DataGridView_SET3.Rows(2).Cells(6).Value = "OFF：非表示" Then
                    setSV("3306", "0")
                    DataGridView_SET3.Rows(2).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET3.Rows(2).Cells(6).Value = "ON：表示" Then
                    setSV("3306", "1")
                    DataGridView_SET3.Rows(2).Cells(5).Value = "ON：表示"
                End If
            End If

            '################【警報保持（ALHLD)】#################

            If DataGridView_SET3.Rows(3).Cells(4).Value = "OFF：自己保持なし" Then
                ' Row 3 maps its two labels to 0 and 1 on 0306. As with the other choice rows, an
                ' unmatched cell sends nothing and leaves column 3 as it was.
                setSV("0306", "0")
                DataGridView_SET3.Rows(3).Cells(3).Value = "OFF：自己保持なし"
            ElseIf DataGridView_SET3.Rows(3).Cells(4).Value = "ON：自己保持あり" Then
                setSV("0306", "1")
                DataGridView_SET3.Rows(3).Cells(3).Value = "ON：自己保持あり"
            End If

            If DataGridView_SET3.Rows(3).Cells(6).Value = "OFF：非表示" Then
                setSV("3308", "0")
                DataGridView_SET3.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(3).Cells(6).Value = "ON：表示" Then
                setSV("3308", "1")
                DataGridView_SET3.Rows(3).Cells(5).Value = "ON：表示"
            End If

            '################【ALレベル（ALLVL)】#################

            If DataGridView_SET3.Rows(4).Cells(4).Value = "OFF：警報表示しない" Then
                ' Row 4 follows the same two-label pattern, sending 0 or 1 to 0308 and then its
                ' display flag to 330A.
                setSV("0308", "0")
                DataGridView_SET3.Rows(4).Cells(3).Value = "OFF：警報表示しない"
            ElseIf DataGridView_SET3.Rows(4).Cells(4).Value = "ON：警報表示する" Then
                setSV("0308", "1")
                DataGridView_SET3.Rows(4).Cells(3).Value = "ON：警報表示する"
            End If

            If DataGridView_SET3.Rows(4).Cells(6).Value = "OFF：非表示" Then
                setSV("330A", "0")
                DataGridView_SET3.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(4).Cells(6).Value = "ON：表示" Then
                setSV("330A", "1")
                DataGridView_SET3.Rows(4).Cells(5).Value = "ON：表示"
            End If

            '################【警報再告知（ALRLY)】#################

            If DataGridView_SET3.Rows(5).Cells(4).Value = "OFF：出力しない" Then
                ' Row 5 sends 0 or 1 to 030A and its display flag to 330C, using the same
                ' exact-text matching.
                setSV("030A", "0")
                DataGridView_SET3.Rows(5).Cells(3).Value = "OFF：出力しない"
            ElseIf DataGridView_SET3.Rows(5).Cells(4).Value = "ON：出力する" Then
                setSV("030A", "1")
                DataGridView_SET3.Rows(5).Cells(3).Value = "ON：出力する"
            End If

            If DataGridView_SET3.Rows(5).Cells(6).Value = "OFF：非表示" Then
                setSV("330C", "0")
                DataGridView_SET3.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(5).Cells(6).Value = "ON：表示" Then
                setSV("330C", "1")
                DataGridView_SET3.Rows(5).Cells(5).Value = "ON：表示"
            End If

            '################【測定温度レンジ異常（TS2)】#################

            If DataGridView_SET3.Rows(6).Cells(4).Value = "0：(出力なし)" Then
                ' The five TS2 labels map to codes 0 to 4 on 030C. This block must run before the
                ' TS2L and TS2H blocks, which read 030C back to choose their limits.
                setSV("030C", "0")
                DataGridView_SET3.Rows(6).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_SET3.Rows(6).Cells(4).Value = "1：(絶対値出力)" Then
                setSV("030C", "1")
                DataGridView_SET3.Rows(6).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_SET3.Rows(6).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                setSV("030C", "2")
                DataGridView_SET3.Rows(6).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_SET3.Rows(6).Cells(4).Value = "3：(偏差出力)" Then
                setSV("030C", "3")
                DataGridView_SET3.Rows(6).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_SET3.Rows(6).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                setSV("030C", "4")
                DataGridView_SET3.Rows(6).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' The TS2 display flag goes to 330E on its own, so it does not depend on whether a TS2
            ' label matched.
            If DataGridView_SET3.Rows(6).Cells(6).Value = "OFF：非表示" Then
                setSV("330E", "0")
                DataGridView_SET3.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(6).Cells(6).Value = "ON：表示" Then
                setSV("330E", "1")
                DataGridView_SET3.Rows(6).Cells(5).Value = "ON：表示"
            End If

            '################【測定温度レンジ下限値異常（TS2L)】#################
            Dim max_TS2L As Single
            ' As with AL2, if getPV("030C") returns anything outside "0" to "4", neither TS2L nor
            ' TS2H is checked or sent.
            Dim min_TS2L As Single

            If getPV("030C") = "0" Then '出力なし
                ' Modes 0 to 2 keep TS2L at least 3 below the 0408 value. With 0406 at -10.0 and
                ' 0408 at 200.0, the accepted range is -10.0 to 197.0.
                max_TS2L = getPVdecimal("0408") - 3
                min_TS2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(7).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(7).Cells(4).Value * 10) / 10
                    If min_TS2L <= CV And CV <= max_TS2L Then
                        ' TS2L is sent to 030E in tenths and then read back into column 3, so
                        ' 150.0 goes out as 1500.
                        setSV("030E", CV * 10)
                        DataGridView_SET3.Rows(7).Cells(3).Value = getPVdecimal("030E")
                    Else
                        MsgBox("［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "1" Then '絶対値
                max_TS2L = getPVdecimal("0408") - 3
                min_TS2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(7).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(7).Cells(4).Value * 10) / 10
                    If min_TS2L <= CV And CV <= max_TS2L Then
                        setSV("030E", CV * 10)
                        DataGridView_SET3.Rows(7).Cells(3).Value = getPVdecimal("030E")
                    Else
                        MsgBox("［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "2" Then '待機シーケンス付き絶対値
                max_TS2L = getPVdecimal("0408") - 3
                min_TS2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_SET3.Rows(7).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(7).Cells(4).Value * 10) / 10
                    If min_TS2L <= CV And CV <= max_TS2L Then
                        setSV("030E", CV * 10)
                        DataGridView_SET3.Rows(7).Cells(3).Value = getPVdecimal("030E")
                    Else
                        MsgBox("［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "3" Then  '偏差
                ' Modes 3 and 4 switch to a limit of 0 to half the span between the 0408 and 0406
                ' values. In the same example, that gives a range of 0 to 105.0.
                max_TS2L = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                min_TS2L = 0
                If IsNumeric(DataGridView_SET3.Rows(7).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(7).Cells(4).Value * 10) / 10
                    If min_TS2L <= CV And CV <= max_TS2L Then
                        setSV("030E", CV * 10)
                        DataGridView_SET3.Rows(7).Cells(3).Value = getPVdecimal("030E")
                    Else
                        MsgBox("［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "4" Then  '待機シーケンス付き偏差
                max_TS2L = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                min_TS2L = 0
                If IsNumeric(DataGridView_SET3.Rows(7).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(7).Cells(4).Value * 10) / 10
                    If min_TS2L <= CV And CV <= max_TS2L Then
                        setSV("030E", CV * 10)
                        DataGridView_SET3.Rows(7).Cells(3).Value = getPVdecimal("030E")
                    Else
                        MsgBox("［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' The TS2L display flag is written to 3310 even when the TS2L value was skipped or
            ' refused.
            If DataGridView_SET3.Rows(7).Cells(6).Value = "OFF：非表示" Then
                setSV("3310", "0")
                DataGridView_SET3.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(7).Cells(6).Value = "ON：表示" Then
                setSV("3310", "1")
                DataGridView_SET3.Rows(7).Cells(5).Value = "ON：表示"
            End If

            '################【測定温度レンジ上限値異常（TS2H)】#################
            Dim max_TS2H As Single
            Dim min_TS2H As Single

            If getPV("030C") = "0" Then '出力なし
                ' TS2H mirrors TS2L with the 3 gap at the other end: modes 0 to 2 accept values
                ' from 3 above the 0406 value up to the 0408 value, which is -7.0 to 200.0 in the
                ' example. Each bound is checked only against these limits, not against the other
                ' row's entry.
                max_TS2H = getPVdecimal("0408")
                min_TS2H = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_SET3.Rows(8).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(8).Cells(4).Value * 10) / 10
                    If min_TS2H <= CV And CV <= max_TS2H Then
                        setSV("0310", CV * 10)
                        DataGridView_SET3.Rows(8).Cells(3).Value = getPVdecimal("0310")
                    Else
                        MsgBox("［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "1" Then '絶対値
                max_TS2H = getPVdecimal("0408")
                min_TS2H = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_SET3.Rows(8).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(8).Cells(4).Value * 10) / 10
                    If min_TS2H <= CV And CV <= max_TS2H Then
                        setSV("0310", CV * 10)
                        DataGridView_SET3.Rows(8).Cells(3).Value = getPVdecimal("0310")
                    Else
                        MsgBox("［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "2" Then '待機シーケンス付き絶対値
                max_TS2H = getPVdecimal("0408")
                min_TS2H = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_SET3.Rows(8).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(8).Cells(4).Value * 10) / 10
                    If min_TS2H <= CV And CV <= max_TS2H Then
                        setSV("0310", CV * 10)
                        DataGridView_SET3.Rows(8).Cells(3).Value = getPVdecimal("0310")
                    Else
                        MsgBox("［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "3" Then '偏差
                ' Modes 3 and 4 use the same half-span limit as TS2L, 0 to 105.0 in the example.
                max_TS2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                min_TS2H = 0
                If IsNumeric(DataGridView_SET3.Rows(8).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(8).Cells(4).Value * 10) / 10
                    If min_TS2H <= CV And CV <= max_TS2H Then
                        setSV("0310", CV * 10)
                        DataGridView_SET3.Rows(8).Cells(3).Value = getPVdecimal("0310")
                    Else
                        MsgBox("［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("030C") = "4" Then  '待機シーケンス付き偏差
                max_TS2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                min_TS2H = 0
                If IsNumeric(DataGridView_SET3.Rows(8).Cells(4).Value) = True Then
                    Dim CV As Single
                    CV = Math.Truncate(DataGridView_SET3.Rows(8).Cells(4).Value * 10) / 10
                    If min_TS2H <= CV And CV <= max_TS2H Then
                        setSV("0310", CV * 10)
                        DataGridView_SET3.Rows(8).Cells(3).Value = getPVdecimal("0310")
                    Else
                        MsgBox("［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' The TS2H display flag goes to 3312 under the same OFF/ON mapping as the other rows.
            If DataGridView_SET3.Rows(8).Cells(6).Value = "OFF：非表示" Then
                setSV("3312", "0")
                DataGridView_SET3.Rows(8).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET3.Rows(8).Cells(6).Value = "ON：表示" Then
                setSV("3312", "1")
                DataGridView_SET3.Rows(8).Cells(5).Value = "ON：表示"
            End If

            '################【異常測定温度ヒステリシス（T2HY)】#################
            Dim max_T2HY As Single
            ' min_T2HY, like min_A2HY, is left at the Single default of 0.
            Dim min_T2HY As Single

            ' The limit is half the span, as for A2HY, and does not depend on the 030C mode.
            max_T2HY = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5

            If IsNumeric(DataGridView_SET3.Rows(9).Cells(4).Value) = True Then
                Dim CV As Single
                CV = Math.Truncate(DataGridView_SET3.Rows(9).Cells(4).Value * 10) / 10
                If min_T2HY <= CV And CV <= max_T2HY Then
                    ' The value is sent in tenths to 0312 and read back into column 3, like the
                    ' other numeric rows.
                    setSV("0312", CV * 10)
                    DataGridView_SET3.Rows(9).Cells(3).Value = getPVdecimal("0312")
                Else
                    MsgBox("［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
                ' As with A2HY, flag 3314 is sent only when the hysteresis cell holds a number.
                If DataGridView_SET3.Rows(9).Cells(6).Value = "OFF：非表示" Then
                    setSV("3314", "0")
                    DataGridView_SET3.Rows(9).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET3.Rows(9).Cells(6).Value = "ON：表示" Then
                    setSV("3314", "1")
                    DataGridView_SET3.Rows(9).Cells(5).Value = "ON：表示"
                End If
            End If
        Else
            ' Shown when SerialPort1 is closed. No setSV call has been made at this point, and the
            ' grid is untouched.
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

End Class
