Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '---------------------------------------------------------------------------------------
    '　Module Name     : ステップ3書込み処理
    '　Function Name   : Button_write_STP3_Click
    '
    '　Parameter       : 
    '   sender         : オブジェクト
    '   e              : イベント
    '
    '　Return Value    : なし
    '
    '　Comment         : ステップ3書込みボタン処理
    '---------------------------------------------------------------------------------------
    Private Sub Button_write_STP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_write_STP3.Click
        ' Runs only while SerialPort1 is open. Rows 0 to 23 of DataGridView_STP3 are handled in
        ' order, one register each. Column 4 holds the entry and column 3 shows the result. A
        ' blank or non-numeric entry writes nothing and shows no message. An out-of-range number
        ' shows a message and leaves its register unchanged. Later rows are still processed after
        ' a rejected row, because no step exits the handler early.
        If SerialPort1.IsOpen = True Then
            ' Stops the temperature poll before the register reads and writes that follow.
            Timer_getTemp.Enabled = False

            '１）ステップ3［PtM］
            If CDbl(getPV("500A")) = 0 Then
                ' The cell is tested with IsNumeric before any arithmetic, so text such as "abc"
                ' or a blank cell falls to the empty ElseIf below. That row then writes nothing
                ' and raises no message, while the rows after it are still handled.
                If IsNumeric(DataGridView_STP3.Rows(0).Cells(4).Value) Then
                    ' The time is truncated to a whole number, so 12.9 becomes 12. Truncation goes
                    ' toward zero, so -0.5 becomes 0 and passes the lower limit. The 0 to 5999
                    ' range is fixed here, not read from the device, and the value is written
                    ' unscaled.
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(0).Cells(4).Value * 1) / 1)
                    ' VB's And evaluates both comparisons every time. 5999 is accepted and 6000
                    ' falls to the Else branch, and an entry of 5999.9 truncates to 5999 first, so
                    ' it is accepted as well.
                    If 0 <= workvalue And workvalue <= 5999 Then
                        ' Register 1400 belongs to row 0. Each later row n uses the hexadecimal
                        ' address 1400 plus 2n, so row 5 maps to 140A, row 11 to 1416 and row 23
                        ' to 142E, which is how the addresses below line up with the grid rows.
                        SetSV("1400", workvalue)
                        ' Column 3 is refilled by reading 1400 back after the write, so it shows
                        ' what the device holds rather than the text typed in column 4.
                        DataGridView_STP3.Rows(0).Cells(3).Value = getPV("1400")
                    Else
                        ' This branch runs only for an entry that passed IsNumeric and then failed
                        ' the range, such as 6000 or -1. -1 truncates to -1, which is below 0.
                        If DataGridView_STP3.Rows(0).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［PtM］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                ElseIf IsNumeric(DataGridView_STP3.Rows(0).Cells(4).Value) = False Then
                    '数字ではない場合、処理なし
                End If
            ElseIf CDbl(getPV("500A")) <> 0 And DataGridView_STP3.Rows(0).Cells(4).Value <> "" Then
                ' The message appears only for a non-blank entry. Clearing the cell afterwards
                ' means a second press while running does not repeat the message.
                MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                DataGridView_STP3.Rows(0).Cells(4).Value = ""
            End If

            '２）ステップ3［運転状態］
            If CDbl(getPV("500A")) = 0 Then
                ' An entry must match one of these list texts exactly, including the full-width
                ' colon. Any other text, blank included, writes nothing to 1402 and leaves column
                ' 3 unchanged. Column 3 is copied from the chosen text, not read back from 1402.
                If DataGridView_STP3.Rows(1).Cells(4).Value = "0：熱風運転" Then
                    ' The code sent is the number before the full-width colon, passed as a string,
                    ' so this branch writes "0" to 1402. The later branches send "1", "2" and "3"
                    ' in the same way.
                    SetSV("1402", "0")
                    DataGridView_STP3.Rows(1).Cells(3).Value = "0：熱風運転"
                ElseIf DataGridView_STP3.Rows(1).Cells(4).Value = "1：送風運転" Then
                    SetSV("1402", "1")
                    DataGridView_STP3.Rows(1).Cells(3).Value = "1：送風運転"
                ElseIf DataGridView_STP3.Rows(1).Cells(4).Value = "2：停止" Then
                    SetSV("1402", "2")
                    DataGridView_STP3.Rows(1).Cells(3).Value = "2：停止"
                ElseIf DataGridView_STP3.Rows(1).Cells(4).Value = "3：プログラム終了" Then
                    ' Code 3 is the last run state recognised. Any other text in row 1 matches
                    ' none of these branches while the unit is stopped.
                    SetSV("1402", "3")
                    DataGridView_STP3.Rows(1).Cells(3).Value = "3：プログラム終了"
                End If
            ElseIf CDbl(getPV("500A")) <> 0 And DataGridView_STP3.Rows(1).Cells(4).Value <> "" Then
                ' Unlike the numeric rows, this message depends only on a non-blank cell. Any text
                ' in row 1 while 500A is non-zero brings it up, even text that matches no list
                ' entry.
                MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                ' Clearing row 1's entry also means a later press, made after the run stops, does
                ' not apply the rejected choice.
                DataGridView_STP3.Rows(1).Cells(4).Value = ""
            End If

            '３）ステップ3［SV］
            If CDbl(getPV("500A")) = 0 Then
                ' 500A is queried again for this section instead of reusing the earlier result.
                ' The IsNumeric test runs before the limits are fetched, so a non-numeric SV entry
                ' avoids the 0406 and 0408 reads entirely.
                If IsNumeric(DataGridView_STP3.Rows(2).Cells(4).Value) Then
                    ' SV is truncated to one decimal and sent in tenths, so 250.57 becomes 250.5
                    ' and is written as 2505. Truncation goes toward zero, so -0.05 becomes 0. The
                    ' range is the current 0406 to 0408 pair read from the device, so changing
                    ' those limits changes what is accepted here.
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(2).Cells(4).Value * 10) / 10)
                    ' With 0406 at 0.0 and 0408 at 400.0, an entry of 400.09 truncates to 400.0
                    ' and is accepted, while 400.1 is rejected with the message below. Both limit
                    ' registers are read again inside this condition each time it runs.
                    If CDbl(getPVdecimal("0406")) <= workvalue And workvalue <= CDbl(getPVdecimal("0408")) Then
                        ' workvalue is a Single, so workvalue * 10 is also a Single. An accepted
                        ' 250.5 therefore reaches SetSV as 2505.
                        SetSV("1404", workvalue * 10)
                        ' getPVdecimal is used for the read-back because the register holds
                        ' tenths. The 2505 written above shows as 250.5.
                        DataGridView_STP3.Rows(2).Cells(3).Value = getPVdecimal("1404")
                    Else
                        If DataGridView_STP3.Rows(2).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［SV］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                ElseIf IsNumeric(DataGridView_STP3.Rows(2).Cells(4).Value) = False Then
                    '数字ではない場合、処理なし
                End If

            ElseIf CDbl(getPV("500A")) <> 0 And DataGridView_STP3.Rows(2).Cells(4).Value <> "" Then
                ' This message is shown for any non-blank row 2 entry while 500A is non-zero,
                ' numeric or not, because no range is checked on this path.
                MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                DataGridView_STP3.Rows(2).Cells(4).Value = ""
            End If

            '４）ステップ3[Fr]
            If IsNumeric(DataGridView_STP3.Rows(3).Cells(4).Value) Then
                ' Fr has no 500A test, so unlike rows 0 to 2 it is processed whether or not the
                ' unit is running. It is truncated to a whole number, so 35.8 becomes 35, and it
                ' is written without scaling by ten.
                Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(3).Cells(4).Value * 1) / 1)
                ' The Fr limits come from 040A and 040C through getPV rather than getPVdecimal,
                ' matching the whole-number value. With 040A at 0 and 040C at 100, 100 is accepted
                ' and 101 is rejected.
                If CDbl(getPV("040A")) <= workvalue And workvalue <= CDbl(getPV("040C")) Then
                    SetSV("1406", workvalue)
                    ' The read-back uses getPV, not getPVdecimal, so column 3 shows the stored
                    ' whole number without a decimal shift.
                    DataGridView_STP3.Rows(3).Cells(3).Value = getPV("1406")
                Else
                    If DataGridView_STP3.Rows(3).Cells(4).Value <> "" Then
                        MsgBox("ステップ3［Fr］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            '５）ステップ3［AL1　種類］
            If DataGridView_STP3.Rows(4).Cells(4).Value = "0：(警報なし)" Then
                ' The AL1 type is written with no run-state check. The code sent is the number
                ' before the colon, from "0" to "10". Text outside the eleven listed entries
                ' leaves 1408 and column 3 as they were.
                SetSV("1408", "0")
                DataGridView_STP3.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("1408", "1")
                DataGridView_STP3.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("1408", "2")
                DataGridView_STP3.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("1408", "3")
                DataGridView_STP3.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("1408", "4")
                DataGridView_STP3.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("1408", "5")
                DataGridView_STP3.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("1408", "6")
                DataGridView_STP3.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("1408", "7")
                DataGridView_STP3.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("1408", "8")
                DataGridView_STP3.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("1408", "9")
                DataGridView_STP3.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP3.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                ' The two-digit code "10" is sent as text. The AL1 value section below compares
                ' the read-back of 1408 against "10" to choose its range.
                SetSV("1408", "10")
                DataGridView_STP3.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            '６）ステップ3[AL1]
            If getPV("1408") = "0" Then '0：(警報なし)
                ' The AL1 range depends on the type read back from 1408 after the type section
                ' above, so a type chosen in the same press already governs this check. Absolute
                ' types 0 to 4 allow the low limit 0406 up to 50 above the high limit 0408.
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                ' With 0406 at 0.0 and 0408 at 400.0, the accepted AL1 range for this type is 0.0
                ' to 450.0.
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                ' A non-numeric AL1 entry is skipped with no message, even when the cell holds
                ' text.
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    ' Truncated to tenths and written times ten, so 123.47 becomes 123.4 and is
                    ' sent as 1234.
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    ' With limits 0.0 and 400.0, 449.99 truncates to 449.9 and is accepted, while
                    ' 450.1 is over the 450.0 bound and brings up the message.
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        ' The read-back from 140A goes through getPVdecimal, so a stored 4499
                        ' shows in column 3 as 449.9.
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "1" Then '1：(絶対値上限警報)
                ' Types 1 to 4 repeat the type 0 limits exactly. Only the 1408 code that selects
                ' the branch differs.
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "2" Then '2：(絶対値下限警報)
                ' Each ElseIf calls getPV("1408") again. Reaching this branch takes three reads of
                ' 1408, and reaching type 10 takes eleven.
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "3" Then '3：(待機シーケンス付き絶対値上限警報)
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "4" Then '4：(待機シーケンス付き絶対値下限警報)
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "5" Then '5：(偏差上限警報)
                ' For deviation types, the lower limit is 0 and the upper limit is the span, not
                ' the absolute high limit.
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                ' For deviation types with 0406 at 0.0 and 0408 at 400.0, AL1 may be 0.0 to 400.0.
                ' A low limit of 100.0 would narrow it to 0.0 to 300.0.
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    ' Negative deviations are rejected because the lower bound is 0. For example,
                    ' -5.0 truncates to -5.0 and fails the test.
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        ' An accepted deviation AL1 of 50.0 is written to 140A as 500, using the
                        ' same tenths scaling as the absolute types.
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "6" Then '6：(偏差下限警報)
                ' Types 6 to 10 use the same span-based range as type 5, with 0 as the lower
                ' bound.
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "7" Then '7：(偏差上下限警報)
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "8" Then '8：(待機シーケンス付き偏差上限警報)
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "9" Then '9：(待機シーケンス付き偏差下限警報)
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("1408") = "10" Then '10：(待機シーケンス付き偏差上下限警報)
                ' Type 10 is the last case tested. Any other 1408 reading matches no branch, so
                ' row 5 is then neither written nor reported.
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(5).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(5).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("140A", workvalue * 10)
                        DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
                    Else
                        If DataGridView_STP3.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If
            End If

            '７）ステップ3［A１HY］
            Dim Upper_val_A1HY = CDbl(getPVdecimal("0408")) - CDbl(getPVdecimal("0406"))
            ' Lower_val_A1HY holds half of the span in Upper_val_A1HY and is used as the upper
            ' bound of the A1HY check, with a literal 0 as the lower bound. Limits 0.0 and 400.0
            ' give 0.0 to 200.0.
            Dim Lower_val_A1HY As Single = CDbl((Upper_val_A1HY) * 0.5)
            ' A1HY has no type branch and no run-state check, so it is processed after AL1
            ' whatever 1408 holds.
            If IsNumeric(DataGridView_STP3.Rows(6).Cells(4).Value) Then
                Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(6).Cells(4).Value * 10) / 10)
                If 0 <= workvalue And workvalue <= Lower_val_A1HY Then
                    ' A1HY is written to 140C in tenths, so 12.34 truncates to 12.3 and is sent as
                    ' 123.
                    SetSV("140C", workvalue * 10)
                    DataGridView_STP3.Rows(6).Cells(3).Value = getPVdecimal("140C")
                Else
                    If DataGridView_STP3.Rows(6).Cells(4).Value <> "" Then
                        MsgBox("ステップ3［A1HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            '８）ステップ3［SSL1]
            If DataGridView_STP3.Rows(7).Cells(4).Value = "ON：自己保持あり" Then
                ' ON maps to "1" and OFF to "0" in 140E. Any other text, blank included, leaves
                ' 140E and column 3 unchanged.
                SetSV("140E", "1")
                DataGridView_STP3.Rows(7).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP3.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("140E", "0")
                DataGridView_STP3.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            End If

            '９）ステップ3［ALhd1] 
            If DataGridView_STP3.Rows(8).Cells(4).Value = "ON：警報表示する" Then
                ' Row 8 uses the same ON as 1, OFF as 0 encoding, written to 1410. Its texts
                ' differ from row 7's, so a row 7 text typed here matches neither branch.
                SetSV("1410", "1")
                DataGridView_STP3.Rows(8).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP3.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1410", "0")
                DataGridView_STP3.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            End If

            '１０）ステップ3［AO1 ] 
            If DataGridView_STP3.Rows(9).Cells(4).Value = "ON：出力する" Then
                ' Row 9 writes 1412 with the same encoding. Only its own two texts are recognised,
                ' and anything else is ignored without a message.
                SetSV("1412", "1")
                DataGridView_STP3.Rows(9).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP3.Rows(9).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1412", "0")
                DataGridView_STP3.Rows(9).Cells(3).Value = "OFF：出力しない"
            End If


            '１１）ステップ3［AO1種類]               
            If DataGridView_STP3.Rows(10).Cells(4).Value = "0：(出力なし)" Then
                ' The AO1 type written to 1414 here, code 0 to 4, is read back by the TS1L and
                ' TS1H sections that follow to choose their ranges.
                SetSV("1414", "0")
                DataGridView_STP3.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP3.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1414", "1")
                DataGridView_STP3.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP3.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1414", "2")
                DataGridView_STP3.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP3.Rows(10).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1414", "3")
                DataGridView_STP3.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP3.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1414", "4")
                DataGridView_STP3.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            '１２）ステップ3［TS1L]
            If getPV("1414") = "0" Then '0：(出力なし)    
                ' Absolute output types 0 to 2 allow TS1L from the low limit 0406 up to 3 below
                ' the high limit. With 0.0 and 400.0, that is 0.0 to 397.0.
                Dim Upper_val As Single = getPVdecimal("0408") - 3
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                ' The TS1L message below has no blank check, but a blank entry still shows nothing
                ' because IsNumeric rejects it first.
                If IsNumeric(DataGridView_STP3.Rows(11).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(11).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1416", workvalue * 10)
                        DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416")
                    Else
                        ' This message is shown for an entry such as 397.1 when the limits are 0.0
                        ' and 400.0.
                        MsgBox("ステップ3［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "1" Then '1：(絶対値出力)
                ' Types 1 and 2 use exactly the type 0 limits for TS1L.
                Dim Upper_val As Single = getPVdecimal("0408") - 3
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(11).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(11).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1416", workvalue * 10)
                        DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416")
                    Else
                        MsgBox("ステップ3［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "2" Then '2：(待機シーケンス付き絶対値出力)
                Dim Upper_val As Single = getPVdecimal("0408") - 3
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(11).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(11).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1416", workvalue * 10)
                        DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416")
                    Else
                        MsgBox("ステップ3［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "3" Then '3：(偏差出力)
                ' For deviation output types, TS1L is limited to half the span, for example 0.0 to
                ' 200.0 when the limits are 0.0 and 400.0.
                Dim Upper_val As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(11).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(11).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        ' With limits 0.0 and 400.0 under type 3, 150.06 truncates to 150.0 and is
                        ' written to 1416 as 1500.
                        SetSV("1416", workvalue * 10)
                        DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416")
                    Else
                        MsgBox("ステップ3［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "4" Then '4：(待機シーケンス付き偏差出力)
                ' Type 4 uses the same half-span limit as type 3. A 1414 reading outside "0" to
                ' "4" matches no branch, so row 11 is left unwritten without a message.
                Dim Upper_val As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(11).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(11).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1416", workvalue * 10)
                        DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416")
                    Else
                        MsgBox("ステップ3［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '１３）ステップ3［TS1H]
            If getPV("1414") = "0" Then '0：(出力なし)    
                ' For absolute types, TS1H runs from 3 above the low limit up to the high limit,
                ' mirroring TS1L's 3 below the high limit. With 0.0 and 400.0, that is 3.0 to
                ' 400.0.
                Dim Upper_val As Single = CSng(getPVdecimal("0408"))
                ' The 3 is added to the low limit before CDbl converts the sum, so a low limit of
                ' 0.0 gives a lower bound of 3.0.
                Dim Lower_val As Single = CDbl(getPVdecimal("0406") + 3)
                If IsNumeric(DataGridView_STP3.Rows(12).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(12).Cells(4).Value * 10) / 10)
                    ' TS1H is checked only against the device limits, not against the TS1L just
                    ' written to 1416, so the two are validated independently of each other.
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1418", workvalue * 10)
                        DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418")
                    Else
                        MsgBox("ステップ3［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "1" Then '1：(絶対値出力)
                Dim Upper_val As Single = CSng(getPVdecimal("0408"))
                Dim Lower_val As Single = CDbl(getPVdecimal("0406") + 3)
                If IsNumeric(DataGridView_STP3.Rows(12).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(12).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1418", workvalue * 10)
                        DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418")
                    Else
                        MsgBox("ステップ3［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "2" Then '2：(待機シーケンス付き絶対値出力)
                Dim Upper_val As Single = CSng(getPVdecimal("0408"))
                Dim Lower_val As Single = CDbl(getPVdecimal("0406") + 3)
                If IsNumeric(DataGridView_STP3.Rows(12).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(12).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1418", workvalue * 10)
                        DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418")
                    Else
                        MsgBox("ステップ3［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "3" Then '3：(偏差出力)
                ' Deviation types 3 and 4 give TS1H the same 0 to half-span range as TS1L. With
                ' limits 0.0 and 400.0, 200.0 is the largest value accepted.
                Dim Upper_val As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(12).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(12).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1418", workvalue * 10)
                        DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418")
                    Else
                        MsgBox("ステップ3［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1414") = "4" Then '4：(待機シーケンス付き偏差出力)
                Dim Upper_val As Single = (CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5)
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(12).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(12).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("1418", workvalue * 10)
                        DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418")
                    Else
                        MsgBox("ステップ3［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            '１４）ステップ3［T1HY]
            Dim Upper_val_T1HY As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
            ' T1HY is bounded by half the span whatever AO1 type 1414 holds. With 0.0 and 400.0,
            ' 200.0 is accepted and 200.1 is rejected.
            If IsNumeric(DataGridView_STP3.Rows(13).Cells(4).Value) Then
                Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(13).Cells(4).Value * 10) / 10)
                If 0 <= workvalue And workvalue <= Upper_val_T1HY Then
                    ' T1HY is sent in tenths to 141A, so 5.0 becomes 50, and column 3 shows it
                    ' again as 5.0 through getPVdecimal.
                    SetSV("141A", workvalue * 10)
                    DataGridView_STP3.Rows(13).Cells(3).Value = getPVdecimal("141A")
                Else
                    MsgBox("ステップ3［T1HY］設定範囲外です。正しい値を入力してください。")
                End If

            End If

            '１５）ステップ3［AL2 種類]
            If DataGridView_STP3.Rows(14).Cells(4).Value = "0：(警報なし)" Then
                ' AL2 types use the same eleven list texts and codes as AL1 in row 4, but they
                ' write to 141C instead of 1408.
                SetSV("141C", "0")
                DataGridView_STP3.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("141C", "1")
                DataGridView_STP3.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("141C", "2")
                DataGridView_STP3.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("141C", "3")
                DataGridView_STP3.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("141C", "4")
                DataGridView_STP3.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("141C", "5")
                DataGridView_STP3.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("141C", "6")
                DataGridView_STP3.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("141C", "7")
                DataGridView_STP3.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("141C", "8")
                DataGridView_STP3.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("141C", "9")
                DataGridView_STP3.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP3.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("141C", "10")
                DataGridView_STP3.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"

            End If

            '１６）ステップ3［AL2]
            If getPV("141C") = "0" Then '   0：（警報なし）
                ' The AL2 range follows the same rule as AL1 but is selected by reading back 141C.
                ' Absolute types 0 to 4 allow 0406 up to 50 above 0408, so 0.0 to 450.0 for limits
                ' 0.0 and 400.0.
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        ' Column 3 shows 141E read back in tenths, so a stored 3005 displays as
                        ' 300.5.
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "1" Then '  1：（絶対値上限警報）
                ' As for AL1, each ElseIf reads 141C again, so reaching type 1 here takes two
                ' reads.
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "2" Then '   2：（絶対値下限警報）
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "3" Then '   3：（待機シーケンス付き絶対値上限警報）
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "4" Then '   4：（待機シーケンス付き絶対値下限警報）
                Dim Upper_val As Single = getPVdecimal("0408") + 50
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "5" Then '   5：（偏差上限警報）
                ' From type 5 on, AL2 is a deviation with a range of 0 to the span, which is 0.0
                ' to 400.0 for limits 0.0 and 400.0.
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "6" Then '   6：（偏差下限警報）
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "7" Then '   7：（偏差上下限警報）
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "8" Then '   8：（待機シーケンス付き偏差上限警報）
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "9" Then '   9：（待機シーケンス付き偏差下限警報）
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            ElseIf getPV("141C") = "10" Then '   10:（待機シーケンス付き偏差上下限警報）
                ' If 141C reads back outside "0" to "10", none of these branches runs, and row 15
                ' is neither written nor reported.
                Dim Upper_val As Single = getPVdecimal("0408") - CDbl(getPVdecimal("0406"))
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(15).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(15).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("141E", workvalue * 10)
                        DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
                    Else
                        If DataGridView_STP3.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ3［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If

                End If

            End If

            '１７）ステップ3[A2HY]
            Dim Upper_val_A2HY As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
            ' A2HY has the same 0 to half-span range as A1HY and T1HY. Its lower bound is held in
            ' Lower_val_A2HY instead of being written as 0 in the test.
            Dim Lower_val_A2HY = 0
            If IsNumeric(DataGridView_STP3.Rows(16).Cells(4).Value) Then
                Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(16).Cells(4).Value * 10) / 10)
                If Lower_val_A2HY <= workvalue And workvalue <= Upper_val_A2HY Then
                    ' A2HY is written to 1420 in tenths, so 2.55 truncates to 2.5 and is sent as
                    ' 25.
                    SetSV("1420", workvalue * 10)
                    DataGridView_STP3.Rows(16).Cells(3).Value = getPVdecimal("1420")
                Else
                    If DataGridView_STP3.Rows(16).Cells(4).Value <> "" Then
                        MsgBox("ステップ3［A2HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            '１８）ステップ3［SSL2]
            If DataGridView_STP3.Rows(17).Cells(4).Value = "ON：自己保持あり" Then
                ' Row 17 uses the same ON and OFF texts as row 7 and writes 1422, with 1 for ON
                ' and 0 for OFF.
                SetSV("1422", "1")
                DataGridView_STP3.Rows(17).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP3.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("1422", "0")
                DataGridView_STP3.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            End If

            '１９）ステップ3［ALhd2] 
            If DataGridView_STP3.Rows(18).Cells(4).Value = "ON：警報表示する" Then
                ' Row 18 writes 1424, and its texts must match row 8's list exactly, full-width
                ' colon included.
                SetSV("1424", "1")
                DataGridView_STP3.Rows(18).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP3.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1424", "0")
                DataGridView_STP3.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            End If

            '２０）ステップ3［AO2 ] 
            If DataGridView_STP3.Rows(19).Cells(4).Value = "ON：出力する" Then
                ' Row 19 writes 1426 and recognises the same two texts as row 9.
                SetSV("1426", "1")
                DataGridView_STP3.Rows(19).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP3.Rows(19).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1426", "0")
                DataGridView_STP3.Rows(19).Cells(3).Value = "OFF：出力しない"
            End If


            '２１）ステップ3［AO2種類]               
            If DataGridView_STP3.Rows(20).Cells(4).Value = "0：(出力なし)" Then
                ' The AO2 type written to 1428 selects, through its read-back, the TS2L and TS2H
                ' ranges below.
                SetSV("1428", "0")
                DataGridView_STP3.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP3.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1428", "1")
                DataGridView_STP3.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP3.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1428", "2")
                DataGridView_STP3.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP3.Rows(20).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1428", "3")
                DataGridView_STP3.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP3.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1428", "4")
                DataGridView_STP3.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            '２２）ステップ3［TS2L]
            If getPV("1428") = "0" Then '0：(出力なし)    
                ' TS2L follows TS1L's rules but reads 1428 instead of 1414. Absolute types 0 to 2
                ' allow 0406 up to 3 below 0408, so 0.0 to 397.0 for limits 0.0 and 400.0.
                Dim Upper_val As Single = getPVdecimal("0408") - 3
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(21).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(21).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        ' Register 142A is row 21's address, 1400 plus 2 times 21 in hexadecimal.
                        SetSV("142A", workvalue * 10)
                        DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A")
                    Else
                        MsgBox("ステップ3［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "1" Then '1：(絶対値出力)
                Dim Upper_val As Single = getPVdecimal("0408") - 3
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(21).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(21).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142A", workvalue * 10)
                        DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A")
                    Else
                        MsgBox("ステップ3［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "2" Then '2：(待機シーケンス付き絶対値出力)
                Dim Upper_val As Single = getPVdecimal("0408") - 3
                Dim Lower_val As Single = CSng(getPVdecimal("0406"))
                If IsNumeric(DataGridView_STP3.Rows(21).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(21).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142A", workvalue * 10)
                        DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A")
                    Else
                        MsgBox("ステップ3［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "3" Then '3：(偏差出力)
                ' Deviation types 3 and 4 limit TS2L to half the span, 0.0 to 200.0 for limits 0.0
                ' and 400.0.
                Dim Upper_val As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(21).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(21).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142A", workvalue * 10)
                        DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A")
                    Else
                        MsgBox("ステップ3［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "4" Then '4：(待機シーケンス付き偏差出力)
                ' A 1428 reading outside "0" to "4" matches no branch, so row 21 is then skipped
                ' without a message.
                Dim Upper_val As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(21).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(21).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142A", workvalue * 10)
                        DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A")
                    Else
                        MsgBox("ステップ3［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '２３）ステップ3［TS2H]
            If getPV("1428") = "0" Then '0：(出力なし)    
                ' TS2H mirrors TS1H. Absolute types run from 3 above 0406 up to 0408, and TS2H is
                ' not compared with the TS2L just written to 142A.
                Dim Upper_val As Single = CSng(getPVdecimal("0408"))
                Dim Lower_val As Single = CDbl(getPVdecimal("0406") + 3)
                If IsNumeric(DataGridView_STP3.Rows(22).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(22).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142C", workvalue * 10)
                        DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C")
                    Else
                        MsgBox("ステップ3［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "1" Then '1：(絶対値出力)
                Dim Upper_val As Single = CSng(getPVdecimal("0408"))
                Dim Lower_val As Single = CDbl(getPVdecimal("0406") + 3)
                If IsNumeric(DataGridView_STP3.Rows(22).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(22).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142C", workvalue * 10)
                        DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C")
                    Else
                        MsgBox("ステップ3［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "2" Then '2：(待機シーケンス付き絶対値出力)
                Dim Upper_val As Single = CSng(getPVdecimal("0408"))
                Dim Lower_val As Single = CDbl(getPVdecimal("0406") + 3)
                If IsNumeric(DataGridView_STP3.Rows(22).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(22).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142C", workvalue * 10)
                        DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C")
                    Else
                        MsgBox("ステップ3［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "3" Then '3：(偏差出力)
                ' For deviation types the TS2H upper bound is half the span. With limits 100.0 and
                ' 300.0, that gives 100.0.
                Dim Upper_val As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(22).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(22).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142C", workvalue * 10)
                        DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C")
                    Else
                        MsgBox("ステップ3［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1428") = "4" Then '4：(待機シーケンス付き偏差出力)
                Dim Upper_val As Single = (CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5)
                Dim Lower_val As Single = 0
                If IsNumeric(DataGridView_STP3.Rows(22).Cells(4).Value) Then
                    Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(22).Cells(4).Value * 10) / 10)
                    If Lower_val <= workvalue And workvalue <= Upper_val Then
                        SetSV("142C", workvalue * 10)
                        DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C")
                    Else
                        MsgBox("ステップ3［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            '２４）ステップ3［T2HY]
            Dim Upper_val_T2HY As Single = CDbl(getPVdecimal("0408") - CDbl(getPVdecimal("0406"))) * 0.5
            ' T2HY, the final row, uses the same 0 to half-span range as T1HY and writes 142E,
            ' which is 1400 plus 2 times 23 in hexadecimal.
            Dim Lower_val_T2HY = 0
            If IsNumeric(DataGridView_STP3.Rows(23).Cells(4).Value) Then
                Dim workvalue = CSng(Math.Truncate(DataGridView_STP3.Rows(23).Cells(4).Value * 10) / 10)
                If Lower_val_T2HY <= workvalue And workvalue <= Upper_val_T2HY Then
                    ' T2HY is sent in tenths, so 1.25 truncates to 1.2 and becomes 12.
                    SetSV("142E", workvalue * 10)
                    DataGridView_STP3.Rows(23).Cells(3).Value = getPVdecimal("142E")
                Else
                    ' -0.1 truncates to -0.1 and fails the fixed 0 lower bound, so it reaches this
                    ' message whatever the device limits are.
                    MsgBox("ステップ3［T2HY］設定範囲外です。正しい値を入力してください。")
                End If

            End If

        Else
            ' Reached only when the port is closed. No register is read or written, and every grid
            ' entry is left as typed.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
End Class
