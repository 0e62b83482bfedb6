Imports System.IO                               'ファイル入出力をするために必要
Imports System.IO.Ports                         'SerialPort通信をするために必要
Imports System.Windows.Forms.DataVisualization.Charting 'グラフ表示をするために必要

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the step-6 program from DataGridView_STP6 to the controller. Column 4 of each row
    ''' holds the operator's new value, and column 3 shows the value the controller reports after
    ''' the write. Row n maps to register 1700 hex plus 2n, so row 15 gives 1700 + 1E = 171E. Rows
    ''' are handled top to bottom and each one is written as soon as it passes its check, so a
    ''' rejected row never undoes rows already written above it. Every row with a valid entry is
    ''' sent again on each click, even if it is unchanged.
    ''' </summary>
    Private Sub Button_write_STP6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_write_STP6.Click

        ' Nothing is read from or written to the controller unless the port is already open. A
        ' closed port only produces the message at the end.
        If SerialPort1.IsOpen = True Then


            ' Switched off before the first register read or write below.
            Timer_getTemp.Enabled = False   'タイマー止める

            ' max_MV/min_MV hold the alarm bounds and max_PV/min_PV hold the hysteresis and output
            ' bounds. Every block assigns them again right before use, so no bound carries over
            ' from one setting to the next.
            Dim max_MV, min_MV, max_PV, min_PV As Single
            Dim alarm_max_SV, alarm_min_SV, alarm_max_AL, alarm_min_AL As Single
            Dim alarm_max_MV, alarm_min_MV, alarm_max_PV, alarm_min_PV As Single


            '-----------------------------------
            ' ステップ時間
            '-----------------------------------
            If getPV("500A") = 0 Then

                '運転状態が停止時のみ設定変更できる

                If IsNumeric(DataGridView_STP6.Rows(0).Cells(4).Value) = True Then
                    ' Truncates toward zero rather than rounding. 12.9 becomes 12, and -0.9
                    ' becomes 0, so it passes the lower bound below. The IsNumeric check above
                    ' ensures the late-bound multiplication gets a number.
                    Dim STP6_getTime As Single = CType((Math.Truncate(DataGridView_STP6.Rows(0).Cells(4).Value * 1) / 1), Single) '小数点以下を切り捨て

                    ' Step time is whole units from 0 to 5999 and is written without scaling.
                    If STP6_getTime >= 0 And STP6_getTime <= 5999 Then

                        ' CStr on the truncated Single gives plain digits with no decimal part, so
                        ' an entry of 12.9 goes out as the string "12". SetSV is handed both the
                        ' register address and the value as strings.
                        SetSV("1700", CStr(STP6_getTime))
                        ' Column 3 shows what the controller reports back, not the typed value, so
                        ' a value the controller did not take shows up here.
                        DataGridView_STP6.Rows(0).Cells(3).Value = getPV("1700")

                    Else

                        ' Only a numeric entry outside 0 to 5999 reaches this test. A non-blank
                        ' one gets the message below and stays in column 4, so the same value is
                        ' checked again on the next click.
                        If DataGridView_STP6.Rows(0).Cells(4).Value = "" Then
                        Else

                            ' Each out-of-range row raises its own modal box, and the rows after
                            ' it are written only once that box is closed.
                            MsgBox("ステップ6［PtM］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                ElseIf IsNumeric(DataGridView_STP6.Rows(0).Cells(4).Value) = False Then

                Else

                End If

            ElseIf getPV("500A") <> 0 And DataGridView_STP6.Rows(0).Cells(4).Value <> "" Then

                ' Reached only while the unit is running and the cell is not blank. A cell that
                ' was never edited holds Nothing, which VB compares equal to "", so it is skipped
                ' without a message.
                MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")

                ' Clearing the input means the rejected value is not sent on a later click after
                ' the unit stops, unless the operator enters it again.
                DataGridView_STP6.Rows(0).Cells(4).Value = ""

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' 運転状態
            '-----------------------------------
            If getPV("500A") = 0 Then

                '運転状態が停止時のみ設定変更できる

                If DataGridView_STP6.Rows(1).Cells(4).Value = "0：熱風運転" Then

                    ' The cell text must match the list item exactly, including the full-width
                    ' colon. Any other text writes nothing to 1702 and leaves column 3 as it was.
                    SetSV("1702", "0")
                    ' Column 3 is filled with the chosen text itself, not read back from 1702, so
                    ' for this row it confirms only that SetSV was called.
                    DataGridView_STP6.Rows(1).Cells(3).Value = "0：熱風運転"

                ElseIf DataGridView_STP6.Rows(1).Cells(4).Value = "1：送風運転" Then

                    ' Code 1 pairs with 送風運転. Each list text is tied to its code only in this
                    ' chain, so renaming an item in the grid's choices means editing the matching
                    ' string here too.
                    SetSV("1702", "1")
                    ' As with code 0, the display copy is the typed text, and nothing in this
                    ' method reads 1702 back.
                    DataGridView_STP6.Rows(1).Cells(3).Value = "1：送風運転"

                ElseIf DataGridView_STP6.Rows(1).Cells(4).Value = "2：停止" Then

                    ' Code 2 is written only while 500A reads 0, the same gate as the other
                    ' run-state codes.
                    SetSV("1702", "2")
                    DataGridView_STP6.Rows(1).Cells(3).Value = "2：停止"

                ElseIf DataGridView_STP6.Rows(1).Cells(4).Value = "3：プログラム終了" Then

                    ' Code 3 is the highest code this row can send. Text outside the four items
                    ' writes nothing.
                    SetSV("1702", "3")
                    DataGridView_STP6.Rows(1).Cells(3).Value = "3：プログラム終了"

                Else

                End If

            ElseIf getPV("500A") <> 0 And DataGridView_STP6.Rows(1).Cells(4).Value <> "" Then

                ' 500A is queried again for this ElseIf rather than reusing the value from the If.
                ' Each gated section makes one or two fresh reads of the run state, so a unit that
                ' starts partway through a click gets this message for the later gated rows.
                MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")

                ' Only this row's input is cleared. Step time and SV keep or lose their inputs
                ' through their own sections.
                DataGridView_STP6.Rows(1).Cells(4).Value = ""

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' SV
            '-----------------------------------
            If getPV("500A") = 0 Then

                '運転状態が停止時のみ設定変更できる

                If IsNumeric(DataGridView_STP6.Rows(2).Cells(4).Value) = True Then
                    ' Keeps one decimal, so 123.47 becomes 123.4. The SetSV below then sends it as
                    ' 1234, in tenths.
                    Dim STP6_getSV As Single = CType((Math.Truncate(DataGridView_STP6.Rows(2).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て        'ADD 2019/12/16

                    ' Both limits are read from the controller (registers 0406 and 0408) on every
                    ' click, so the allowed SV range follows the controller's setting rather than
                    ' a constant here. The AL, hysteresis and TS bounds further down are all
                    ' derived from these same two values.
                    If getPVdecimal("0406") <= STP6_getSV And STP6_getSV <= getPVdecimal("0408") Then

                        ' For example, 85.5 becomes 855 and is sent as "855". Like the other
                        ' tenth-scaled rows, the product is turned into text with CStr before
                        ' SetSV receives it.
                        SetSV("1704", CStr(STP6_getSV * 10))
                        ' Read back with getPVdecimal, as is every value that is written
                        ' multiplied by 10.
                        DataGridView_STP6.Rows(2).Cells(3).Value = getPVdecimal("1704")

                    Else

                        ' Reached with a numeric SV outside the controller's limits. A non-blank
                        ' entry keeps its text in column 4 after the message, unlike the run-state
                        ' rejection, which clears it.
                        If DataGridView_STP6.Rows(2).Cells(4).Value = "" Then
                        Else

                            ' The message names the row but not the allowed range, which depends
                            ' on what 0406 and 0408 hold at the time of the click.
                            MsgBox("ステップ6［SV］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                ElseIf IsNumeric(DataGridView_STP6.Rows(2).Cells(4).Value) = False Then

                Else



                End If

            ElseIf getPV("500A") <> 0 And DataGridView_STP6.Rows(2).Cells(4).Value <> "" Then

                ' Fires only if the unit is running and the SV cell holds something. The entry is
                ' then discarded, so it is not written once the unit stops.
                MsgBox("温度設定は、運転停止中のみ設定変更可能です。")

                ' Clearing happens after the modal box closes, so the rejected value stays visible
                ' while the message is shown.
                DataGridView_STP6.Rows(2).Cells(4).Value = ""

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' Fr
            '-----------------------------------
            If IsNumeric(DataGridView_STP6.Rows(3).Cells(4).Value) = True Then
                ' Fr is not gated on run state and is not scaled. It takes whole numbers only,
                ' with limits from registers 040A and 040C read through getPV rather than
                ' getPVdecimal.
                Dim STP6_getFr As Single = CType((Math.Truncate(DataGridView_STP6.Rows(3).Cells(4).Value * 1) / 1), Single) '小数点以下を切り捨て        'ADD 2019/12/16

                ' Both limits are fetched by separate getPV calls on each click. With 040A = 10
                ' and 040C = 60, an entry of 35.8 truncates to 35 and passes, and 60.5 truncates
                ' to 60 and also passes.
                If getPV("040A") <= STP6_getFr And STP6_getFr <= getPV("040C") Then

                    ' Sent as the plain whole number, so 35.8 goes out as 35.
                    SetSV("1706", CStr(STP6_getFr))
                    ' Read back with getPV, matching the unscaled write, so column 3 shows the
                    ' whole number the controller reports.
                    DataGridView_STP6.Rows(3).Cells(3).Value = getPV("1706")

                Else

                    ' An out-of-range Fr is reported but kept in column 4. Because Fr has no
                    ' run-state gate, the same message repeats on every click until the entry is
                    ' corrected.
                    If DataGridView_STP6.Rows(3).Cells(4).Value = "" Then
                    Else

                        MsgBox("ステップ6［Fr］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            End If
            '-----------------------------------

            '-----------------------------------
            ' AMODE1
            '-----------------------------------
            If DataGridView_STP6.Rows(4).Cells(4).Value = "0：(警報なし)" Then

                ' The mode is written to 1708 before AL1 is checked, and the AL1 block reads 1708
                ' back to choose its range. This section must therefore stay ahead of AL1. Codes
                ' run from 0 to 10. Unmatched text writes nothing, and AL1 then uses whatever mode
                ' the controller already holds.
                SetSV("1708", "0")
                ' Unlike step time, run state and SV, the alarm mode is written whatever 500A
                ' holds. Column 3 takes the selected text rather than a value read back from 1708.
                DataGridView_STP6.Rows(4).Cells(3).Value = "0：(警報なし)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then

                ' Codes 1 to 4 are the absolute-value alarm kinds, and the AL1 block below gives
                ' each of them the same absolute range as code 0.
                SetSV("1708", "1")
                DataGridView_STP6.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then

                ' A lower-limit alarm gets the same AL1 range as an upper-limit one, because AL1's
                ' bounds depend only on which group the code falls in.
                SetSV("1708", "2")
                DataGridView_STP6.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then

                ' Codes 3 and 4 add a standby sequence but get no separate handling in this
                ' method.
                SetSV("1708", "3")
                DataGridView_STP6.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then

                SetSV("1708", "4")
                DataGridView_STP6.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then

                ' Code 5 starts the deviation group, for which AL1 is bounded by the SV span
                ' instead of the SV limits.
                SetSV("1708", "5")
                DataGridView_STP6.Rows(4).Cells(3).Value = "5：(偏差上限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then

                SetSV("1708", "6")
                DataGridView_STP6.Rows(4).Cells(3).Value = "6：(偏差下限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then

                ' Code 7 covers both sides of the deviation, yet AL1 is still a single value with
                ' the same 0-to-span range.
                SetSV("1708", "7")
                DataGridView_STP6.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then

                SetSV("1708", "8")
                DataGridView_STP6.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then

                SetSV("1708", "9")
                DataGridView_STP6.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"

            ElseIf DataGridView_STP6.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then

                ' Code 10 is sent as the two-character string "10", and the AL1 chain compares
                ' 1708 with "10" to match it.
                SetSV("1708", "10")
                DataGridView_STP6.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' AL1
            '-----------------------------------
            If getPV("1708") = "0" Then

                ' Modes 0 to 4 treat AL1 as an absolute value, from the SV lower limit up to 50
                ' above the SV upper limit. With 0406 = 0 and 0408 = 400 that is 0 to 450.
                max_MV = getPVdecimal("0408") + 50
                ' 0406 and 0408 are each read through a separate getPVdecimal call, so this branch
                ' adds two controller reads before the entry is even looked at.
                min_MV = getPVdecimal("0406")

                ' A blank or non-numeric AL1 entry skips the write silently, even though the mode
                ' above may already have been changed.
                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    ' One decimal is kept, so 45.67 becomes 45.6. A small negative such as -0.05
                    ' truncates to 0 and then meets a lower bound of 0.
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    ' Both ends are inclusive. With limits 0 and 400, 450.0 is accepted and 450.1
                    ' is rejected. VB's And evaluates both comparisons, and each is a plain Single
                    ' test.
                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        ' Sent in tenths like SV, so 450.0 goes out as 4500.
                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        ' The value shown comes back from 170A, so a controller that clamps or
                        ' keeps its old value shows its own figure here.
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        ' Reached with a numeric AL1 outside the mode's range. The entry stays in
                        ' column 4 for the next click.
                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("1708") = "1" Then

                ' Every ElseIf in this chain calls getPV("1708") again, so mode 1 costs two mode
                ' reads and mode 10 costs eleven before its branch is entered.
                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    ' The truncation line is repeated in every branch, so a change to the rounding
                    ' rule has to be copied to all eleven.
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

                '-----------------------------------

            ElseIf getPV("1708") = "2" Then

                ' Branches 0 to 4 each repeat the same two bound lines. A change to the absolute
                ' AL1 range must be made in all five to keep the modes consistent.
                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("1708") = "3" Then

                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

                '-----------------------------------

            ElseIf getPV("1708") = "4" Then

                ' Mode 4 is the last of the absolute group, and the next branch switches to
                ' deviation bounds.
                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

                '-----------------------------------

            ElseIf getPV("1708") = "5" Then

                ' Modes 5 to 10 treat AL1 as a deviation, from 0 up to the full SV span. With
                ' limits 0 and 400 that is 0 to 400. A stored mode outside 0 to 10 leaves AL1
                ' unwritten and shows no message.
                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                ' Deviation AL1 is held at or above 0 here. The lower bound is fixed at 0 rather
                ' than read from the controller.
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("1708") = "6" Then

                ' Branches 5 to 10 repeat this span formula. With 0406 = 50 and 0408 = 250 the
                ' range is 0 to 200.
                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("1708") = "7" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

                '-----------------------------------

            ElseIf getPV("1708") = "8" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

                '-----------------------------------

            ElseIf getPV("1708") = "9" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

                '-----------------------------------

            ElseIf getPV("1708") = "10" Then

                ' Last branch of the chain. A 1708 value other than "0" to "10" falls through to
                ' the empty Else.
                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(5).Cells(4).Value) = True Then
                    Dim STP6_getAL1 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(5).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL1 And STP6_getAL1 <= max_MV Then

                        SetSV("170A", CStr(STP6_getAL1 * 10))
                        DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")

                    Else

                        If DataGridView_STP6.Rows(5).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL1］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            Else

            End If

            '-----------------------------------
            ' A1HY
            '-----------------------------------
            max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
            ' max_PV above is computed, with two controller reads, even when the A1HY cell is
            ' blank, because the bound is set before the IsNumeric test.
            min_PV = 0

            ' Hysteresis may run from 0 to half the SV span whatever the alarm mode. Limits 0 and
            ' 400 give 0 to 200.
            If IsNumeric(DataGridView_STP6.Rows(6).Cells(4).Value) = True Then
                ' Truncated to tenths, so 20.19 becomes 20.1 and is stored as 201.
                Dim STP6_getA1HY As Single = CType((Math.Truncate(DataGridView_STP6.Rows(6).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                ' With limits 0 and 400, 200.0 passes and 200.1 is rejected. An odd span such as 0
                ' to 301 gives a bound of 150.5.
                If min_PV <= STP6_getA1HY And STP6_getA1HY <= max_PV Then

                    ' Written in tenths and read back below through getPVdecimal.
                    SetSV("170C", CStr(STP6_getA1HY * 10))
                    DataGridView_STP6.Rows(6).Cells(3).Value = getPVdecimal("170C")

                Else

                    If DataGridView_STP6.Rows(6).Cells(4).Value = "" Then
                    Else

                        ' Like the other range messages, this one does not stop the rows after it.
                        ' Closing the box continues with HOLD1.
                        MsgBox("ステップ6［A1HY］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            End If

            '-----------------------------------
            ' HOLD1
            '-----------------------------------
            If DataGridView_STP6.Rows(7).Cells(4).Value = "ON：自己保持あり" Then

                ' ON sends 1 and OFF sends 0, and any other text writes nothing. The display and
                ' output rows that follow, and their second set further down, use the same 1/0
                ' coding.
                SetSV("170E", "1")
                ' Column 3 echoes the selected text, and 170E is not read back.
                DataGridView_STP6.Rows(7).Cells(3).Value = "ON：自己保持あり"

            ElseIf DataGridView_STP6.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then

                ' OFF sends "0". A cell left empty or holding other text leaves 170E as it was.
                SetSV("170E", "0")
                DataGridView_STP6.Rows(7).Cells(3).Value = "OFF：自己保持なし"

            Else

            End If

            '-----------------------------------
            ' DWON_ICON1
            '-----------------------------------
            If DataGridView_STP6.Rows(8).Cells(4).Value = "ON：警報表示する" Then

                ' The alarm display flag goes to 1710, two above 170E, following the
                ' row-to-register rule.
                SetSV("1710", "1")
                ' Shown text is the selected item, and 1710 is not read back.
                DataGridView_STP6.Rows(8).Cells(3).Value = "ON：警報表示する"

            ElseIf DataGridView_STP6.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then

                SetSV("1710", "0")
                DataGridView_STP6.Rows(8).Cells(3).Value = "OFF：警報表示しない"

            Else

            End If

            '-----------------------------------
            ' DOUT1
            '-----------------------------------
            If DataGridView_STP6.Rows(9).Cells(4).Value = "ON：出力する" Then

                ' Output flag for the first alarm, in 1712. These flag rows have no run-state gate
                ' and no range check.
                SetSV("1712", "1")
                DataGridView_STP6.Rows(9).Cells(3).Value = "ON：出力する"

            ElseIf DataGridView_STP6.Rows(9).Cells(4).Value = "OFF：出力しない" Then

                ' OFF sends "0" to 1712, and column 3 then reads the OFF text.
                SetSV("1712", "0")
                DataGridView_STP6.Rows(9).Cells(3).Value = "OFF：出力しない"

            Else

            End If

            '-----------------------------------
            ' AMODE2
            '-----------------------------------
            If DataGridView_STP6.Rows(10).Cells(4).Value = "0：(出力なし)" Then

                ' Must be written before TS1L and TS1H, which read 1714 back to choose their
                ' ranges. Codes run from 0 to 4.
                SetSV("1714", "0")
                ' Column 3 takes the chosen text. 1714 is read back only by the TS1 rows that
                ' follow, not for display.
                DataGridView_STP6.Rows(10).Cells(3).Value = "0：(出力なし)"

            ElseIf DataGridView_STP6.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then

                ' Codes 1 and 2 fall in the absolute group for TS1L and TS1H, and code 0 is
                ' grouped with them.
                SetSV("1714", "1")
                DataGridView_STP6.Rows(10).Cells(3).Value = "1：(絶対値出力)"

            ElseIf DataGridView_STP6.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then

                SetSV("1714", "2")
                DataGridView_STP6.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"

            ElseIf DataGridView_STP6.Rows(10).Cells(4).Value = "3：(偏差出力)" Then

                ' Codes 3 and 4 switch TS1L and TS1H to deviation bounds of 0 to half the span.
                SetSV("1714", "3")
                DataGridView_STP6.Rows(10).Cells(3).Value = "3：(偏差出力)"

            ElseIf DataGridView_STP6.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then

                SetSV("1714", "4")
                DataGridView_STP6.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' TS1L
            '-----------------------------------
            If getPV("1714") = "0" Then

                ' Output modes 0 to 2 treat TS1L as an absolute value, from the SV lower limit up
                ' to 3 below the upper limit. With limits 0 and 400 that is 0 to 397. TS1H mirrors
                ' this (3 to 400), so each end of the span leaves a margin of 3.
                max_PV = getPVdecimal("0408") - 3
                ' With 0406 = 20 and 0408 = 300, TS1L may be 20 to 297.
                min_PV = getPVdecimal("0406")

                ' A non-numeric or blank TS1L is skipped without a message.
                If IsNumeric(DataGridView_STP6.Rows(11).Cells(4).Value) = True Then
                    ' Tenths are kept, so 296.99 becomes 296.9, inside the 297 limit of the
                    ' example above.
                    Dim STP6_getTS1L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(11).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    ' Unlike the alarm rows, the Else branch here has no blank test and goes
                    ' straight to the message.
                    If min_PV <= STP6_getTS1L And STP6_getTS1L <= max_PV Then

                        ' Sent as tenths, so 296.9 goes out as 2969.
                        SetSV("1716", CStr(STP6_getTS1L * 10))
                        ' Column 3 shows 1716 as the controller reports it.
                        DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716")

                    Else

                        ' The value stays in column 4, so every later click repeats the message
                        ' until it is corrected.
                        MsgBox("ステップ6［TS1L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "1" Then

                ' Modes 0, 1 and 2 repeat the same bound lines, and all three must change
                ' together.
                max_PV = getPVdecimal("0408") - 3
                min_PV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(11).Cells(4).Value) = True Then
                    Dim STP6_getTS1L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(11).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1L And STP6_getTS1L <= max_PV Then

                        SetSV("1716", CStr(STP6_getTS1L * 10))
                        DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716")

                    Else

                        MsgBox("ステップ6［TS1L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "2" Then

                max_PV = getPVdecimal("0408") - 3
                min_PV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(11).Cells(4).Value) = True Then
                    Dim STP6_getTS1L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(11).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1L And STP6_getTS1L <= max_PV Then

                        SetSV("1716", CStr(STP6_getTS1L * 10))
                        DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716")

                    Else

                        MsgBox("ステップ6［TS1L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "3" Then

                ' Modes 3 and 4 treat TS1L as a deviation from 0 to half the span, which is 0 to
                ' 200 for limits 0 and 400. A stored mode outside 0 to 4 leaves TS1L unwritten.
                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                ' Deviation TS1L has a floor of 0 whatever 0406 holds.
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(11).Cells(4).Value) = True Then
                    Dim STP6_getTS1L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(11).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1L And STP6_getTS1L <= max_PV Then

                        SetSV("1716", CStr(STP6_getTS1L * 10))
                        DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716")

                    Else

                        MsgBox("ステップ6［TS1L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "4" Then

                ' Mode 4 repeats the mode 3 bound exactly.
                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(11).Cells(4).Value) = True Then
                    Dim STP6_getTS1L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(11).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1L And STP6_getTS1L <= max_PV Then

                        SetSV("1716", CStr(STP6_getTS1L * 10))
                        DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716")

                    Else

                        MsgBox("ステップ6［TS1L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' TS1H
            '-----------------------------------
            If getPV("1714") = "0" Then

                ' Mirrors TS1L. Modes 0 to 2 allow from 3 above the lower limit up to the upper
                ' limit, for example 3 to 400.
                max_PV = getPVdecimal("0408")
                ' With 0406 = 20 and 0408 = 300, TS1H may be 23 to 300. TS1H is checked only
                ' against these limits, separately from the TS1L just written.
                min_PV = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP6.Rows(12).Cells(4).Value) = True Then
                    ' Same tenths truncation as TS1L, so 22.99 becomes 22.9 and is then rejected
                    ' against 23.
                    Dim STP6_getTS1H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(12).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1H And STP6_getTS1H <= max_PV Then

                        ' Written to 1718, two above TS1L's 1716.
                        SetSV("1718", CStr(STP6_getTS1H * 10))
                        DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718")

                    Else

                        MsgBox("ステップ6［TS1H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "1" Then

                max_PV = getPVdecimal("0408")
                min_PV = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP6.Rows(12).Cells(4).Value) = True Then
                    Dim STP6_getTS1H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(12).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1H And STP6_getTS1H <= max_PV Then

                        SetSV("1718", CStr(STP6_getTS1H * 10))
                        DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718")

                    Else

                        MsgBox("ステップ6［TS1H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "2" Then

                max_PV = getPVdecimal("0408")
                min_PV = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP6.Rows(12).Cells(4).Value) = True Then
                    Dim STP6_getTS1H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(12).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1H And STP6_getTS1H <= max_PV Then

                        SetSV("1718", CStr(STP6_getTS1H * 10))
                        DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718")

                    Else

                        MsgBox("ステップ6［TS1H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "3" Then

                ' In modes 3 and 4, TS1H shares TS1L's 0-to-half-span range, so both ends accept
                ' the same values.
                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(12).Cells(4).Value) = True Then
                    Dim STP6_getTS1H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(12).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1H And STP6_getTS1H <= max_PV Then

                        SetSV("1718", CStr(STP6_getTS1H * 10))
                        DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718")

                    Else

                        MsgBox("ステップ6［TS1H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1714") = "4" Then

                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(12).Cells(4).Value) = True Then
                    Dim STP6_getTS1H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(12).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS1H And STP6_getTS1H <= max_PV Then

                        SetSV("1718", CStr(STP6_getTS1H * 10))
                        DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718")

                    Else

                        MsgBox("ステップ6［TS1H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' T1HY
            '-----------------------------------
            max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
            ' The bound is recomputed from fresh 0406 and 0408 reads, overwriting whatever TS1H
            ' left in max_PV and min_PV.
            min_PV = 0

            ' Uses the same 0-to-half-span bound as A1HY regardless of output mode.
            If IsNumeric(DataGridView_STP6.Rows(13).Cells(4).Value) = True Then
                ' 34.56 becomes 34.5 and is sent as 345.
                Dim STP6_getT1HY As Single = CType((Math.Truncate(DataGridView_STP6.Rows(13).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                ' Inclusive on both ends, so 0 is a valid hysteresis.
                If min_PV <= STP6_getT1HY And STP6_getT1HY <= max_PV Then

                    SetSV("171A", CStr(STP6_getT1HY * 10))
                    DataGridView_STP6.Rows(13).Cells(3).Value = getPVdecimal("171A")

                Else

                    ' No blank test here. The message follows any numeric value outside 0 to half
                    ' the span.
                    MsgBox("ステップ6［T1HY］設定範囲外です。正しい値を入力してください。")

                End If

            End If
            '-----------------------------------

            '-----------------------------------
            ' AMODE3
            '-----------------------------------
            If DataGridView_STP6.Rows(14).Cells(4).Value = "0：(警報なし)" Then

                ' Second alarm mode, with the same codes and texts as AMODE1, stored in 171C. It
                ' must stay ahead of AL2, which reads 171C back to pick its range.
                SetSV("171C", "0")
                ' The eleven text and code pairs are the same as AMODE1's, so editing one list
                ' means editing both chains.
                DataGridView_STP6.Rows(14).Cells(3).Value = "0：(警報なし)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then

                SetSV("171C", "1")
                DataGridView_STP6.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then

                SetSV("171C", "2")
                DataGridView_STP6.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then

                SetSV("171C", "3")
                DataGridView_STP6.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then

                SetSV("171C", "4")
                DataGridView_STP6.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then

                ' Code 5 starts the deviation group for AL2 as it does for AL1.
                SetSV("171C", "5")
                DataGridView_STP6.Rows(14).Cells(3).Value = "5：(偏差上限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then

                SetSV("171C", "6")
                DataGridView_STP6.Rows(14).Cells(3).Value = "6：(偏差下限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then

                SetSV("171C", "7")
                DataGridView_STP6.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then

                SetSV("171C", "8")
                DataGridView_STP6.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then

                SetSV("171C", "9")
                DataGridView_STP6.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"

            ElseIf DataGridView_STP6.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then

                ' Code 10 is matched later in the AL2 chain by comparing 171C with "10".
                SetSV("171C", "10")
                DataGridView_STP6.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' AL2
            '-----------------------------------
            If getPV("171C") = "0" Then

                ' Same bounds as AL1. Modes 0 to 4 allow from the lower limit up to 50 above the
                ' upper limit, and modes 5 to 10 allow 0 to the full span.
                max_MV = getPVdecimal("0408") + 50
                ' As in AL1, two separate getPVdecimal calls fetch the limits for this branch.
                min_MV = getPVdecimal("0406")

                ' A blank or non-numeric AL2 skips the write silently.
                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    ' One decimal is kept, so 120.09 becomes 120.0 and is sent as 1200.
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    ' With limits 0 and 400, AL2 in modes 0 to 4 accepts 0 to 450 inclusive.
                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        ' The value shown is read from 171E, the register just written.
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "1" Then

                ' Each ElseIf re-reads 171C, just as the AL1 chain re-reads 1708.
                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "2" Then

                ' Branches 0 to 4 of AL2 repeat the absolute formula. Keep them consistent with
                ' each other and with AL1.
                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "3" Then

                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "4" Then

                max_MV = getPVdecimal("0408") + 50
                min_MV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "5" Then

                ' The deviation range runs from 0 to the span. With 0406 = 50 and 0408 = 250 that
                ' is 0 to 200.
                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "6" Then

                ' Deviation branches 5 to 10 repeat the span formula, mirroring AL1's.
                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "7" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "8" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "9" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            ElseIf getPV("171C") = "10" Then

                max_MV = getPVdecimal("0408") - (getPVdecimal("0406"))
                ' A 171C value outside 0 to 10 matches none of these branches, and AL2 is left
                ' unwritten without a message.
                min_MV = 0

                If IsNumeric(DataGridView_STP6.Rows(15).Cells(4).Value) = True Then
                    Dim STP6_getAL2 As Single = CType((Math.Truncate(DataGridView_STP6.Rows(15).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_MV <= STP6_getAL2 And STP6_getAL2 <= max_MV Then

                        SetSV("171E", CStr(STP6_getAL2 * 10))
                        DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")

                    Else

                        If DataGridView_STP6.Rows(15).Cells(4).Value = "" Then
                        Else

                            MsgBox("ステップ6［AL2］設定範囲外です。正しい値を入力してください。")

                        End If

                    End If

                End If

            Else

            End If

            '-----------------------------------
            ' A2HY
            '-----------------------------------
            max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
            ' Computed before the input check, so the two limit reads happen even when A2HY is
            ' blank.
            min_PV = 0

            ' Same bound as A1HY: 0 to half the SV span.
            If IsNumeric(DataGridView_STP6.Rows(16).Cells(4).Value) = True Then
                ' 8.25 becomes 8.2 and is sent as 82.
                Dim STP6_getA2HY As Single = CType((Math.Truncate(DataGridView_STP6.Rows(16).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                If min_PV <= STP6_getA2HY And STP6_getA2HY <= max_PV Then

                    ' Written to 1720, the register after 171E.
                    SetSV("1720", CStr(STP6_getA2HY * 10))
                    DataGridView_STP6.Rows(16).Cells(3).Value = getPVdecimal("1720")

                Else

                    If DataGridView_STP6.Rows(16).Cells(4).Value = "" Then
                    Else

                        ' An out-of-range A2HY is reported and kept in column 4.
                        MsgBox("ステップ6［A2HY］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            End If

            '-----------------------------------
            ' HOLD2
            '-----------------------------------

            If DataGridView_STP6.Rows(17).Cells(4).Value = "ON：自己保持あり" Then

                ' Same ON/OFF texts and codes as HOLD1, sent to 1722.
                SetSV("1722", "1")
                DataGridView_STP6.Rows(17).Cells(3).Value = "ON：自己保持あり"

            ElseIf DataGridView_STP6.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then

                SetSV("1722", "0")
                DataGridView_STP6.Rows(17).Cells(3).Value = "OFF：自己保持なし"

            Else

            End If

            '-----------------------------------
            ' DWON_ICON2
            '-----------------------------------
            If DataGridView_STP6.Rows(18).Cells(4).Value = "ON：警報表示する" Then

                ' Display flag for the second alarm, in 1724.
                SetSV("1724", "1")
                DataGridView_STP6.Rows(18).Cells(3).Value = "ON：警報表示する"

            ElseIf DataGridView_STP6.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then

                SetSV("1724", "0")
                DataGridView_STP6.Rows(18).Cells(3).Value = "OFF：警報表示しない"

            Else

            End If

            '-----------------------------------
            ' DOUT2
            '-----------------------------------
            If DataGridView_STP6.Rows(19).Cells(4).Value = "ON：出力する" Then

                ' Output flag for the second alarm, in 1726. Like DOUT1, it is written whether or
                ' not the unit is running.
                SetSV("1726", "1")
                DataGridView_STP6.Rows(19).Cells(3).Value = "ON：出力する"

            ElseIf DataGridView_STP6.Rows(19).Cells(4).Value = "OFF：出力しない" Then

                SetSV("1726", "0")
                DataGridView_STP6.Rows(19).Cells(3).Value = "OFF：出力しない"

            Else

            End If

            '-----------------------------------
            ' AMODE4
            '-----------------------------------
            If DataGridView_STP6.Rows(20).Cells(4).Value = "0：(出力なし)" Then

                ' Output mode for TS2L and TS2H, stored in 1728 and read back by them, so it must
                ' be written before them.
                SetSV("1728", "0")
                ' Column 3 takes the chosen text. 1728 is read back only by the TS2 rows below.
                DataGridView_STP6.Rows(20).Cells(3).Value = "0：(出力なし)"

            ElseIf DataGridView_STP6.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then

                SetSV("1728", "1")
                DataGridView_STP6.Rows(20).Cells(3).Value = "1：(絶対値出力)"

            ElseIf DataGridView_STP6.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then

                SetSV("1728", "2")
                DataGridView_STP6.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"

            ElseIf DataGridView_STP6.Rows(20).Cells(4).Value = "3：(偏差出力)" Then

                SetSV("1728", "3")
                DataGridView_STP6.Rows(20).Cells(3).Value = "3：(偏差出力)"

            ElseIf DataGridView_STP6.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then

                SetSV("1728", "4")
                DataGridView_STP6.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"

            Else

            End If

            '-----------------------------------
            ' TS2L
            '-----------------------------------
            If getPV("1728") = "0" Then

                ' TS2L and TS2H use the same mode-dependent bounds as TS1L and TS1H, with 1728 in
                ' place of 1714.
                max_PV = getPVdecimal("0408") - 3
                ' With 0406 = 20 and 0408 = 300, TS2L may be 20 to 297 in modes 0 to 2.
                min_PV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(21).Cells(4).Value) = True Then
                    Dim STP6_getTS2L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(21).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2L And STP6_getTS2L <= max_PV Then

                        ' Sent in tenths to 172A.
                        SetSV("172A", CStr(STP6_getTS2L * 10))
                        DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A")

                    Else

                        ' No blank test, so any numeric value outside the range draws the message.
                        MsgBox("ステップ6［TS2L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "1" Then

                ' Modes 0 to 2 repeat these lines. Change them together and in step with TS1L.
                max_PV = getPVdecimal("0408") - 3
                min_PV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(21).Cells(4).Value) = True Then
                    Dim STP6_getTS2L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(21).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2L And STP6_getTS2L <= max_PV Then

                        SetSV("172A", CStr(STP6_getTS2L * 10))
                        DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A")

                    Else

                        MsgBox("ステップ6［TS2L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "2" Then

                max_PV = getPVdecimal("0408") - 3
                min_PV = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP6.Rows(21).Cells(4).Value) = True Then
                    Dim STP6_getTS2L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(21).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2L And STP6_getTS2L <= max_PV Then

                        SetSV("172A", CStr(STP6_getTS2L * 10))
                        DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A")

                    Else

                        MsgBox("ステップ6［TS2L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "3" Then

                ' Modes 3 and 4 bound TS2L to 0 through half the span, which is 0 to 140 for
                ' limits 20 and 300.
                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(21).Cells(4).Value) = True Then
                    Dim STP6_getTS2L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(21).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2L And STP6_getTS2L <= max_PV Then

                        SetSV("172A", CStr(STP6_getTS2L * 10))
                        DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A")

                    Else

                        MsgBox("ステップ6［TS2L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "4" Then

                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(21).Cells(4).Value) = True Then
                    Dim STP6_getTS2L As Single = CType((Math.Truncate(DataGridView_STP6.Rows(21).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2L And STP6_getTS2L <= max_PV Then

                        SetSV("172A", CStr(STP6_getTS2L * 10))
                        DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A")

                    Else

                        MsgBox("ステップ6［TS2L］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' TS2H
            '-----------------------------------
            If getPV("1728") = "0" Then

                ' Modes 0 to 2 allow TS2H from 3 above the lower limit up to the upper limit,
                ' which is 23 to 300 for limits 20 and 300.
                max_PV = getPVdecimal("0408")
                min_PV = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP6.Rows(22).Cells(4).Value) = True Then
                    Dim STP6_getTS2H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(22).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2H And STP6_getTS2H <= max_PV Then

                        SetSV("172C", CStr(STP6_getTS2H * 10))
                        DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C")

                    Else

                        MsgBox("ステップ6［TS2H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "1" Then

                ' Same bound lines as mode 0. Keep all three absolute branches and TS1H's
                ' matching.
                max_PV = getPVdecimal("0408")
                min_PV = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP6.Rows(22).Cells(4).Value) = True Then
                    Dim STP6_getTS2H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(22).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2H And STP6_getTS2H <= max_PV Then

                        SetSV("172C", CStr(STP6_getTS2H * 10))
                        DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C")

                    Else

                        MsgBox("ステップ6［TS2H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "2" Then

                max_PV = getPVdecimal("0408")
                min_PV = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP6.Rows(22).Cells(4).Value) = True Then
                    Dim STP6_getTS2H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(22).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2H And STP6_getTS2H <= max_PV Then

                        SetSV("172C", CStr(STP6_getTS2H * 10))
                        DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C")

                    Else

                        MsgBox("ステップ6［TS2H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "3" Then

                ' Deviation modes give TS2H the same 0-to-half-span range as TS2L.
                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(22).Cells(4).Value) = True Then
                    Dim STP6_getTS2H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(22).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2H And STP6_getTS2H <= max_PV Then

                        SetSV("172C", CStr(STP6_getTS2H * 10))
                        DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C")

                    Else

                        MsgBox("ステップ6［TS2H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            ElseIf getPV("1728") = "4" Then

                max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
                min_PV = 0

                If IsNumeric(DataGridView_STP6.Rows(22).Cells(4).Value) = True Then
                    Dim STP6_getTS2H As Single = CType((Math.Truncate(DataGridView_STP6.Rows(22).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                    If min_PV <= STP6_getTS2H And STP6_getTS2H <= max_PV Then

                        SetSV("172C", CStr(STP6_getTS2H * 10))
                        DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C")

                    Else

                        ' Last TS2H branch. A 1728 value outside 0 to 4 leaves TS2H unwritten.
                        MsgBox("ステップ6［TS2H］設定範囲外です。正しい値を入力してください。")

                    End If

                End If

            Else

            End If
            '-----------------------------------

            '-----------------------------------
            ' T2HY
            '-----------------------------------
            max_PV = (getPVdecimal("0408") - (getPVdecimal("0406"))) / 2
            ' Fresh limit reads again, overwriting the TS2H bounds left in max_PV and min_PV.
            min_PV = 0

            ' Same 0-to-half-span bound as T1HY.
            If IsNumeric(DataGridView_STP6.Rows(23).Cells(4).Value) = True Then
                ' Truncated to tenths like the other hysteresis rows, so 12.34 becomes 12.3.
                Dim STP6_getT2HY As Single = CType((Math.Truncate(DataGridView_STP6.Rows(23).Cells(4).Value * 10) / 10), Single) '小数点第1位未満を切り捨て

                If min_PV <= STP6_getT2HY And STP6_getT2HY <= max_PV Then

                    ' Written to 172E, the last register of the step, since row 23 gives 1700 + 2
                    ' × 23 = 172E.
                    SetSV("172E", CStr(STP6_getT2HY * 10))
                    DataGridView_STP6.Rows(23).Cells(3).Value = getPVdecimal("172E")

                Else

                    ' Last check of the click. After this box closes the handler returns, and the
                    ' port-closed message below is not shown.
                    MsgBox("ステップ6［T2HY］設定範囲外です。正しい値を入力してください。")

                End If

            End If
            '-----------------------------------

        Else

            ' Shown only when the port is closed. No setting is read or written and the timer is
            ' left untouched.
            MsgBox("USB通信ポート接続されていません。")

        End If

    End Sub


End Class
