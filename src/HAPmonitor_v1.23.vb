Imports System.IO.Ports

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler that writes the step 4 settings from column 4 of DataGridView_STP4 to the
    ''' controller, one grid row per setting. Each accepted value is echoed into column 3 as
    ''' read back from the controller. Every field is handled on its own: a blank, non-numeric,
    ''' unmatched or out-of-range entry skips only that field, and the rest are still written.
    ''' Several message boxes can appear in one click. The step 4 registers used here run from
    ''' 1500 to 152E in steps of two.
    ''' </summary>
    Private Sub Button_write_STP4_Click(sender As Object, e As EventArgs) Handles Button_write_STP4.Click

        ' Nothing is read or written unless the port is open; otherwise only the message at
        ' the end is shown.
        If (SerialPort1.IsOpen = True) Then

            ' The temperature polling timer is switched off before the first register access
            ' below. This method never turns it back on.
            Timer_getTemp.Enabled = False

            ' Working values are Single. Cell values arrive as Object and are multiplied with
            ' late binding, so this file relies on Option Strict being off. A string that
            ' IsNumeric accepts is converted at that point.
            Dim STP4_Val_PTM As Single
            ' Holds the setpoint after truncation to one decimal place. The range check against
            ' 0406 and 0408 works in these one-decimal units, and the value is scaled to tenths
            ' only when it is passed to SetSV.
            Dim STP4_Val_SV As Single
            ' Holds the fan rate as a whole number. Unlike the setpoint, it is compared and sent
            ' with no scaling, so a typed 37 goes to 1506 as 37.
            Dim STP4_Val_Fr As Single

            ' Alarm 1 value and its bounds. Only the branch of the 1508 test that matches assigns
            ' the bounds. If 1508 reads a code that is not listed, they stay at their initial zero
            ' and are never used.
            Dim STP4_Val_AL1, Val_STP4_AL1_MAX, Val_STP4_AL1_MIN As Single
            ' Hysteresis needs only an upper bound here, because every hysteresis check below uses
            ' a literal 0 as its lower limit.
            Dim STP4_Val_A1HY, Val_STP4_A1HY_MAX As Single

            ' Alarm 2 has its own locals, separate from the alarm 1 locals, so changing one set of
            ' bounds has no effect on the other.
            Dim STP4_Val_AL2, Val_STP4_AL2_MAX, Val_STP4_AL2_MIN As Single
            Dim STP4_Val_A2HY, Val_STP4_A2HY_MAX As Single

            ' TS1L and TS1H keep separate minimums and maximums. Under the absolute conditions
            ' their ranges are offset by 3 in opposite directions, so they cannot share one span.
            Dim STP4_Val_TS1L, Val_STP4_TS1L_MAX, Val_STP4_TS1L_MIN As Single
            Dim STP4_Val_TS1H, Val_STP4_TS1H_MAX, Val_STP4_TS1H_MIN As Single
            ' Only a maximum is needed, because the timed output 1 hysteresis is checked against a
            ' fixed lower bound of 0.
            Dim STP4_Val_T1HY, Val_STP4_T1HY_MAX As Single

            ' Timed output 2 locals, laid out like those for timed output 1. Their bounds are
            ' chosen from the read-back of 1528 rather than 1514.
            Dim STP4_Val_TS2L, Val_STP4_TS2L_MAX, Val_STP4_TS2L_MIN As Single
            Dim STP4_Val_TS2H, Val_STP4_TS2H_MAX, Val_STP4_TS2H_MIN As Single
            ' As with T1HY, only an upper bound is kept, since the check below starts from a
            ' literal 0.
            Dim STP4_Val_T2HY, Val_STP4_T2HY_MAX As Single


            '　PtM
            If (getPV("500A") = 0) Then

                ' IsNumeric("") is False, so an empty cell skips the step time entirely, with
                ' no message and no write.
                If (IsNumeric(DataGridView_STP4.Rows(0).Cells(4).Value)) Then
                    ' Truncating after multiplying and dividing by 1 drops the fraction toward
                    ' zero. 12.9 becomes 12, and -0.5 becomes 0, which then passes the 0 lower
                    ' bound.
                    STP4_Val_PTM = Math.Truncate(DataGridView_STP4.Rows(0).Cells(4).Value * 1) / 1

                    ' Step time is accepted only from 0 to 5999 inclusive. Anything else
                    ' leaves register 1500 unchanged and column 3 as it was.
                    If (STP4_Val_PTM >= 0 And STP4_Val_PTM <= (5999)) Then
                        ' The step time is sent unscaled, so the 0 to 5999 range checked above is
                        ' also the range of numbers sent to 1500. A typed 120.7 goes out as 120.
                        SetSV("1500", STP4_Val_PTM)
                        ' Column 3 is filled from a fresh read of 1500 rather than from the
                        ' typed value, so it shows what the controller holds after the write.
                        DataGridView_STP4.Rows(0).Cells(3).Value = (getPV("1500"))
                    Else
                        ' Only numeric text reaches this point, and numeric text is never empty.
                        ' For a text cell this test is therefore false, and an out-of-range number
                        ' such as 6000 or -1 raises the message below.
                        If (DataGridView_STP4.Rows(0).Cells(4).Value = "") Then

                        Else
                            ' MsgBox waits for the user but does not end the handler. Once it is
                            ' closed, the run-mode row and every later row are still processed in
                            ' the same click.
                            MsgBox("ステップ4［PtM］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If

                ElseIf (IsNumeric(DataGridView_STP4.Rows(0).Cells(4).Value) = False) Then

                End If

            ElseIf ((getPV("500A") <> 0) And (DataGridView_STP4.Rows(0).Cells(4).Value <> "")) Then
                ' Per this message, step time may only be changed while operation is stopped,
                ' and a nonzero 500A is treated as running. An empty cell while running raises
                ' no message.
                MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                ' Clearing the refused entry means the next click finds the cell empty and
                ' sends nothing for it.
                DataGridView_STP4.Rows(0).Cells(4).Value = ""
            End If

            ' 運転状態
            If (getPV("500A") = 0) Then
                ' Run mode is matched by exact text, including the full-width colon. Any other
                ' cell text writes nothing to 1502. The code sent is the leading number of the
                ' label.
                If (DataGridView_STP4.Rows(1).Cells(4).Value = "0：熱風運転") Then
                    ' Run mode is sent as the text of its code, not as a truncated Single like the
                    ' numeric rows, so no scaling or range check applies.
                    SetSV("1502", "0")
                    ' Column 3 receives the chosen label directly instead of a read-back of 1502.
                    ' It therefore shows what was sent, not what the controller reports holding
                    ' afterwards.
                    DataGridView_STP4.Rows(1).Cells(3).Value = "0：熱風運転"

                ElseIf (DataGridView_STP4.Rows(1).Cells(4).Value = "1：送風運転") Then
                    ' Code 1 uses the same pattern. The cell must match the label exactly,
                    ' character for character, or the chain sends nothing.
                    SetSV("1502", "1")
                    DataGridView_STP4.Rows(1).Cells(3).Value = "1：送風運転"


                ElseIf (DataGridView_STP4.Rows(1).Cells(4).Value = "2：停止") Then
                    ' Code 2 is written as the text "2" and the label is echoed into column 3
                    ' unchanged.
                    SetSV("1502", "2")
                    DataGridView_STP4.Rows(1).Cells(3).Value = "2：停止"


                ElseIf (DataGridView_STP4.Rows(1).Cells(4).Value = "3：プログラム終了") Then
                    ' Code 3 is the last of the four accepted run-mode labels. Any other text
                    ' falls through the chain with no write and no message.
                    SetSV("1502", "3")
                    DataGridView_STP4.Rows(1).Cells(3).Value = "3：プログラム終了"

                End If


            ElseIf ((getPV("500A") <> 0) And (DataGridView_STP4.Rows(1).Cells(4).Value <> "")) Then
                ' Same running rule as step time: a non-empty run-mode cell is refused and
                ' cleared while 500A is nonzero.
                MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                ' As with step time, clearing the cell stops a refused run mode from being sent on
                ' the next click without the user choosing it again.
                DataGridView_STP4.Rows(1).Cells(4).Value = ""

            End If


            '　SV
            If (getPV("500A") = 0) Then

                ' 500A is read again here rather than reusing the step-time section's reading.
                ' Each of the three guarded sections decides from its own call to getPV.
                If (IsNumeric(DataGridView_STP4.Rows(2).Cells(4).Value)) Then
                    ' Keeps one decimal place by truncating toward zero. For example, 123.47
                    ' becomes 1234.7, then 1234, then 123.4.
                    STP4_Val_SV = Math.Truncate(DataGridView_STP4.Rows(2).Cells(4).Value * 10) / 10

                    ' The setpoint must lie between the values read from 0406 and 0408,
                    ' inclusive at both ends, in the same one-decimal units. If both read the
                    ' same, only that exact value passes.
                    If (getPVdecimal("0406") <= STP4_Val_SV And STP4_Val_SV <= getPVdecimal("0408")) Then
                        ' The controller takes tenths as a whole count, so 123.4 is sent as
                        ' 1234.
                        SetSV("1504", STP4_Val_SV * 10)
                        ' getPVdecimal is used for the read-back so column 3 shows the same
                        ' one-decimal units the user typed.
                        DataGridView_STP4.Rows(2).Cells(3).Value = (getPVdecimal("1504"))
                    Else
                        ' Reached only with numeric text, which cannot be empty. A setpoint below
                        ' the 0406 value or above the 0408 value, such as 500.0 when 0408 reads
                        ' 400.0, therefore raises the message.
                        If (DataGridView_STP4.Rows(2).Cells(4).Value = "") Then

                        Else
                            ' After this message the handler moves on to the fan rate row. Writes
                            ' already made in this click, such as step time or run mode, are not
                            ' undone.
                            MsgBox("ステップ4［SV］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If

                ElseIf (IsNumeric(DataGridView_STP4.Rows(2).Cells(4).Value) = False) Then

                End If

            ElseIf ((getPV("500A") <> 0) And (DataGridView_STP4.Rows(2).Cells(4).Value <> "")) Then
                ' The setpoint follows the same running rule: the cell is cleared and nothing
                ' is sent to 1504.
                MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                ' A setpoint refused while 500A is nonzero is lost, and the user must type it
                ' again once 500A reads zero.
                DataGridView_STP4.Rows(2).Cells(4).Value = ""
            End If

            '　Fr
            If (IsNumeric(DataGridView_STP4.Rows(3).Cells(4).Value)) Then
                ' Fan rate is a whole number, so 37.8 is sent as 37. Unlike step time, run
                ' mode and setpoint, this row and every row after it are written whether or
                ' not 500A is zero.
                STP4_Val_Fr = Math.Truncate(DataGridView_STP4.Rows(3).Cells(4).Value * 1) / 1

                ' Bounds come from 040A and 040C, read with getPV rather than getPVdecimal.
                ' They are compared as whole values, inclusive at both ends.
                If (getPV("040A") <= STP4_Val_Fr And STP4_Val_Fr <= getPV("040C")) Then
                    ' Sent unscaled, unlike the setpoint. If 040A read 0 and 040C read 100, a
                    ' typed 100.9 would be truncated to 100, pass the check and go to 1506 as 100.
                    SetSV("1506", STP4_Val_Fr)
                    ' Read back with getPV, matching the whole-number units of the write, so
                    ' column 3 shows the stored fan rate without a decimal conversion.
                    DataGridView_STP4.Rows(3).Cells(3).Value = (getPV("1506"))

                Else
                    ' Numeric text is never empty, so this test does not hold for typed text. An
                    ' out-of-range fan rate falls through to the message.
                    If (DataGridView_STP4.Rows(3).Cells(4).Value = "") Then

                    Else
                        ' The fan-rate message does not stop the alarm rows that follow. Alarm
                        ' settings are still written in the same click.
                        MsgBox("ステップ4［Fr］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            End If

            '　AL1
            If (DataGridView_STP4.Rows(4).Cells(4).Value = "0：(警報なし)") Then
                ' Alarm 1 type codes 0 to 10 go to 1508 as text matching the label's leading
                ' number. This write comes before the alarm 1 value so that the value's range
                ' below is picked for the new type.
                SetSV("1508", "0")
                ' The label is copied into column 3 as selected, like the run-mode row, rather
                ' than read back from 1508.
                DataGridView_STP4.Rows(4).Cells(3).Value = "0：(警報なし)"

            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "1：(絶対値上限警報)") Then
                ' Each alarm type label must match exactly, including the parentheses and the
                ' full-width colon. A label that matches none of the eleven sends nothing to 1508.
                SetSV("1508", "1")
                DataGridView_STP4.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "2：(絶対値下限警報)") Then
                SetSV("1508", "2")
                DataGridView_STP4.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)") Then
                SetSV("1508", "3")
                DataGridView_STP4.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)") Then
                SetSV("1508", "4")
                DataGridView_STP4.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "5：(偏差上限警報)") Then
                SetSV("1508", "5")
                DataGridView_STP4.Rows(4).Cells(3).Value = "5：(偏差上限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "6：(偏差下限警報)") Then
                SetSV("1508", "6")
                DataGridView_STP4.Rows(4).Cells(3).Value = "6：(偏差下限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "7：(偏差上下限警報)") Then
                SetSV("1508", "7")
                DataGridView_STP4.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)") Then
                SetSV("1508", "8")
                DataGridView_STP4.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)") Then
                SetSV("1508", "9")
                DataGridView_STP4.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"


            ElseIf (DataGridView_STP4.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)") Then
                ' Code 10 is sent as the two-character text "10". The range selection below
                ' compares the read-back of 1508 with the same text, so only a read-back that
                ' compares equal to "10" reaches the type 10 branch.
                SetSV("1508", "10")
                ' This is the last accepted alarm 1 type label. Past this point the row is left
                ' alone and no message is raised for an unmatched entry.
                DataGridView_STP4.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"

            End If

            ' The range for the alarm 1 value is chosen from 1508 as read back from the
            ' controller, not from the cell. An unmatched type label therefore falls back to
            ' whatever type the controller already holds. If 1508 reads anything outside 0 to
            ' 10, no branch runs and the value row is skipped without a message.
            If (getPV("1508") = "0") Then

                ' Types 0 to 4 take an absolute temperature, from the 0406 value up to 50
                ' above the 0408 value. With 0406 = 0.0 and 0408 = 400.0 the allowed span is
                ' 0.0 to 450.0.
                Val_STP4_AL1_MAX = getPVdecimal("0408") + 50
                ' For absolute types the lower bound is the 0406 value itself with no margin. Only
                ' the upper bound gets the extra 50.
                Val_STP4_AL1_MIN = getPVdecimal("0406")

                ' Row 5 holds the alarm 1 value. A blank or non-numeric entry skips it silently,
                ' whichever type branch was chosen.
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    ' Truncation happens before the range check, so 450.09 becomes 450.0 and still
                    ' passes a 450.0 upper limit, while 450.1 is refused.
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    ' Both ends are inclusive. Because the bounds were computed from 0406 and 0408
                    ' just above, they reflect the controller's current values, not any cached
                    ' copy.
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        ' Sent in tenths like the setpoint, so 450.0 goes to 150A as 4500.
                        SetSV("150A", STP4_Val_AL1 * 10)
                        ' Column 3 changes only on this accepted path. On rejection it keeps
                        ' whatever read-back it showed before the click.
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        ' Numeric text is never empty, so an out-of-range alarm value reaches the
                        ' message below rather than the silent branch.
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            ' One message is raised per rejected field, so a single click can
                            ' stack an AL1 message on top of earlier ones.
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "1") Then

                ' Type 1 uses the same absolute bounds as type 0. Branches 0 to 4 differ only in
                ' the code they test for.
                Val_STP4_AL1_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL1_MIN = getPVdecimal("0406")

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    ' Same truncation as for type 0: only the first decimal place is kept, and the
                    ' fraction is dropped toward zero.
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        ' Whichever type branch runs, the value is written in tenths to 150A; only
                        ' the bounds differ between branches.
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "2") Then

                ' Type 2 repeats the absolute range: the 0406 value up to 50 above the 0408 value.
                Val_STP4_AL1_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL1_MIN = getPVdecimal("0406")

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "3") Then

                ' Type 3 repeats the same absolute range as types 0 to 2.
                Val_STP4_AL1_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL1_MIN = getPVdecimal("0406")

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "4") Then

                ' Type 4 is the last absolute type. From type 5 on, the lower bound switches to a
                ' fixed 0.
                Val_STP4_AL1_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL1_MIN = getPVdecimal("0406")

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "5") Then

                ' Types 5 to 10 take a deviation, limited to the full width between 0406 and
                ' 0408. With 0406 = 0.0 and 0408 = 400.0 the allowed span is 0.0 to 400.0, and
                ' negative deviations are refused. If 0406 and 0408 read the same, only 0 is
                ' accepted.
                Val_STP4_AL1_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                ' The deviation types use a fixed floor of 0, so unlike the absolute types the
                ' lower bound does not depend on 0406.
                Val_STP4_AL1_MIN = 0

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    ' Truncation is toward zero, so -0.05 becomes 0 and passes the 0 floor, while
                    ' -0.1 stays -0.1 and is refused.
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        ' The same register and tenths scaling as the absolute types. A deviation
                        ' of 12.5 is sent to 150A as 125.
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "6") Then

                ' Type 6 uses the same deviation span, from 0 up to 0408 minus 0406.
                Val_STP4_AL1_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL1_MIN = 0

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "7") Then

                ' Type 7 uses the same deviation span as types 5 and 6.
                Val_STP4_AL1_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL1_MIN = 0

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "8") Then

                ' Type 8 uses the same deviation span.
                Val_STP4_AL1_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL1_MIN = 0

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "9") Then

                ' Type 9 uses the same deviation span.
                Val_STP4_AL1_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL1_MIN = 0

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("1508") = "10") Then

                ' Matched only when 1508 reads "10". By this point each earlier condition in the
                ' chain has made its own call to getPV("1508"), so this test is the eleventh read.
                Val_STP4_AL1_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL1_MIN = 0

                ' AL1
                If (IsNumeric(DataGridView_STP4.Rows(5).Cells(4).Value)) Then
                    STP4_Val_AL1 = Math.Truncate(DataGridView_STP4.Rows(5).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL1_MIN <= STP4_Val_AL1 And STP4_Val_AL1 <= Val_STP4_AL1_MAX) Then
                        SetSV("150A", STP4_Val_AL1 * 10)
                        DataGridView_STP4.Rows(5).Cells(3).Value = (getPVdecimal("150A"))
                    Else
                        If (DataGridView_STP4.Rows(5).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            End If

            ' A1HY
            Val_STP4_A1HY_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
            ' Hysteresis for alarm 1 may run from 0 to half the 0406..0408 width, whatever the
            ' alarm type. With 0.0 and 400.0 the limit is 200.0.
            If (IsNumeric(DataGridView_STP4.Rows(6).Cells(4).Value)) Then
                ' Hysteresis keeps one decimal place, so 12.37 becomes 12.3 before the range
                ' check.
                STP4_Val_A1HY = Math.Truncate(DataGridView_STP4.Rows(6).Cells(4).Value * 10) / 10
                ' The lower limit is a literal 0, so a typed -0.1 is refused. A tiny negative
                ' entry such as -0.05 truncates to 0 and is accepted.
                If (0 <= STP4_Val_A1HY And STP4_Val_A1HY <= Val_STP4_A1HY_MAX) Then
                    ' Written in tenths to 150C. A failed range check leaves 150C and column 3
                    ' as they were.
                    SetSV("150C", STP4_Val_A1HY * 10)
                    ' The read-back goes through getPVdecimal, the same reader used for the other
                    ' tenths-scaled rows, so 150C is displayed in one-decimal units.
                    DataGridView_STP4.Rows(6).Cells(3).Value = (getPVdecimal("150C"))
                Else
                    ' Numeric text cannot be empty, so an out-of-range hysteresis such as 250.0,
                    ' with a 200.0 limit, falls through to the message.
                    If (DataGridView_STP4.Rows(6).Cells(4).Value = "") Then
                    Else
                        ' After the A1HY message the latch, display and output rows are still
                        ' processed.
                        MsgBox("ステップ4［A1HY］設定範囲外です。正しい値を入力してください。")
                    End If

                End If
            End If

            '　自己保持
            If (DataGridView_STP4.Rows(7).Cells(4).Value = "ON：自己保持あり") Then
                ' The latch row sends 1 for the ON label and 0 for the OFF label; any other
                ' text sends nothing. Rows 8 and 9 below follow the same pattern for 1510 and
                ' 1512.
                SetSV("150E", "1")
                ' As with the other option rows, column 3 gets the label itself rather than a read
                ' of 150E.
                DataGridView_STP4.Rows(7).Cells(3).Value = "ON：自己保持あり"

            ElseIf (DataGridView_STP4.Rows(7).Cells(4).Value = "OFF：自己保持なし") Then
                ' The OFF label sends the text "0" to 150E. Rows 8 and 9 use the same on and off
                ' codes for their own registers.
                SetSV("150E", "0")
                DataGridView_STP4.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            End If

            ' 警報表示
            If (DataGridView_STP4.Rows(8).Cells(4).Value = "ON：警報表示する") Then
                ' Sends "1" to 1510 only when the cell matches the ON label exactly.
                SetSV("1510", "1")
                DataGridView_STP4.Rows(8).Cells(3).Value = "ON：警報表示する"

            ElseIf (DataGridView_STP4.Rows(8).Cells(4).Value = "OFF：警報表示しない") Then
                ' Sends "0" to 1510 for the OFF label. Any other text leaves 1510 and column 3
                ' unchanged.
                SetSV("1510", "0")
                DataGridView_STP4.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            End If

            ' 警報出力状態
            If (DataGridView_STP4.Rows(9).Cells(4).Value = "ON：出力する") Then
                ' Sends "1" to 1512 for the ON label.
                SetSV("1512", "1")
                DataGridView_STP4.Rows(9).Cells(3).Value = "ON：出力する"

            ElseIf (DataGridView_STP4.Rows(9).Cells(4).Value = "OFF：出力しない") Then
                ' Sends "0" to 1512 for the OFF label.
                SetSV("1512", "0")
                DataGridView_STP4.Rows(9).Cells(3).Value = "OFF：出力しない"
            End If

            ' 警報出力条件
            If (DataGridView_STP4.Rows(10).Cells(4).Value = "0：(出力なし)") Then
                ' Timed output 1 condition codes 0 to 4 go to 1514 before TS1L and TS1H. Those
                ' two then pick their ranges from the value read back from 1514, not from this
                ' cell.
                SetSV("1514", "0")
                ' Column 3 receives the label directly, not a read of 1514.
                DataGridView_STP4.Rows(10).Cells(3).Value = "0：(出力なし)"

            ElseIf (DataGridView_STP4.Rows(10).Cells(4).Value = "1：(絶対値出力)") Then
                ' Condition 1 is written as the text "1". As with the alarm type, an unmatched
                ' label sends nothing, and the ranges below fall back to whatever 1514 already
                ' holds.
                SetSV("1514", "1")
                DataGridView_STP4.Rows(10).Cells(3).Value = "1：(絶対値出力)"

            ElseIf (DataGridView_STP4.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)") Then
                SetSV("1514", "2")
                DataGridView_STP4.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"

            ElseIf (DataGridView_STP4.Rows(10).Cells(4).Value = "3：(偏差出力)") Then
                SetSV("1514", "3")
                DataGridView_STP4.Rows(10).Cells(3).Value = "3：(偏差出力)"

            ElseIf (DataGridView_STP4.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)") Then
                SetSV("1514", "4")
                ' Condition 4 is the last accepted label. If 1514 then reads anything outside 0 to
                ' 4, TS1L and TS1H are both skipped without a message.
                DataGridView_STP4.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"

            End If

            ' TS1L
            If (getPV("1514") = "0") Then
                ' For conditions 0 to 2, TS1L is an absolute value from the 0406 value to 3
                ' below the 0408 value. TS1H, further down, runs from 3 above 0406 to 0408.
                ' With 0.0 and 400.0 that gives 0.0 to 397.0 for TS1L and 3.0 to 400.0 for
                ' TS1H. The two entries are checked separately, never against each other.
                Val_STP4_TS1L_MAX = getPVdecimal("0408") - 3
                ' For absolute conditions the lower bound of TS1L is the 0406 value itself with no
                ' offset.
                Val_STP4_TS1L_MIN = getPVdecimal("0406")
                ' Row 11 holds TS1L. A blank or non-numeric entry is skipped silently.
                If (IsNumeric(DataGridView_STP4.Rows(11).Cells(4).Value)) Then
                    ' Truncated to one decimal before checking, so 397.09 becomes 397.0 and still
                    ' passes a 397.0 upper limit.
                    STP4_Val_TS1L = Math.Truncate(DataGridView_STP4.Rows(11).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1L_MIN <= STP4_Val_TS1L And STP4_Val_TS1L <= Val_STP4_TS1L_MAX) Then
                        ' Written in tenths to 1516, so 397.0 is sent as 3970.
                        SetSV("1516", STP4_Val_TS1L * 10)
                        ' Column 3 is updated only when the write was made. A rejected entry
                        ' leaves the previous read-back in place.
                        DataGridView_STP4.Rows(11).Cells(3).Value = (getPVdecimal("1516"))
                    Else
                        ' This message has no blank-cell test, unlike the alarm rows. It still
                        ' never appears for a blank cell, because IsNumeric has already
                        ' skipped it.
                        MsgBox("ステップ4［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "1") Then
                ' Condition 1 repeats the absolute TS1L range used for condition 0.
                Val_STP4_TS1L_MAX = getPVdecimal("0408") - 3
                Val_STP4_TS1L_MIN = getPVdecimal("0406")
                If (IsNumeric(DataGridView_STP4.Rows(11).Cells(4).Value)) Then
                    STP4_Val_TS1L = Math.Truncate(DataGridView_STP4.Rows(11).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1L_MIN <= STP4_Val_TS1L And STP4_Val_TS1L <= Val_STP4_TS1L_MAX) Then
                        SetSV("1516", STP4_Val_TS1L * 10)
                        DataGridView_STP4.Rows(11).Cells(3).Value = (getPVdecimal("1516"))
                    Else
                        MsgBox("ステップ4［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "2") Then
                ' Condition 2 repeats the same absolute range.
                Val_STP4_TS1L_MAX = getPVdecimal("0408") - 3
                Val_STP4_TS1L_MIN = getPVdecimal("0406")
                If (IsNumeric(DataGridView_STP4.Rows(11).Cells(4).Value)) Then
                    STP4_Val_TS1L = Math.Truncate(DataGridView_STP4.Rows(11).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1L_MIN <= STP4_Val_TS1L And STP4_Val_TS1L <= Val_STP4_TS1L_MAX) Then
                        SetSV("1516", STP4_Val_TS1L * 10)
                        DataGridView_STP4.Rows(11).Cells(3).Value = (getPVdecimal("1516"))
                    Else
                        MsgBox("ステップ4［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "3") Then
                ' For conditions 3 and 4, TS1L is a deviation from 0 to half the 0406..0408
                ' width, which is 200.0 with 0.0 and 400.0. TS1H below uses the same range for
                ' these conditions.
                Val_STP4_TS1L_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                ' The deviation conditions use a fixed floor of 0, so the TS1L lower bound no
                ' longer tracks 0406.
                Val_STP4_TS1L_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(11).Cells(4).Value)) Then
                    ' Same one-decimal truncation, so -0.05 becomes 0 and passes the 0 floor.
                    STP4_Val_TS1L = Math.Truncate(DataGridView_STP4.Rows(11).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1L_MIN <= STP4_Val_TS1L And STP4_Val_TS1L <= Val_STP4_TS1L_MAX) Then
                        ' Written in tenths, so a deviation of 200.0 goes to 1516 as 2000.
                        SetSV("1516", STP4_Val_TS1L * 10)
                        DataGridView_STP4.Rows(11).Cells(3).Value = (getPVdecimal("1516"))
                    Else
                        MsgBox("ステップ4［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "4") Then
                ' Condition 4 repeats the half-width deviation range used for condition 3.
                Val_STP4_TS1L_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                Val_STP4_TS1L_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(11).Cells(4).Value)) Then
                    STP4_Val_TS1L = Math.Truncate(DataGridView_STP4.Rows(11).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1L_MIN <= STP4_Val_TS1L And STP4_Val_TS1L <= Val_STP4_TS1L_MAX) Then
                        SetSV("1516", STP4_Val_TS1L * 10)
                        DataGridView_STP4.Rows(11).Cells(3).Value = (getPVdecimal("1516"))
                    Else
                        MsgBox("ステップ4［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            End If

            ' TS1H
            If (getPV("1514") = "0") Then
                ' The lower bound is 3 above the 0406 value, mirroring the upper bound of TS1L
                ' at 3 below 0408.
                Val_STP4_TS1H_MAX = getPVdecimal("0408")
                Val_STP4_TS1H_MIN = getPVdecimal("0406") + 3
                If (IsNumeric(DataGridView_STP4.Rows(12).Cells(4).Value)) Then
                    ' Row 12 holds TS1H, truncated to one decimal like TS1L.
                    STP4_Val_TS1H = Math.Truncate(DataGridView_STP4.Rows(12).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1H_MIN <= STP4_Val_TS1H And STP4_Val_TS1H <= Val_STP4_TS1H_MAX) Then
                        ' Written in tenths to 1518, so 400.0 is sent as 4000.
                        SetSV("1518", STP4_Val_TS1H * 10)
                        ' The read-back through getPVdecimal puts the one-decimal value into
                        ' column 3.
                        DataGridView_STP4.Rows(12).Cells(3).Value = (getPVdecimal("1518"))
                    Else
                        ' There is no blank-cell test here, but IsNumeric has already excluded
                        ' blank cells, so the message appears only for an out-of-range number.
                        MsgBox("ステップ4［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "1") Then
                ' Condition 1 repeats the absolute TS1H range.
                Val_STP4_TS1H_MAX = getPVdecimal("0408")
                Val_STP4_TS1H_MIN = getPVdecimal("0406") + 3
                If (IsNumeric(DataGridView_STP4.Rows(12).Cells(4).Value)) Then
                    STP4_Val_TS1H = Math.Truncate(DataGridView_STP4.Rows(12).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1H_MIN <= STP4_Val_TS1H And STP4_Val_TS1H <= Val_STP4_TS1H_MAX) Then
                        SetSV("1518", STP4_Val_TS1H * 10)
                        DataGridView_STP4.Rows(12).Cells(3).Value = (getPVdecimal("1518"))
                    Else
                        MsgBox("ステップ4［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "2") Then
                ' Condition 2 repeats the same absolute range.
                Val_STP4_TS1H_MAX = getPVdecimal("0408")
                Val_STP4_TS1H_MIN = getPVdecimal("0406") + 3
                If (IsNumeric(DataGridView_STP4.Rows(12).Cells(4).Value)) Then
                    STP4_Val_TS1H = Math.Truncate(DataGridView_STP4.Rows(12).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1H_MIN <= STP4_Val_TS1H And STP4_Val_TS1H <= Val_STP4_TS1H_MAX) Then
                        SetSV("1518", STP4_Val_TS1H * 10)
                        DataGridView_STP4.Rows(12).Cells(3).Value = (getPVdecimal("1518"))
                    Else
                        MsgBox("ステップ4［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "3") Then
                ' The lower bound drops from 3 above 0406 to a flat 0. A value accepted under
                ' condition 3 can therefore be refused under condition 0, and the reverse.
                Val_STP4_TS1H_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                Val_STP4_TS1H_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(12).Cells(4).Value)) Then
                    STP4_Val_TS1H = Math.Truncate(DataGridView_STP4.Rows(12).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1H_MIN <= STP4_Val_TS1H And STP4_Val_TS1H <= Val_STP4_TS1H_MAX) Then
                        SetSV("1518", STP4_Val_TS1H * 10)
                        DataGridView_STP4.Rows(12).Cells(3).Value = (getPVdecimal("1518"))
                    Else
                        MsgBox("ステップ4［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1514") = "4") Then
                ' Condition 4 repeats the half-width deviation range.
                Val_STP4_TS1H_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                Val_STP4_TS1H_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(12).Cells(4).Value)) Then
                    STP4_Val_TS1H = Math.Truncate(DataGridView_STP4.Rows(12).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS1H_MIN <= STP4_Val_TS1H And STP4_Val_TS1H <= Val_STP4_TS1H_MAX) Then
                        SetSV("1518", STP4_Val_TS1H * 10)
                        DataGridView_STP4.Rows(12).Cells(3).Value = (getPVdecimal("1518"))
                    Else
                        MsgBox("ステップ4［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            End If

            'T1HY 
            Val_STP4_T1HY_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
            ' T1HY shares the half-width limit used by A1HY: 0 to 200.0 when 0406 and 0408
            ' read 0.0 and 400.0. An out-of-range number always raises the message.
            If (IsNumeric(DataGridView_STP4.Rows(13).Cells(4).Value)) Then
                ' Truncated to one decimal, so 50.99 becomes 50.9.
                STP4_Val_T1HY = Math.Truncate(DataGridView_STP4.Rows(13).Cells(4).Value * 10) / 10
                ' Inclusive at both ends, so exactly 0 and exactly the half-width limit are both
                ' accepted.
                If (0 <= STP4_Val_T1HY And STP4_Val_T1HY <= Val_STP4_T1HY_MAX) Then
                    ' Written in tenths to 151A, so 200.0 is sent as 2000.
                    SetSV("151A", STP4_Val_T1HY * 10)
                    ' Column 3 is refreshed from 151A only when the write was made.
                    DataGridView_STP4.Rows(13).Cells(3).Value = (getPVdecimal("151A"))
                Else
                    MsgBox("ステップ4［T1HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            '　AL2
            If (DataGridView_STP4.Rows(14).Cells(4).Value = "0：(警報なし)") Then
                ' Alarm 2 repeats alarm 1 with every register shifted by 14 in the same hex
                ' notation. That gives type 151C, value 151E, hysteresis 1520, latch 1522,
                ' display 1524 and output 1526. As before, the type is written first so the
                ' value range follows it.
                SetSV("151C", "0")
                ' The alarm 2 type label is copied into column 3 directly, not read back from
                ' 151C.
                DataGridView_STP4.Rows(14).Cells(3).Value = "0：(警報なし)"

            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "1：(絶対値上限警報)") Then
                SetSV("151C", "1")
                ' The alarm 2 labels must match the alarm 1 labels exactly, text for text, and
                ' send the same codes.
                DataGridView_STP4.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "2：(絶対値下限警報)") Then
                SetSV("151C", "2")
                DataGridView_STP4.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)") Then
                SetSV("151C", "3")
                DataGridView_STP4.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)") Then
                SetSV("151C", "4")
                DataGridView_STP4.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "5：(偏差上限警報)") Then
                SetSV("151C", "5")
                DataGridView_STP4.Rows(14).Cells(3).Value = "5：(偏差上限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "6：(偏差下限警報)") Then
                SetSV("151C", "6")
                DataGridView_STP4.Rows(14).Cells(3).Value = "6：(偏差下限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "7：(偏差上下限警報)") Then
                SetSV("151C", "7")
                DataGridView_STP4.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)") Then
                SetSV("151C", "8")
                DataGridView_STP4.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)") Then
                SetSV("151C", "9")
                DataGridView_STP4.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"


            ElseIf (DataGridView_STP4.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)") Then
                SetSV("151C", "10")
                ' Code 10 is sent as "10". The value range below is selected only when 151C reads
                ' back as that same text.
                DataGridView_STP4.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"

            End If


            ' AL2
            If (getPV("151C") = "0") Then
                ' Types 0 to 4 use an absolute range from 0406 to 50 above 0408, as for alarm
                ' 1.
                Val_STP4_AL2_MAX = getPVdecimal("0408") + 50
                ' As with alarm 1, the absolute lower bound is the 0406 value with no margin.
                Val_STP4_AL2_MIN = getPVdecimal("0406")

                ' Row 15 holds the alarm 2 value. A blank or non-numeric entry is skipped
                ' silently.
                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    ' One decimal place is kept by truncating toward zero before the check.
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        ' Written in tenths to 151E, so 450.0 is sent as 4500.
                        SetSV("151E", STP4_Val_AL2 * 10)
                        ' Column 3 changes only on this accepted path.
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        ' Numeric text is never empty, so an out-of-range alarm 2 value reaches
                        ' the message.
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            ' This message does not stop the A2HY, latch, display or output rows
                            ' that follow.
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "1") Then
                ' Type 1 repeats the absolute alarm 2 range used for type 0.
                Val_STP4_AL2_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL2_MIN = getPVdecimal("0406")

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "2") Then
                ' Type 2 repeats the same absolute range.
                Val_STP4_AL2_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL2_MIN = getPVdecimal("0406")

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "3") Then
                ' Type 3 repeats the same absolute range.
                Val_STP4_AL2_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL2_MIN = getPVdecimal("0406")

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "4") Then
                ' Type 4 is the last absolute alarm 2 type before the deviation types.
                Val_STP4_AL2_MAX = getPVdecimal("0408") + 50
                Val_STP4_AL2_MIN = getPVdecimal("0406")

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "5") Then
                ' Types 5 to 10 use a deviation range from 0 to the full 0406..0408 width, as
                ' for alarm 1.
                Val_STP4_AL2_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                ' The floor is a fixed 0, so negative deviations are refused, as for alarm 1.
                Val_STP4_AL2_MIN = 0

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    ' Truncation toward zero means -0.05 becomes 0 and passes, while -0.1 is
                    ' refused.
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        ' Written in tenths to 151E, the same register the absolute types use.
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "6") Then
                ' Type 6 uses the deviation span from 0 up to 0408 minus 0406.
                Val_STP4_AL2_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL2_MIN = 0

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "7") Then
                ' Type 7 uses the same deviation span.
                Val_STP4_AL2_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL2_MIN = 0

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "8") Then
                ' Type 8 uses the same deviation span.
                Val_STP4_AL2_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL2_MIN = 0

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "9") Then
                ' Type 9 uses the same deviation span.
                Val_STP4_AL2_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL2_MIN = 0

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            ElseIf (getPV("151C") = "10") Then
                ' Matched only when 151C reads "10", after each earlier condition in this chain
                ' has read 151C again.
                Val_STP4_AL2_MAX = getPVdecimal("0408") - getPVdecimal("0406")
                Val_STP4_AL2_MIN = 0

                If (IsNumeric(DataGridView_STP4.Rows(15).Cells(4).Value)) Then
                    STP4_Val_AL2 = Math.Truncate(DataGridView_STP4.Rows(15).Cells(4).Value * 10) / 10
                    If (Val_STP4_AL2_MIN <= STP4_Val_AL2 And STP4_Val_AL2 <= Val_STP4_AL2_MAX) Then
                        SetSV("151E", STP4_Val_AL2 * 10)
                        DataGridView_STP4.Rows(15).Cells(3).Value = (getPVdecimal("151E"))
                    Else
                        If (DataGridView_STP4.Rows(15).Cells(4).Value = "") Then
                        Else
                            MsgBox("ステップ4［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If

            End If

            ' A2HY
            Val_STP4_A2HY_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
            ' Same half-width hysteresis limit as A1HY, written in tenths to 1520.
            If (IsNumeric(DataGridView_STP4.Rows(16).Cells(4).Value)) Then
                ' Truncated to one decimal before the range check, like A1HY.
                STP4_Val_A2HY = Math.Truncate(DataGridView_STP4.Rows(16).Cells(4).Value * 10) / 10
                ' The floor is a literal 0, so -0.1 is refused and -0.05 truncates to 0 and is
                ' accepted.
                If (0 <= STP4_Val_A2HY And STP4_Val_A2HY <= Val_STP4_A2HY_MAX) Then
                    ' A hysteresis of 200.0 is sent to 1520 as 2000.
                    SetSV("1520", STP4_Val_A2HY * 10)
                    DataGridView_STP4.Rows(16).Cells(3).Value = (getPVdecimal("1520"))
                Else
                    ' Numeric text is never empty, so an out-of-range A2HY raises the message.
                    If (DataGridView_STP4.Rows(16).Cells(4).Value = "") Then
                    Else
                        MsgBox("ステップ4［A2HY］設定範囲外です。正しい値を入力してください。")
                    End If

                End If
            End If

            '　自己保持
            If (DataGridView_STP4.Rows(17).Cells(4).Value = "ON：自己保持あり") Then
                ' The alarm 2 latch sends "1" to 1522 for the ON label, mirroring the alarm 1
                ' latch row.
                SetSV("1522", "1")
                DataGridView_STP4.Rows(17).Cells(3).Value = "ON：自己保持あり"

            ElseIf (DataGridView_STP4.Rows(17).Cells(4).Value = "OFF：自己保持なし") Then
                ' The OFF label sends "0" to 1522. Any other text sends nothing.
                SetSV("1522", "0")
                DataGridView_STP4.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            End If

            ' 警報表示
            If (DataGridView_STP4.Rows(18).Cells(4).Value = "ON：警報表示する") Then
                ' The alarm 2 display flag goes to 1524 with the same codes as 1510.
                SetSV("1524", "1")
                DataGridView_STP4.Rows(18).Cells(3).Value = "ON：警報表示する"

            ElseIf (DataGridView_STP4.Rows(18).Cells(4).Value = "OFF：警報表示しない") Then
                ' The OFF label sends "0" to 1524.
                SetSV("1524", "0")
                DataGridView_STP4.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            End If

            ' 警報出力状態
            If (DataGridView_STP4.Rows(19).Cells(4).Value = "ON：出力する") Then
                ' The alarm 2 output flag goes to 1526 with the same codes as 1512.
                SetSV("1526", "1")
                DataGridView_STP4.Rows(19).Cells(3).Value = "ON：出力する"

            ElseIf (DataGridView_STP4.Rows(19).Cells(4).Value = "OFF：出力しない") Then
                ' The OFF label sends "0" to 1526.
                SetSV("1526", "0")
                DataGridView_STP4.Rows(19).Cells(3).Value = "OFF：出力しない"
            End If

            ' 警報出力条件
            If (DataGridView_STP4.Rows(20).Cells(4).Value = "0：(出力なし)") Then
                ' The timed output 2 condition goes to 1528 first. TS2L, TS2H and T2HY then
                ' follow the timed output 1 rules, using registers 152A, 152C and 152E.
                SetSV("1528", "0")
                ' The label is copied into column 3 directly, not read back from 1528.
                DataGridView_STP4.Rows(20).Cells(3).Value = "0：(出力なし)"

            ElseIf (DataGridView_STP4.Rows(20).Cells(4).Value = "1：(絶対値出力)") Then
                SetSV("1528", "1")
                DataGridView_STP4.Rows(20).Cells(3).Value = "1：(絶対値出力)"

            ElseIf (DataGridView_STP4.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)") Then
                SetSV("1528", "2")
                DataGridView_STP4.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"

            ElseIf (DataGridView_STP4.Rows(20).Cells(4).Value = "3：(偏差出力)") Then
                SetSV("1528", "3")
                DataGridView_STP4.Rows(20).Cells(3).Value = "3：(偏差出力)"

            ElseIf (DataGridView_STP4.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)") Then
                SetSV("1528", "4")
                ' Condition 4 is the last accepted label. If 1528 then reads anything outside 0 to
                ' 4, TS2L and TS2H are skipped without a message.
                DataGridView_STP4.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"

            End If


            ' TS2L
            If (getPV("1528") = "0") Then
                ' Conditions 0 to 2 are absolute, from 0406 to 3 below 0408, as for TS1L.
                Val_STP4_TS2L_MAX = getPVdecimal("0408") - 3
                ' For absolute conditions the TS2L lower bound is the 0406 value with no offset.
                Val_STP4_TS2L_MIN = getPVdecimal("0406")
                ' Row 21 holds TS2L. A blank or non-numeric entry is skipped silently.
                If (IsNumeric(DataGridView_STP4.Rows(21).Cells(4).Value)) Then
                    STP4_Val_TS2L = Math.Truncate(DataGridView_STP4.Rows(21).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2L_MIN <= STP4_Val_TS2L And STP4_Val_TS2L <= Val_STP4_TS2L_MAX) Then
                        ' Written in tenths to 152A, so 397.0 is sent as 3970.
                        SetSV("152A", STP4_Val_TS2L * 10)
                        ' Column 3 is refreshed only when the write was made.
                        DataGridView_STP4.Rows(21).Cells(3).Value = (getPVdecimal("152A"))
                    Else
                        ' With no blank-cell test, the message still never fires on an empty cell,
                        ' because IsNumeric has already skipped it.
                        MsgBox("ステップ4［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "1") Then
                ' Condition 1 repeats the absolute TS2L range.
                Val_STP4_TS2L_MAX = getPVdecimal("0408") - 3
                Val_STP4_TS2L_MIN = getPVdecimal("0406")
                If (IsNumeric(DataGridView_STP4.Rows(21).Cells(4).Value)) Then
                    STP4_Val_TS2L = Math.Truncate(DataGridView_STP4.Rows(21).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2L_MIN <= STP4_Val_TS2L And STP4_Val_TS2L <= Val_STP4_TS2L_MAX) Then
                        SetSV("152A", STP4_Val_TS2L * 10)
                        DataGridView_STP4.Rows(21).Cells(3).Value = (getPVdecimal("152A"))
                    Else
                        MsgBox("ステップ4［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "2") Then
                ' Condition 2 repeats the same absolute range.
                Val_STP4_TS2L_MAX = getPVdecimal("0408") - 3
                Val_STP4_TS2L_MIN = getPVdecimal("0406")
                If (IsNumeric(DataGridView_STP4.Rows(21).Cells(4).Value)) Then
                    STP4_Val_TS2L = Math.Truncate(DataGridView_STP4.Rows(21).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2L_MIN <= STP4_Val_TS2L And STP4_Val_TS2L <= Val_STP4_TS2L_MAX) Then
                        SetSV("152A", STP4_Val_TS2L * 10)
                        DataGridView_STP4.Rows(21).Cells(3).Value = (getPVdecimal("152A"))
                    Else
                        MsgBox("ステップ4［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "3") Then
                ' Conditions 3 and 4 are a deviation from 0 to half the width, as for TS1L.
                Val_STP4_TS2L_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                ' The fixed floor of 0 replaces the 0406-based lower bound for the deviation
                ' conditions.
                Val_STP4_TS2L_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(21).Cells(4).Value)) Then
                    STP4_Val_TS2L = Math.Truncate(DataGridView_STP4.Rows(21).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2L_MIN <= STP4_Val_TS2L And STP4_Val_TS2L <= Val_STP4_TS2L_MAX) Then
                        ' A deviation of 200.0 is sent to 152A as 2000.
                        SetSV("152A", STP4_Val_TS2L * 10)
                        DataGridView_STP4.Rows(21).Cells(3).Value = (getPVdecimal("152A"))
                    Else
                        MsgBox("ステップ4［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "4") Then
                ' Condition 4 repeats the half-width deviation range.
                Val_STP4_TS2L_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                Val_STP4_TS2L_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(21).Cells(4).Value)) Then
                    STP4_Val_TS2L = Math.Truncate(DataGridView_STP4.Rows(21).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2L_MIN <= STP4_Val_TS2L And STP4_Val_TS2L <= Val_STP4_TS2L_MAX) Then
                        SetSV("152A", STP4_Val_TS2L * 10)
                        DataGridView_STP4.Rows(21).Cells(3).Value = (getPVdecimal("152A"))
                    Else
                        MsgBox("ステップ4［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            End If

            ' TS2H
            If (getPV("1528") = "0") Then
                ' Runs from 3 above 0406 up to 0408, as for TS1H.
                Val_STP4_TS2H_MAX = getPVdecimal("0408")
                ' The lower bound is 3 above the 0406 value, mirroring the TS2L upper bound at 3
                ' below 0408. With 0.0 and 400.0 this gives 3.0.
                Val_STP4_TS2H_MIN = getPVdecimal("0406") + 3
                If (IsNumeric(DataGridView_STP4.Rows(22).Cells(4).Value)) Then
                    ' Row 22 holds TS2H, truncated to one decimal before the check.
                    STP4_Val_TS2H = Math.Truncate(DataGridView_STP4.Rows(22).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2H_MIN <= STP4_Val_TS2H And STP4_Val_TS2H <= Val_STP4_TS2H_MAX) Then
                        ' Written in tenths to 152C, so 400.0 is sent as 4000.
                        SetSV("152C", STP4_Val_TS2H * 10)
                        ' Column 3 shows the read-back of 152C only after an accepted write.
                        DataGridView_STP4.Rows(22).Cells(3).Value = (getPVdecimal("152C"))
                    Else
                        MsgBox("ステップ4［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "1") Then
                ' Condition 1 repeats the absolute TS2H range.
                Val_STP4_TS2H_MAX = getPVdecimal("0408")
                Val_STP4_TS2H_MIN = getPVdecimal("0406") + 3
                If (IsNumeric(DataGridView_STP4.Rows(22).Cells(4).Value)) Then
                    STP4_Val_TS2H = Math.Truncate(DataGridView_STP4.Rows(22).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2H_MIN <= STP4_Val_TS2H And STP4_Val_TS2H <= Val_STP4_TS2H_MAX) Then
                        SetSV("152C", STP4_Val_TS2H * 10)
                        DataGridView_STP4.Rows(22).Cells(3).Value = (getPVdecimal("152C"))
                    Else
                        MsgBox("ステップ4［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "2") Then
                ' Condition 2 repeats the same absolute range.
                Val_STP4_TS2H_MAX = getPVdecimal("0408")
                Val_STP4_TS2H_MIN = getPVdecimal("0406") + 3
                If (IsNumeric(DataGridView_STP4.Rows(22).Cells(4).Value)) Then
                    STP4_Val_TS2H = Math.Truncate(DataGridView_STP4.Rows(22).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2H_MIN <= STP4_Val_TS2H And STP4_Val_TS2H <= Val_STP4_TS2H_MAX) Then
                        SetSV("152C", STP4_Val_TS2H * 10)
                        DataGridView_STP4.Rows(22).Cells(3).Value = (getPVdecimal("152C"))
                    Else
                        MsgBox("ステップ4［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "3") Then
                ' The deviation conditions drop the lower bound to 0, so an entry of 1.0 passes
                ' here but would be refused under conditions 0 to 2 when 0406 reads 0.0.
                Val_STP4_TS2H_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                Val_STP4_TS2H_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(22).Cells(4).Value)) Then
                    STP4_Val_TS2H = Math.Truncate(DataGridView_STP4.Rows(22).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2H_MIN <= STP4_Val_TS2H And STP4_Val_TS2H <= Val_STP4_TS2H_MAX) Then
                        SetSV("152C", STP4_Val_TS2H * 10)
                        DataGridView_STP4.Rows(22).Cells(3).Value = (getPVdecimal("152C"))
                    Else
                        MsgBox("ステップ4［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            ElseIf (getPV("1528") = "4") Then
                ' Condition 4 repeats the half-width deviation range.
                Val_STP4_TS2H_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
                Val_STP4_TS2H_MIN = 0
                If (IsNumeric(DataGridView_STP4.Rows(22).Cells(4).Value)) Then
                    STP4_Val_TS2H = Math.Truncate(DataGridView_STP4.Rows(22).Cells(4).Value * 10) / 10
                    If (Val_STP4_TS2H_MIN <= STP4_Val_TS2H And STP4_Val_TS2H <= Val_STP4_TS2H_MAX) Then
                        SetSV("152C", STP4_Val_TS2H * 10)
                        DataGridView_STP4.Rows(22).Cells(3).Value = (getPVdecimal("152C"))
                    Else
                        MsgBox("ステップ4［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            End If

            'T2HY 
            Val_STP4_T2HY_MAX = (getPVdecimal("0408") - getPVdecimal("0406")) * 1 / 2
            ' Same half-width limit as T1HY. An out-of-range number always raises the message.
            If (IsNumeric(DataGridView_STP4.Rows(23).Cells(4).Value)) Then
                ' Truncated to one decimal, so 50.99 becomes 50.9 before the check.
                STP4_Val_T2HY = Math.Truncate(DataGridView_STP4.Rows(23).Cells(4).Value * 10) / 10
                ' Inclusive at both ends, so exactly 0 and exactly the half-width limit are both
                ' accepted.
                If (0 <= STP4_Val_T2HY And STP4_Val_T2HY <= Val_STP4_T2HY_MAX) Then
                    ' Written in tenths to 152E, so 200.0 is sent as 2000.
                    SetSV("152E", STP4_Val_T2HY * 10)
                    ' Column 3 is refreshed from 152E only on the accepted path.
                    DataGridView_STP4.Rows(23).Cells(3).Value = (getPVdecimal("152E"))
                Else
                    ' This is the last check in the handler. After it the method returns, and
                    ' earlier writes in the same click remain in place even if this field was
                    ' refused.
                    MsgBox("ステップ4［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

        Else
            ' Reached only when the port is closed. The timer is left as it was and nothing is
            ' sent.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
End Class
