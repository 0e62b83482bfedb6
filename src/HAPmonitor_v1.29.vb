' Writes the step-7 settings typed into DataGridView_STP7 to the controller reached through
' SerialPort1, with one grid row per setting key. Column 4 of each row holds the requested value,
' and column 3 shows the current setting. After each write, column 3 is refreshed from getPV or
' getPVdecimal for numeric rows, or from the fixed label for list rows. Numeric rows are truncated
' and then checked against bounds that are read live from the controller (keys 0406, 0408, 040A,
' 040C) or derived from them. They are sent either as whole numbers or multiplied by 10. Each
' alarm-type or output-type row is written and read back before the value rows whose ranges depend
' on it, and the first three rows are accepted only while getPV("500A") compares equal to 0.
Partial Public Class HAPmonitor_v1
    Inherits Form

    ''' <summary>
    ''' Every section runs in a fixed order from row 0 down to row 23, with no early exit. A
    ''' rejected, blank or unmatched row only skips its own write, and the rows after it are still
    ''' processed.
    ''' </summary>
    Private Sub Button_write_STP7_Click(sender As Object, e As EventArgs) Handles Button_write_STP7.Click
        ' Nothing is read or written unless the port is open. Otherwise the only effect is the
        ' message in the final Else branch, and the timer is left as it was.
        If SerialPort1.IsOpen = True Then
            ' Timer_getTemp is switched off before the first read or write to the controller. No
            ' path through this branch switches it on again.
            Timer_getTemp.Enabled = False

            ' These locals are reused across sections. For rows 0 to 3, STP7_TCMP1 holds the
            ' truncated input. From row 5 on, STP7_TCMP1 is the upper bound, STP7_TCMP2 the lower
            ' bound and STP7_LB the truncated input. All three are Single, so bounds and inputs
            ' are compared in single precision.
            Dim STP7_TCMP1, STP7_TCMP2, STP7_LB As Single

            ' Row 0 is written only while 500A compares equal to 0. Rows 1 and 2 repeat the same
            ' getPV call rather than reuse this result, so each of the three rows acts on the
            ' status as read at its own moment.
            If getPV("500A") = 0 Then
                ' A blank or non-numeric cell fails IsNumeric, and the row is left alone with no
                ' message and no write. Numeric text is parsed by VB late binding, so the decimal
                ' separator follows the current culture.
                If IsNumeric(DataGridView_STP7.Rows(0).Cells(4).Value) = True Then
                    ' Multiplying and dividing by 1 around Math.Truncate drops the fraction toward
                    ' zero: 12.9 becomes 12, and -0.5 becomes 0, which then passes the lower bound
                    ' of 0 below.
                    STP7_TCMP1 = Math.Truncate(DataGridView_STP7.Rows(0).Cells(4).Value * 1) / 1
                    ' Whole numbers 0 through 5999 inclusive are accepted and sent unscaled.
                    ' Entering 6000 or -1 leads to the range-error branch instead.
                    If 0 <= STP7_TCMP1 And STP7_TCMP1 <= 5999 Then
                        SetSV("1800", STP7_TCMP1)
                        ' Column 3 takes what getPV returns for 1800 after the write, not the
                        ' typed text. If the controller adjusts or ignores the value, the grid
                        ' shows that.
                        DataGridView_STP7.Rows(0).Cells(3).Value = getPV("1800")
                    Else
                        ' This point is reached only for numeric text outside 0..5999, because a
                        ' blank cell has already failed IsNumeric. The message says the step-7 PtM
                        ' value is out of range.
                        If DataGridView_STP7.Rows(0).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［PtM］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                ElseIf IsNumeric(DataGridView_STP7.Rows(0).Cells(4).Value) = False Then
                End If
            Else
                ' While 500A is non-zero, any non-empty entry in row 0 is refused with a message
                ' that step time can be changed only while operation is stopped. The input cell is
                ' then cleared, so the next click finds it blank and stays silent.
                If getPV("500A") <> 0 And DataGridView_STP7.Rows(0).Cells(4).Value <> "" Then
                    MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP7.Rows(0).Cells(4).Value = ""
                End If
            End If

            ' Row 1 is gated on 500A the same way as row 0, with a separate getPV call.
            If getPV("500A") = 0 Then
                ' The cell text must match one of the four labels exactly. The digit before the
                ' full-width colon is the code string sent to 1802, and the label itself is copied
                ' to column 3 without a read-back. Any other text, including a blank cell, writes
                ' nothing.
                If DataGridView_STP7.Rows(1).Cells(4).Value = "0：熱風運転" Then
                    SetSV("1802", "0")  '0：熱風運転
                    DataGridView_STP7.Rows(1).Cells(3).Value = "0：熱風運転"
                ElseIf DataGridView_STP7.Rows(1).Cells(4).Value = "1：送風運転" Then
                    SetSV("1802", "1")  '1：送風運転
                    DataGridView_STP7.Rows(1).Cells(3).Value = "1：送風運転"
                ElseIf DataGridView_STP7.Rows(1).Cells(4).Value = "2：停止" Then
                    SetSV("1802", "2")  '2：停止
                    DataGridView_STP7.Rows(1).Cells(3).Value = "2：停止"
                ElseIf DataGridView_STP7.Rows(1).Cells(4).Value = "3：プログラム終了" Then
                    SetSV("1802", "3")  '3：プログラム終了
                    DataGridView_STP7.Rows(1).Cells(3).Value = "3：プログラム終了"
                End If
            Else
                ' While running, a non-empty operation-state entry is refused with its own message
                ' and then cleared, the same pattern as rows 0 and 2.
                If getPV("500A") <> 0 And DataGridView_STP7.Rows(1).Cells(4).Value <> "" Then
                    MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP7.Rows(1).Cells(4).Value = ""
                End If
            End If

            ' Row 2 is the third and last row gated on 500A. Rows 3 to 23 are written whatever the
            ' run status.
            If getPV("500A") = 0 Then

                ' Unlike rows 0 and 3, this row is truncated to tenths and sent scaled by 10, so
                ' fractional input matters here.
                If IsNumeric(DataGridView_STP7.Rows(2).Cells(4).Value) = True Then
                    ' Truncation keeps one decimal: 123.47 becomes Truncate(1234.7) = 1234,
                    ' divided by 10 gives 123.4. Negative input also truncates toward zero, so
                    ' -0.05 becomes 0.
                    STP7_TCMP1 = Math.Truncate(DataGridView_STP7.Rows(2).Cells(4).Value * 10) / 10
                    ' Both bounds are fetched inside the condition with getPVdecimal, which adds
                    ' two controller reads each time this row is checked. The range is inclusive
                    ' at both ends and follows whatever 0406 and 0408 report at that moment.
                    If getPVdecimal("0406") <= STP7_TCMP1 And STP7_TCMP1 <= getPVdecimal("0408") Then
                        ' Sent in tenths: 123.4 goes out as 1234. This is the counterpart of
                        ' reading it back with getPVdecimal on the next line.
                        SetSV("1804", STP7_TCMP1 * 10)
                        ' Column 3 is filled from getPVdecimal for 1804, the same reader used for
                        ' the bounds, so it shows the one-decimal form of what the controller
                        ' holds.
                        DataGridView_STP7.Rows(2).Cells(3).Value = getPVdecimal("1804")
                    Else
                        If DataGridView_STP7.Rows(2).Cells(4).Value = "" Then
                            'nop
                        Else
                            ' Reached only for numeric input outside the 0406..0408 range, because
                            ' a blank cell has already failed IsNumeric.
                            MsgBox("ステップ7［SV］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                ElseIf IsNumeric(DataGridView_STP7.Rows(2).Cells(4).Value) = False Then
                End If
            Else
                If getPV("500A") <> 0 And DataGridView_STP7.Rows(2).Cells(4).Value <> "" Then
                    MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP7.Rows(2).Cells(4).Value = ""
                End If
            End If

            ' Row 3 has no run-status gate, so it is sent whether or not 500A is zero. As in row
            ' 0, the value is cut to a whole number, so 45.8 becomes 45.
            If IsNumeric(DataGridView_STP7.Rows(3).Cells(4).Value) = True Then
                STP7_TCMP1 = Math.Truncate(DataGridView_STP7.Rows(3).Cells(4).Value * 1) / 1
                ' Bounds for row 3 come from getPV (not getPVdecimal) for 040A and 040C,
                ' inclusive, compared against the whole-number value. The two reads happen on
                ' every click that reaches this line.
                If getPV("040A") <= STP7_TCMP1 And STP7_TCMP1 <= getPV("040C") Then
                    ' The value is sent as typed, in whole Hz. The value shown in column 3 comes
                    ' from 1806 through getPV.
                    SetSV("1806", STP7_TCMP1)
                    DataGridView_STP7.Rows(3).Cells(3).Value = getPV("1806")
                Else
                    If DataGridView_STP7.Rows(3).Cells(4).Value = "" Then
                        'nop
                    Else
                        MsgBox("ステップ7［Fr］設定範囲外です。正しい値を入力してください。")
                    End If

                End If
            End If

            ' Row 4 picks the first alarm type from eleven labels whose leading numbers 0 to 10
            ' are written as strings to 1808. The label is copied to column 3 as is. Text matching
            ' none of the labels, such as a blank cell, leaves 1808 unchanged on the controller.
            If DataGridView_STP7.Rows(4).Cells(4).Value = "0：(警報なし)" Then
                SetSV("1808", "0")  '0：(警報なし)
                DataGridView_STP7.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("1808", "1")  '1：(絶対値上限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("1808", "2")  '2：(絶対値下限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("1808", "3")  '3：(待機シーケンス付き絶対値上限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("1808", "4")  '4：(待機シーケンス付き絶対値下限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("1808", "5")  '5：(偏差上限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("1808", "6")  '6：(偏差下限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("1808", "7")  '7：(偏差上下限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("1808", "8")  '8：(待機シーケンス付き偏差上限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("1808", "9")  '9：(待機シーケンス付き偏差下限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"

            ElseIf DataGridView_STP7.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("1808", "10")  '10：(待機シーケンス付き偏差上下限警報)
                DataGridView_STP7.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' The branch is chosen from 1808 as read back after the write above, so a type changed
            ' in the same click already governs row 5's range. Codes 0 to 4 share one range rule
            ' and codes 5 to 10 another. If 1808 reads as none of these strings, row 5 is not
            ' written.
            If getPV("1808") = "0" Then
                ' For types 0 to 4 the range is [0406, 0408 + 50]. With 0406 at 0.0 and 0408 at
                ' 200.0, entries from 0.0 to 250.0 are accepted.
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    ' Truncation to tenths happens before the range test, so in that example
                    ' 250.09 becomes 250.0 and passes the upper bound, while 250.1 is refused.
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    ' Both ends are inclusive. The non-short-circuit And evaluates both
                    ' comparisons, which is harmless here because the bounds are already in
                    ' locals.
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        ' Stored as tenths under 180A, so 12.5 is sent as 125. Column 3 then shows
                        ' the read-back through getPVdecimal.
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        ' Reached only for numeric input outside the range chosen for the current
                        ' alarm type. Blank cells were already skipped by IsNumeric.
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "1" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "2" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "3" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "4" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "5" Then
                ' For types 5 to 10 the range becomes [0, 0408 - 0406]. With 0406 at 0.0 and 0408
                ' at 200.0, entries from 0.0 to 200.0 are accepted, and any negative entry is
                ' refused.
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "6" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "7" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "8" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "9" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("1808") = "10" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(5).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(5).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("180A", STP7_LB * 10)
                        DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
                    Else
                        If DataGridView_STP7.Rows(5).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            End If

            ' The hysteresis limit for row 6 does not depend on the alarm type. It is computed
            ' once from the current span.
            Dim STP7_A1HY As Single
            ' Half the span between 0408 and 0406: 200.0 and 0.0 give 100.0. If 0408 reads below
            ' 0406 the limit is negative, and every entry fails the 0 lower bound.
            STP7_A1HY = (getPVdecimal("0408") - getPVdecimal("0406")) / 2

            ' Row 6 is checked for any alarm type, including code 0, and is not gated by run
            ' status. A blank cell is skipped by IsNumeric.
            If IsNumeric(DataGridView_STP7.Rows(6).Cells(4).Value) = True Then
                STP7_LB = Math.Truncate(DataGridView_STP7.Rows(6).Cells(4).Value * 10) / 10
                If 0 <= STP7_LB And STP7_LB <= STP7_A1HY Then
                    ' Sent as tenths under 180C. For example, 2.5 becomes 25, and column 3 shows
                    ' the getPVdecimal read-back.
                    SetSV("180C", STP7_LB * 10)
                    DataGridView_STP7.Rows(6).Cells(3).Value = getPVdecimal("180C")
                Else
                    If DataGridView_STP7.Rows(6).Cells(4).Value = "" Then
                        'nop
                    Else
                        MsgBox("ステップ7［A1HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' Row 7 recognizes only its two ON/OFF labels: ON writes "1" to 180E and OFF writes
            ' "0". Any other text writes nothing, and column 3 gets the label rather than a
            ' read-back.
            If DataGridView_STP7.Rows(7).Cells(4).Value = "ON：自己保持あり" Then
                SetSV("180E", "1")  '1：(出力する)
                DataGridView_STP7.Rows(7).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP7.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("180E", "0")   '0：(出力しない)
                DataGridView_STP7.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            End If

            ' Row 8 uses the same two-label pattern, with ON writing "1" and OFF writing "0" to
            ' 1810.
            If DataGridView_STP7.Rows(8).Cells(4).Value = "ON：警報表示する" Then
                SetSV("1810", "1")  '1：(出力する)
                DataGridView_STP7.Rows(8).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP7.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1810", "0")   '0：(出力しない)
                DataGridView_STP7.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            End If

            ' Row 9 uses the same pattern for 1812. The labels differ from rows 7 and 8, so each
            ' row's combo text must match its own pair exactly.
            If DataGridView_STP7.Rows(9).Cells(4).Value = "ON：出力する" Then
                SetSV("1812", "1")  '1：(出力する)
                DataGridView_STP7.Rows(9).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP7.Rows(9).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1812", "0")   '0：(出力しない)
                DataGridView_STP7.Rows(9).Cells(3).Value = "OFF：出力しない"
            End If

            ' Row 10 maps five labels to codes 0 to 4 in 1814. It has to run before rows 11 and
            ' 12, because both choose their ranges from the value read back from 1814.
            If DataGridView_STP7.Rows(10).Cells(4).Value = "0：(出力なし)" Then
                SetSV("1814", "0")  '0：(出力なし)
                DataGridView_STP7.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP7.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1814", "1")   '1：(絶対値出力)
                DataGridView_STP7.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP7.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1814", "2")  '2：(待機シーケンス付き絶対値出力)
                DataGridView_STP7.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP7.Rows(10).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1814", "3")   '3：(偏差出力)
                DataGridView_STP7.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP7.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1814", "4")  '4：(待機シーケンス付き偏差出力)
                DataGridView_STP7.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' For output types 0 to 2, the row 11 value must lie in [0406, 0408 - 3], leaving at
            ' least 3 below the top. With 0.0 and 200.0 that allows 0.0 to 197.0.
            If getPV("1814") = "0" Then
                STP7_TCMP1 = getPVdecimal("0408") - 3
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(11).Cells(4).Value) = True Then
                    ' Truncated to tenths before checking, so 197.05 becomes 197.0 and is accepted
                    ' in that example.
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(11).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1816", STP7_LB * 10)
                        DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816")
                    Else
                        ' Unlike rows 0 to 6, row 11 has no blank-text branch. That makes no
                        ' difference, because blank text never passes IsNumeric, and every numeric
                        ' value out of range shows this message.
                        MsgBox("ステップ7［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "1" Then
                STP7_TCMP1 = getPVdecimal("0408") - 3
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(11).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(11).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1816", STP7_LB * 10)
                        DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816")
                    Else
                        MsgBox("ステップ7［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "2" Then
                STP7_TCMP1 = getPVdecimal("0408") - 3
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(11).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(11).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1816", STP7_LB * 10)
                        DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816")
                    Else
                        MsgBox("ステップ7［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "3" Then
                ' Output types 3 and 4 switch row 11 to [0, (0408 - 0406) / 2]. With 0.0 and 200.0
                ' that allows 0.0 to 100.0.
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(11).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(11).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1816", STP7_LB * 10)
                        DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816")
                    Else
                        MsgBox("ステップ7［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "4" Then
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(11).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(11).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1816", STP7_LB * 10)
                        DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816")
                    Else
                        MsgBox("ステップ7［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' Row 12 repeats the selection on 1814 with a mirrored range for types 0 to 2: [0406 +
            ' 3, 0408], which is 3.0 to 200.0 in the running example. Rows 11 and 12 are checked
            ' independently, so no comparison here keeps row 12 above row 11.
            If getPV("1814") = "0" Then
                STP7_TCMP1 = getPVdecimal("0408")
                STP7_TCMP2 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP7.Rows(12).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(12).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        ' Sent as tenths under 1818. If row 11 was accepted earlier in this click,
                        ' 1816 has already been written by the time this runs.
                        SetSV("1818", STP7_LB * 10)
                        DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818")
                    Else
                        MsgBox("ステップ7［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "1" Then
                STP7_TCMP1 = getPVdecimal("0408")
                STP7_TCMP2 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP7.Rows(12).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(12).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1818", STP7_LB * 10)
                        DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818")
                    Else
                        MsgBox("ステップ7［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "2" Then
                STP7_TCMP1 = getPVdecimal("0408")
                STP7_TCMP2 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP7.Rows(12).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(12).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1818", STP7_LB * 10)
                        DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818")
                    Else
                        MsgBox("ステップ7［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "3" Then
                ' For output types 3 and 4, row 12 uses the same half-span range as row 11, so
                ' both limits can be anywhere from 0 to half the span.
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(12).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(12).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1818", STP7_LB * 10)
                        DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818")
                    Else
                        MsgBox("ステップ7［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1814") = "4" Then
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(12).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(12).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("1818", STP7_LB * 10)
                        DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818")
                    Else
                        MsgBox("ステップ7［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            ' The limit for row 13 is again half the 0408 to 0406 span, independent of the output
            ' type chosen in row 10.
            Dim STP7_T1HY As Single
            STP7_T1HY = (getPVdecimal("0408") - getPVdecimal("0406")) / 2

            If IsNumeric(DataGridView_STP7.Rows(13).Cells(4).Value) = True Then
                STP7_LB = Math.Truncate(DataGridView_STP7.Rows(13).Cells(4).Value * 10) / 10
                ' Inclusive range from 0 to the half span, so 100.0 is accepted when the span is
                ' 200.0.
                If 0 <= STP7_LB And STP7_LB <= STP7_T1HY Then
                    SetSV("181A", STP7_LB * 10)
                    DataGridView_STP7.Rows(13).Cells(3).Value = getPVdecimal("181A")
                Else
                    ' Shown for any numeric row 13 entry outside 0 to the half span. A blank cell
                    ' never gets here.
                    MsgBox("ステップ7［T1HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            ' Row 14 chooses the second alarm type with the same eleven labels as row 4, written
            ' to 181C. It must come before row 15, whose range depends on the type read back from
            ' 181C.
            If DataGridView_STP7.Rows(14).Cells(4).Value = "0：(警報なし)" Then
                SetSV("181C", "0")  '0：(警報なし)
                DataGridView_STP7.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("181C", "1")  '1：(絶対値上限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("181C", "2")  '2：(絶対値下限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("181C", "3")  '3：(待機シーケンス付き絶対値上限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("181C", "4")  '4：(待機シーケンス付き絶対値下限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("181C", "5")  '5：(偏差上限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("181C", "6")  '6：(偏差下限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("181C", "7")  '7：(偏差上下限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("181C", "8")  '8：(待機シーケンス付き偏差上限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("181C", "9")  '9：(待機シーケンス付き偏差下限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP7.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("181C", "10")  '10：(待機シーケンス付き偏差上下限警報)
                DataGridView_STP7.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' Row 15 follows the same rules as row 5, with 181C selecting the range and 181E
            ' receiving the tenths value. Types 0 to 4 allow [0406, 0408 + 50].
            If getPV("181C") = "0" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    ' For example, with 0406 at 0.0 and 0408 at 200.0, an entry of 230.0 passes
                    ' and is sent as 2300.
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "1" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "2" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "3" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "4" Then
                STP7_TCMP1 = getPVdecimal("0408") + 50
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "5" Then
                ' Types 5 to 10 allow [0, 0408 - 0406] for row 15, the same deviation-style range
                ' used for row 5.
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "6" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "7" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "8" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "9" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If

            ElseIf getPV("181C") = "10" Then
                STP7_TCMP1 = getPVdecimal("0408") - getPVdecimal("0406")
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(15).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(15).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("181E", STP7_LB * 10)
                        DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
                    Else
                        If DataGridView_STP7.Rows(15).Cells(4).Value = "" Then
                            'nop
                        Else
                            MsgBox("ステップ7［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            End If

            ' The limit for row 16 is half the span, recomputed here rather than reusing
            ' STP7_A1HY. Both are read at different moments, so they can differ if the bounds
            ' change in between.
            Dim STP7_A2HY As Single
            STP7_A2HY = (getPVdecimal("0408") - getPVdecimal("0406")) / 2

            If IsNumeric(DataGridView_STP7.Rows(16).Cells(4).Value) = True Then
                STP7_LB = Math.Truncate(DataGridView_STP7.Rows(16).Cells(4).Value * 10) / 10
                ' Accepted from 0 up to the half span inclusive, then stored in tenths under 1820.
                If 0 <= STP7_LB And STP7_LB <= STP7_A2HY Then
                    SetSV("1820", STP7_LB * 10)
                    DataGridView_STP7.Rows(16).Cells(3).Value = getPVdecimal("1820")
                Else
                    If DataGridView_STP7.Rows(16).Cells(4).Value = "" Then
                        'nop
                    Else
                        MsgBox("ステップ7［A2HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' Row 17 is the second ON/OFF latch, with ON writing "1" and OFF writing "0" to 1822.
            If DataGridView_STP7.Rows(17).Cells(4).Value = "ON：自己保持あり" Then
                SetSV("1822", "1")  '1：(出力する)
                DataGridView_STP7.Rows(17).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP7.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("1822", "0")   '0：(出力しない)
                DataGridView_STP7.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            End If

            ' Row 18 sends the second alarm-display choice to 1824, using the same labels as row
            ' 8.
            If DataGridView_STP7.Rows(18).Cells(4).Value = "ON：警報表示する" Then
                SetSV("1824", "1")  '1：(出力する)
                DataGridView_STP7.Rows(18).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP7.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1824", "0")   '0：(出力しない)
                DataGridView_STP7.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            End If

            ' Row 19 sends the second output choice to 1826, using the same labels as row 9.
            If DataGridView_STP7.Rows(19).Cells(4).Value = "ON：出力する" Then
                SetSV("1826", "1")  '1：(出力する)
                DataGridView_STP7.Rows(19).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP7.Rows(19).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1826", "0")   '0：(出力しない)
                DataGridView_STP7.Rows(19).Cells(3).Value = "OFF：出力しない"
            End If

            ' Row 20 maps the same five output-type labels as row 10 into 1828. It precedes rows
            ' 21 and 22, whose ranges are chosen from 1828 as read back.
            If DataGridView_STP7.Rows(20).Cells(4).Value = "0：(出力なし)" Then
                SetSV("1828", "0")  '0：(出力なし)
                DataGridView_STP7.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP7.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1828", "1")   '1：(絶対値出力)
                DataGridView_STP7.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP7.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1828", "2")  '2：(待機シーケンス付き絶対値出力)
                DataGridView_STP7.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP7.Rows(20).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1828", "3")   '3：(偏差出力)
                DataGridView_STP7.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP7.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1828", "4")  '4：(待機シーケンス付き偏差出力)
                DataGridView_STP7.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' Row 21 follows the same rules as row 11, written to 182A. Types 0 to 2 allow [0406,
            ' 0408 - 3].
            If getPV("1828") = "0" Then
                STP7_TCMP1 = getPVdecimal("0408") - 3
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(21).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(21).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182A", STP7_LB * 10)
                        DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A")
                    Else
                        MsgBox("ステップ7［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "1" Then
                STP7_TCMP1 = getPVdecimal("0408") - 3
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(21).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(21).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182A", STP7_LB * 10)
                        DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A")
                    Else
                        MsgBox("ステップ7［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "2" Then
                STP7_TCMP1 = getPVdecimal("0408") - 3
                STP7_TCMP2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP7.Rows(21).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(21).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182A", STP7_LB * 10)
                        DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A")
                    Else
                        MsgBox("ステップ7［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "3" Then
                ' Types 3 and 4 allow 0 to half the span, for example 0.0 to 100.0 when the bounds
                ' are 0.0 and 200.0.
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(21).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(21).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182A", STP7_LB * 10)
                        DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A")
                    Else
                        MsgBox("ステップ7［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "4" Then
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(21).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(21).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182A", STP7_LB * 10)
                        DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A")
                    Else
                        MsgBox("ステップ7［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' Row 22 follows the same rules as row 12, written to 182C. Types 0 to 2 allow [0406 +
            ' 3, 0408], again without checking it against row 21.
            If getPV("1828") = "0" Then
                STP7_TCMP1 = getPVdecimal("0408")
                STP7_TCMP2 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP7.Rows(22).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(22).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182C", STP7_LB * 10)
                        DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C")
                    Else
                        MsgBox("ステップ7［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "1" Then
                STP7_TCMP1 = getPVdecimal("0408")
                STP7_TCMP2 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP7.Rows(22).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(22).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182C", STP7_LB * 10)
                        DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C")
                    Else
                        MsgBox("ステップ7［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "2" Then
                STP7_TCMP1 = getPVdecimal("0408")
                STP7_TCMP2 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP7.Rows(22).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(22).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182C", STP7_LB * 10)
                        DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C")
                    Else
                        MsgBox("ステップ7［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1828") = "3" Then
                ' For output types 3 and 4, row 22 takes the same half-span range as row 21.
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(22).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(22).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182C", STP7_LB * 10)
                        DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C")
                    Else
                        MsgBox("ステップ7［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1828") = "4" Then
                STP7_TCMP1 = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                STP7_TCMP2 = 0

                If IsNumeric(DataGridView_STP7.Rows(22).Cells(4).Value) = True Then
                    STP7_LB = Math.Truncate(DataGridView_STP7.Rows(22).Cells(4).Value * 10) / 10
                    If STP7_TCMP2 <= STP7_LB And STP7_LB <= STP7_TCMP1 Then
                        SetSV("182C", STP7_LB * 10)
                        DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C")
                    Else
                        MsgBox("ステップ7［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' The last hysteresis limit is half the span, used for row 23 and stored under 182E.
            Dim STP7_T2HY As Single
            STP7_T2HY = (getPVdecimal("0408") - getPVdecimal("0406")) / 2

            If IsNumeric(DataGridView_STP7.Rows(23).Cells(4).Value) = True Then
                STP7_LB = Math.Truncate(DataGridView_STP7.Rows(23).Cells(4).Value * 10) / 10
                ' Inclusive range from 0 to the half span. An entry such as 4.25 is truncated to
                ' 4.2 and sent as 42.
                If 0 <= STP7_LB And STP7_LB <= STP7_T2HY Then
                    SetSV("182E", STP7_LB * 10)
                    DataGridView_STP7.Rows(23).Cells(3).Value = getPVdecimal("182E")
                Else
                    ' Shown for numeric entries outside the range. This is the last check in the
                    ' handler, and nothing is retried afterwards.
                    MsgBox("ステップ7［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

        Else
            ' The message says the USB communication port is not connected. The grid, the timer
            ' and the controller are all left untouched.
            MsgBox("USB通信ポート接続されていません。")
        End If


    End Sub

End Class
