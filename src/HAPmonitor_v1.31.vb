Imports System
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Data.OleDb
Imports Microsoft.Office.Interop                    'Excel操作で利用できる
Imports Microsoft.Office.Interop.Excel              'Excel操作で利用できる
Imports System.ComponentModel                       'backgroundworkerについては必要
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This handler writes each step 8 row from column 4 to the controller and shows the read-back
    ''' in column 3. Rows are processed top to bottom. A rejected row gives a message and processing
    ''' moves on to the next row.
    ''' </summary>
    Private Sub Button_write_STP8_Click(sender As Object, e As EventArgs) Handles Button_write_STP8.Click
        'ステップ8設定値書込ボタン押し
        If Me.SerialPort1.IsOpen Then
            ' The timer is stopped before any reads or writes on the port. Nothing in this method
            ' turns it back on. MsgBox calls below can appear between writes.
            Me.Timer_getTemp.Enabled = False
            ' These bounds are local working values. They are set just before each range check and
            ' never carry over between clicks.
            Dim max_tempTM5AL1, min_tempTM5AL1, max_TM5STP, min_TM5STP, max_tempTS1L, min_tempTS1L, max_tempTS1H, min_tempTS1H, max_tempTM5AL2, min_tempTM5AL2, max_tempTS2L, min_tempTS2L, max_tempTS2H, min_tempTS2H As Single
            ' Rows 0 to 2 (step time, operating mode, SV) are written only while 500A reads as
            ' vbFalse. The messages in the Else branches say these settings can only change while
            ' operation is stopped. Each of the three rows calls getPV("500A") again, so each row
            ' tests the run state at its own moment.
            If getPV("500A") = vbFalse Then
                ' IsNumeric alone decides whether row 0 is tried. Blank text or non-numeric text
                ' such as "abc" fails, and the row is skipped without touching 1900. A numeric
                ' string such as "120" passes and is converted to a number by the multiplication
                ' on the next line.
                If IsNumeric(DataGridView_STP8.Rows(0).Cells(4).Value) Then
                    ' "* 1) / 1" keeps only the whole part, and the value goes out unscaled.
                    ' Because Truncate rounds toward zero, -0.5 becomes 0 and passes the 0 to 5999
                    ' check.
                    Dim tempSTP As Single = Math.Truncate(DataGridView_STP8.Rows(0).Cells(4).Value * 1) / 1
                    ' The 0 to 5999 bounds are fixed in the code, unlike most later rows, whose
                    ' bounds are read from the controller at check time. Both ends are inclusive.
                    ' For example, 5999.9 truncates to 5999 and is written, while 6000 is refused
                    ' and reaches the message branch.
                    If tempSTP >= 0 And tempSTP <= 5999 Then
                        ' tempSTP goes to SetSV as a Single with no factor of 10, so a typed 120
                        ' goes out as 120. The tenths rows below multiply by 10 first, so a
                        ' maintainer adding a row must pick the matching scaling.
                        SetSV("1900", tempSTP)
                        ' Column 3 shows what the controller returns from 1900 after the write,
                        ' not the typed value. A write the controller did not take shows up here.
                        DataGridView_STP8.Rows(0).Cells(3).Value = getPV("1900")
                    Else
                        ' Only out-of-range numeric input reaches here. A non-numeric cell skips
                        ' the row without any message.
                        If DataGridView_STP8.Rows(0).Cells(4).Value = "" Then
                        Else
                            ' MsgBox is modal, so the handler pauses here until the user closes it
                            ' and then goes on with row 1 in the same click. The refused text
                            ' stays in column 4, so the next click tries it again.
                            MsgBox("ステップ8［PtM］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                ElseIf Not IsNumeric(DataGridView_STP8.Rows(0).Cells(4).Value) Then
                End If
            Else
                ' A value entered while running is refused, and the input cell is cleared. It is
                ' not sent on a later click unless it is typed again.
                If (getPV("500A") <> vbFalse) And (DataGridView_STP8.Rows(0).Cells(4).Value <> "") Then
                    ' This branch runs only when the first 500A read was not vbFalse. The
                    ' condition reads 500A again, so whether the message appears depends on a
                    ' second controller read made a moment later. A blank cell gives no message
                    ' and clears nothing.
                    MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                    ' Column 3 is not touched, so it still shows the last value read back from
                    ' 1900 before this click.
                    DataGridView_STP8.Rows(0).Cells(4).Value = ""
                End If
            End If
            ' Row 1 makes its own 500A read. If operation starts or stops between rows 0 and 1,
            ' the two rows can take different branches in one click, so one row may be written
            ' while the other is refused.
            If getPV("500A") = vbFalse Then
                ' Dropdown text must match exactly, including the full-width colon. Any other
                ' text, a blank cell included, leaves 1902 untouched and column 3 unchanged. The
                ' digit before the colon is the value sent.
                If DataGridView_STP8.Rows(1).Cells(4).Value = "0：熱風運転" Then
                    ' Mode codes go to SetSV as one-character strings, while the numeric rows pass
                    ' a Single. SetSV therefore gets both kinds of argument within this handler.
                    SetSV("1902", "0")
                    ' Column 3 is filled with the chosen text, not with a value read back from
                    ' 1902. It shows the selection even if the controller did not accept the
                    ' write, which is unlike the numeric rows.
                    DataGridView_STP8.Rows(1).Cells(3).Value = "0：熱風運転"
                ElseIf DataGridView_STP8.Rows(1).Cells(4).Value = "1：送風運転" Then
                    SetSV("1902", "1")
                    DataGridView_STP8.Rows(1).Cells(3).Value = "1：送風運転"
                ElseIf DataGridView_STP8.Rows(1).Cells(4).Value = "2：停止" Then
                    SetSV("1902", "2")
                    DataGridView_STP8.Rows(1).Cells(3).Value = "2：停止"
                ElseIf DataGridView_STP8.Rows(1).Cells(4).Value = "3：プログラム終了" Then
                    ' Mode 3 is the last choice, and the chain has no final Else. Text that
                    ' matches none of the four labels falls through with no write, no message and
                    ' no change to either column.
                    SetSV("1902", "3")
                    DataGridView_STP8.Rows(1).Cells(3).Value = "3：プログラム終了"
                End If
            Else
                ' This mirrors row 0's refusal but gives its own message. Because 500A is read
                ' again in the condition, a stop that happens between the two reads suppresses the
                ' message and leaves the mode text in column 4.
                If (getPV("500A") <> vbFalse) And (DataGridView_STP8.Rows(1).Cells(4).Value <> "") Then
                    MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP8.Rows(1).Cells(4).Value = ""
                End If
            End If
            ' A third, separate 500A read guards the SV row, so the three stop-only rows are never
            ' decided together by a single reading.
            If getPV("500A") = vbFalse Then
                ' A non-numeric SV cell, for example one still holding a mode label, skips the row
                ' silently with no message.
                If IsNumeric(DataGridView_STP8.Rows(2).Cells(4).Value) Then
                    ' One-decimal values are truncated toward zero at the tenths digit and sent as
                    ' tenths. For example, 123.47 becomes 1234.7, truncates to 1234, gives 123.4,
                    ' and 1234 is passed to SetSV. The same pattern holds for every "* 10) / 10"
                    ' row below.
                    Dim tempSTP1 As Single = Math.Truncate(DataGridView_STP8.Rows(2).Cells(4).Value * 10) / 10
                    ' The bounds are read from 0406 and 0408 at the moment of the check. Both ends
                    ' are inclusive.
                    If tempSTP1 >= getPVdecimal("0406") And tempSTP1 <= getPVdecimal("0408") Then
                        ' The truncated value is multiplied by 10 so that the controller receives
                        ' tenths. For example, 85.3 is passed as 853. The range check on the
                        ' previous line is made on the unscaled value, so the bounds from 0406 and
                        ' 0408 are compared in display units.
                        SetSV("1904", tempSTP1 * 10)
                        ' The read-back uses getPVdecimal. This handler uses getPVdecimal for
                        ' every register it writes in tenths and getPV for the unscaled 1900 and
                        ' 1906, so column 3 stays in the same units as the input.
                        DataGridView_STP8.Rows(2).Cells(3).Value = getPVdecimal("1904")
                    Else
                        If DataGridView_STP8.Rows(2).Cells(4).Value = "" Then
                        Else
                            ' For example, with 0406 = 0 and 0408 = 400, 400.05 truncates to 400.0
                            ' and is accepted, while 400.1 ends up here. The typed value stays in
                            ' column 4 and nothing is sent to 1904.
                            MsgBox("ステップ8［SV］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                ElseIf Not IsNumeric(DataGridView_STP8.Rows(2).Cells(4).Value) Then
                End If
            Else
                ' If operation stopped between the first 500A read and this one, neither branch
                ' acts. No message appears and the typed SV stays in column 4 for the next click.
                If (getPV("500A") <> vbFalse) And (DataGridView_STP8.Rows(2).Cells(4).Value <> "") Then
                    MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP8.Rows(2).Cells(4).Value = ""
                End If
            End If
            ' From row 3 on there is no 500A check. Fan level, alarms, outputs and hysteresis are
            ' written whether or not the unit is running.
            If IsNumeric(DataGridView_STP8.Rows(3).Cells(4).Value) Then
                ' The fan level is truncated to a whole number before the check. For example, 3.9
                ' becomes 3 and 3.1 becomes 3. A negative fraction such as -0.7 becomes 0.
                Dim tempSTP2 As Single = Math.Truncate(DataGridView_STP8.Rows(3).Cells(4).Value * 1) / 1

                ' The fan level uses integer bounds read with getPV from 040A and 040C. It is sent
                ' unscaled, unlike the tenths rows.
                If tempSTP2 >= getPV("040A") And tempSTP2 <= getPV("040C") Then
                    ' tempSTP2 is sent as a whole-number Single with no factor of 10, the same as
                    ' the step time row.
                    SetSV("1906", tempSTP2)
                    ' getPV is used for the read-back, matching the unscaled write. Using
                    ' getPVdecimal here would show the value in a different unit from what the
                    ' user typed.
                    DataGridView_STP8.Rows(3).Cells(3).Value = getPV("1906")
                Else
                    ' Only a numeric value outside the 040A to 040C range gets here. Those bounds
                    ' are two more controller reads made for the check.
                    If DataGridView_STP8.Rows(3).Cells(4).Value = "" Then
                    Else
                        ' The refused value stays in column 4. Later rows, including the alarm
                        ' rows that follow, are still processed in this click.
                        MsgBox("ステップ8［Fr］設定範囲外です。正しい値を入力してください。")
                    End If

                End If

            End If
            ' The alarm type is sent as the number before the full-width colon. Unmatched text
            ' sends nothing, so the type already in 1908 still decides the AL1 range below.
            If DataGridView_STP8.Rows(4).Cells(4).Value = "0：(警報なし)" Then
                ' Alarm types are sent as strings from "0" to "10". Each comparison is a
                ' whole-string equality, so "1：(絶対値上限警報)" can never be mistaken for the "10："
                ' label further down.
                SetSV("1908", "0")
                DataGridView_STP8.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("1908", "1")
                DataGridView_STP8.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("1908", "2")
                DataGridView_STP8.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("1908", "3")
                DataGridView_STP8.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("1908", "4")
                DataGridView_STP8.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("1908", "5")
                DataGridView_STP8.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("1908", "6")
                DataGridView_STP8.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("1908", "7")
                DataGridView_STP8.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("1908", "8")
                DataGridView_STP8.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("1908", "9")
                DataGridView_STP8.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP8.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                ' This is the only two-digit type. It is sent as the string "10", and the AL1
                ' range check below compares the 1908 read-back against "10" the same way.
                SetSV("1908", "10")
                DataGridView_STP8.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' The AL1 range is picked from the alarm type read back from 1908, not from row 4's
            ' cell. That is why the type block above must run first: a type and a value changed in
            ' one click are checked against the new type. If row 4 was left blank, the type
            ' already held by the controller decides. If 1908 reads anything other than "0" to
            ' "10", no branch matches and AL1 is neither checked nor written, with no message.
            If getPV("1908") = "0" Then
                ' Alarm types 0 to 4 take a value from 0406 up to 0408 + 50. For example, 0406 = 0
                ' and 0408 = 400 gives 0 to 450. Types 1 to 4 below use the same bounds.
                max_tempTM5AL1 = getPVdecimal("0408") + 50
                ' For types 0 to 4 the lower bound is the 0406 value itself, with no margin. A
                ' negative 0406 therefore allows negative AL1 values on this branch.
                min_tempTM5AL1 = getPVdecimal("0406")

                ' The value row is checked only after the type test has chosen the bounds. A
                ' non-numeric AL1 still costs the 1908 read or reads and the bound reads made
                ' before this line.
                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    ' Both bounds are inclusive. For example, with 0406 = 0 and 0408 = 400, 450.0
                    ' is accepted and 450.1 is rejected.
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        ' The value is sent in tenths. For example, 450.0 is passed as 4500, which
                        ' is the top of the range when 0408 reads 400.
                        SetSV("190A", tempSTPAL1 * 10)
                        ' The read-back from 190A goes to column 3, so a value the controller
                        ' changes or refuses shows up there rather than the typed one.
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "1" Then
                ' Each ElseIf in this chain calls getPV("1908") again, so reaching type 1 takes
                ' two controller reads. Reaching type 10 takes eleven.
                max_tempTM5AL1 = getPVdecimal("0408") + 50
                min_tempTM5AL1 = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "2" Then
                ' Type 2 takes the same widened range, with 0406 as the lower bound and 0408 + 50
                ' as the upper bound, each read fresh at this point.
                max_tempTM5AL1 = getPVdecimal("0408") + 50
                min_tempTM5AL1 = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "3" Then
                max_tempTM5AL1 = getPVdecimal("0408") + 50
                min_tempTM5AL1 = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "4" Then
                ' Type 4 is the last type that uses the 0408 + 50 upper bound. From type 5 on, the
                ' upper bound becomes the span and the lower bound becomes a fixed 0.
                max_tempTM5AL1 = getPVdecimal("0408") + 50
                min_tempTM5AL1 = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "5" Then
                ' Alarm types 5 to 10 take a value from 0 up to the span 0408 - 0406. For example,
                ' 0406 = 0 and 0408 = 400 gives 0 to 400.
                max_tempTM5AL1 = getPVdecimal("0408") - getPVdecimal("0406")
                ' The lower bound 0 does not depend on 0406, so a negative deviation such as -5.0
                ' is refused on types 5 to 10 even when 0406 is negative.
                min_tempTM5AL1 = 0

                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        ' As on the absolute branches, the value goes out in tenths. For example,
                        ' a 25.5 deviation is passed as 255.
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "6" Then
                ' If 0408 reads lower than 0406, the span is negative. Every AL1 value, 0
                ' included, then fails the check and gets the range message.
                max_tempTM5AL1 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL1 = 0

                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "7" Then
                max_tempTM5AL1 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL1 = 0

                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "8" Then
                max_tempTM5AL1 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL1 = 0

                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "9" Then
                max_tempTM5AL1 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL1 = 0

                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("1908") = "10" Then
                ' Type 10 is the last branch. Any other 1908 text skips AL1, and with it the
                ' message, because nothing is compared.
                max_tempTM5AL1 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL1 = 0

                If IsNumeric(DataGridView_STP8.Rows(5).Cells(4).Value) Then
                    Dim tempSTPAL1 As Single = Math.Truncate(DataGridView_STP8.Rows(5).Cells(4).Value * 10) / 10
                    If tempSTPAL1 >= min_tempTM5AL1 And tempSTPAL1 <= max_tempTM5AL1 Then
                        SetSV("190A", tempSTPAL1 * 10)
                        DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")
                    Else
                        If DataGridView_STP8.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL1］設定範囲外です。正しい値を入力してください。")
                        End If


                    End If
                End If
            End If

            ' The hysteresis limit is half the span. For example, 0406 = 0 and 0408 = 400 allows 0
            ' to 200. max_TM5STP is shared by the four hysteresis rows, so it is recomputed before
            ' each one.
            max_TM5STP = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
            ' The lower bound is fixed at 0, independent of 0406, so a negative hysteresis is
            ' always refused.
            min_TM5STP = 0
            If IsNumeric(DataGridView_STP8.Rows(6).Cells(4).Value) Then
                Dim tempSTPA1HY As Single = Math.Truncate(DataGridView_STP8.Rows(6).Cells(4).Value * 10) / 10
                ' For example, with 0406 = 0 and 0408 = 400, 200.0 is accepted and 200.1 is
                ' refused. An odd span such as 0406 = 0 and 0408 = 399 gives a limit of 199.5.
                If tempSTPA1HY >= min_TM5STP And tempSTPA1HY <= max_TM5STP Then
                    ' The hysteresis is sent in tenths. For example, 12.5 is passed as 125 to
                    ' 190C.
                    SetSV("190C", tempSTPA1HY * 10)
                    DataGridView_STP8.Rows(6).Cells(3).Value = getPVdecimal("190C")
                Else
                    ' Only an out-of-range numeric A1HY gets here. The refused text stays in the
                    ' cell for the next click.
                    If DataGridView_STP8.Rows(6).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ8［A1HY］設定範囲外です。正しい値を入力してください。")
                    End If

                End If
            End If

            ' Self-hold ON sends 1 and OFF sends 0. Any other text leaves 190E untouched.
            If DataGridView_STP8.Rows(7).Cells(4).Value = "ON：自己保持あり" Then
                ' Labels are matched exactly, so "ON" alone or the label with a half-width colon
                ' sends nothing. Column 3 then keeps its earlier text.
                SetSV("190E", "1")
                DataGridView_STP8.Rows(7).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP8.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("190E", "0")
                DataGridView_STP8.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            End If
            ' Alarm display ON sends 1 and OFF sends 0 to 1910. The cell text must match exactly.
            If DataGridView_STP8.Rows(8).Cells(4).Value = "ON：警報表示する" Then
                ' 1910 takes the same 1/0 encoding as 190E. Column 3 shows the chosen label, not a
                ' read-back.
                SetSV("1910", "1")
                DataGridView_STP8.Rows(8).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP8.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1910", "0")
                DataGridView_STP8.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            End If
            ' Output ON sends 1 and OFF sends 0 to 1912. The cell text must match exactly.
            If DataGridView_STP8.Rows(9).Cells(4).Value = "ON：出力する" Then
                ' 1912 uses the same ON=1, OFF=0 encoding. Rows 7, 8 and 9 do not depend on each
                ' other, so their order among themselves does not matter.
                SetSV("1912", "1")
                DataGridView_STP8.Rows(9).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP8.Rows(9).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1912", "0")
                DataGridView_STP8.Rows(9).Cells(3).Value = "OFF：出力しない"
            End If
            ' The output type is sent as the number before the full-width colon. The TS1L and TS1H
            ' ranges below follow the value read back from 1914.
            If DataGridView_STP8.Rows(10).Cells(4).Value = "0：(出力なし)" Then
                ' The output type allows five codes, 0 to 4, against eleven for the alarm types.
                ' The TS1L and TS1H chains below test exactly these five strings.
                SetSV("1914", "0")
                DataGridView_STP8.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP8.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1914", "1")
                DataGridView_STP8.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP8.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1914", "2")
                DataGridView_STP8.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP8.Rows(10).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1914", "3")
                DataGridView_STP8.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP8.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1914", "4")
                DataGridView_STP8.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' The TS1L range depends on the output type read back from 1914. The type block above
            ' must therefore run first. A 1914 reading outside "0" to "4" skips TS1L entirely.
            If getPV("1914") = "0" Then
                ' For output types 0 to 2, the low limit must stay at least 3 below 0408. For
                ' example, 0406 = 0 and 0408 = 400 allows 0 to 397.
                max_tempTS1L = getPVdecimal("0408") - 3
                ' The lower bound is 0406 with no margin. The 3-unit margin applies only to the
                ' upper bound here and to the lower bound of TS1H.
                min_tempTS1L = getPVdecimal("0406")

                ' TS1L is read only after the output type is known, because its range depends on
                ' that type.
                If IsNumeric(DataGridView_STP8.Rows(11).Cells(4).Value) Then
                    Dim tempSTPTS1L As Single = Math.Truncate(DataGridView_STP8.Rows(11).Cells(4).Value * 10) / 10
                    ' For example, with 0406 = 0 and 0408 = 400, 397.0 is accepted and 397.1 is
                    ' refused.
                    If tempSTPTS1L >= min_tempTS1L And tempSTPTS1L <= max_tempTS1L Then
                        ' The low limit is sent in tenths. For example, 150.0 is passed as 1500 to
                        ' 1916.
                        SetSV("1916", tempSTPTS1L * 10)
                        DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916")
                    Else
                        ' TS rows give a message for any numeric value out of range. Blank or
                        ' non-numeric input is skipped silently by IsNumeric.
                        MsgBox("ステップ8［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1914") = "1" Then
                ' Output type 1 uses the same bounds as type 0. Reaching this branch took two
                ' reads of 1914.
                max_tempTS1L = getPVdecimal("0408") - 3
                min_tempTS1L = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(11).Cells(4).Value) Then
                    Dim tempSTPTS1L As Single = Math.Truncate(DataGridView_STP8.Rows(11).Cells(4).Value * 10) / 10
                    If tempSTPTS1L >= min_tempTS1L And tempSTPTS1L <= max_tempTS1L Then
                        SetSV("1916", tempSTPTS1L * 10)
                        DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916")
                    Else
                        MsgBox("ステップ8［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1914") = "2" Then
                ' Type 2 is the last type that uses the 0406 to 0408 - 3 range. Types 3 and 4
                ' switch to half the span.
                max_tempTS1L = getPVdecimal("0408") - 3
                min_tempTS1L = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(11).Cells(4).Value) Then
                    Dim tempSTPTS1L As Single = Math.Truncate(DataGridView_STP8.Rows(11).Cells(4).Value * 10) / 10
                    If tempSTPTS1L >= min_tempTS1L And tempSTPTS1L <= max_tempTS1L Then
                        SetSV("1916", tempSTPTS1L * 10)
                        DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916")
                    Else
                        MsgBox("ステップ8［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1914") = "3" Then
                ' For output types 3 and 4, TS1L is bounded by half the span. For example, 0406 =
                ' 0 and 0408 = 400 allows 0 to 200.
                max_tempTS1L = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                ' The lower bound is fixed at 0 on the half-span branches, so a negative TS1L is
                ' refused whatever 0406 reads.
                min_tempTS1L = 0

                If IsNumeric(DataGridView_STP8.Rows(11).Cells(4).Value) Then
                    Dim tempSTPTS1L As Single = Math.Truncate(DataGridView_STP8.Rows(11).Cells(4).Value * 10) / 10
                    ' For example, with a span of 400, 200.0 is accepted and 200.1 gets the
                    ' message.
                    If tempSTPTS1L >= min_tempTS1L And tempSTPTS1L <= max_tempTS1L Then
                        SetSV("1916", tempSTPTS1L * 10)
                        DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916")
                    Else
                        MsgBox("ステップ8［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1914") = "4" Then
                max_tempTS1L = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                min_tempTS1L = 0

                If IsNumeric(DataGridView_STP8.Rows(11).Cells(4).Value) Then
                    Dim tempSTPTS1L As Single = Math.Truncate(DataGridView_STP8.Rows(11).Cells(4).Value * 10) / 10
                    If tempSTPTS1L >= min_tempTS1L And tempSTPTS1L <= max_tempTS1L Then
                        SetSV("1916", tempSTPTS1L * 10)
                        DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916")
                    Else
                        MsgBox("ステップ8［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            End If

            ' 1914 is read again here, so TS1H is checked against the same output type as TS1L,
            ' unless the controller changes it between the reads.
            If getPV("1914") = "0" Then
                ' For output types 0 to 2, the high limit must stay at least 3 above 0406. For
                ' example, 0406 = 0 and 0408 = 400 allows 3 to 400.
                max_tempTS1H = getPVdecimal("0408")
                ' For example, 0406 = 20 gives a lower bound of 23. The upper bound on this branch
                ' is 0408 itself, with no margin.
                min_tempTS1H = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP8.Rows(12).Cells(4).Value) Then
                    Dim tempSTPTS1H As Single = Math.Truncate(DataGridView_STP8.Rows(12).Cells(4).Value * 10) / 10
                    ' With 0406 = 0, 2.9 is refused and 3.0 is accepted. 400.0 is accepted when
                    ' 0408 reads 400.
                    If tempSTPTS1H >= min_tempTS1H And tempSTPTS1H <= max_tempTS1H Then
                        ' The high limit is sent in tenths. For example, 350.0 is passed as 3500
                        ' to 1918.
                        SetSV("1918", tempSTPTS1H * 10)
                        DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918")
                    Else
                        MsgBox("ステップ8［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1914") = "1" Then
                max_tempTS1H = getPVdecimal("0408")
                min_tempTS1H = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP8.Rows(12).Cells(4).Value) Then
                    Dim tempSTPTS1H As Single = Math.Truncate(DataGridView_STP8.Rows(12).Cells(4).Value * 10) / 10
                    If tempSTPTS1H >= min_tempTS1H And tempSTPTS1H <= max_tempTS1H Then
                        SetSV("1918", tempSTPTS1H * 10)
                        DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918")
                    Else
                        MsgBox("ステップ8［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1914") = "2" Then
                max_tempTS1H = getPVdecimal("0408")
                min_tempTS1H = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP8.Rows(12).Cells(4).Value) Then
                    Dim tempSTPTS1H As Single = Math.Truncate(DataGridView_STP8.Rows(12).Cells(4).Value * 10) / 10
                    If tempSTPTS1H >= min_tempTS1H And tempSTPTS1H <= max_tempTS1H Then
                        SetSV("1918", tempSTPTS1H * 10)
                        DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918")
                    Else
                        MsgBox("ステップ8［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1914") = "3" Then
                ' On type 3 both TS1L and TS1H share the same 0 to half-span range. The code does
                ' not compare TS1L with TS1H.
                max_tempTS1H = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                min_tempTS1H = 0

                If IsNumeric(DataGridView_STP8.Rows(12).Cells(4).Value) Then
                    Dim tempSTPTS1H As Single = Math.Truncate(DataGridView_STP8.Rows(12).Cells(4).Value * 10) / 10
                    If tempSTPTS1H >= min_tempTS1H And tempSTPTS1H <= max_tempTS1H Then
                        SetSV("1918", tempSTPTS1H * 10)
                        DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918")
                    Else
                        MsgBox("ステップ8［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1914") = "4" Then
                max_tempTS1H = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                min_tempTS1H = 0

                If IsNumeric(DataGridView_STP8.Rows(12).Cells(4).Value) Then
                    Dim tempSTPTS1H As Single = Math.Truncate(DataGridView_STP8.Rows(12).Cells(4).Value * 10) / 10
                    If tempSTPTS1H >= min_tempTS1H And tempSTPTS1H <= max_tempTS1H Then
                        SetSV("1918", tempSTPTS1H * 10)
                        DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918")
                    Else
                        MsgBox("ステップ8［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' The T1HY range is 0 to half the span, the same as A1HY.
            max_TM5STP = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
            ' The lower bound is a fixed 0, and the upper bound comes from new reads of 0406 and
            ' 0408 made after the TS1 rows.
            min_TM5STP = 0
            ' A blank or non-numeric T1HY cell fails IsNumeric, so this row only ever warns about
            ' numeric values out of range.
            If IsNumeric(DataGridView_STP8.Rows(13).Cells(4).Value) Then
                Dim tempSTPT1HY As Single = Math.Truncate(DataGridView_STP8.Rows(13).Cells(4).Value * 10) / 10
                If tempSTPT1HY >= min_TM5STP And tempSTPT1HY <= max_TM5STP Then
                    ' T1HY is sent in tenths to 191A. For example, 5.0 is passed as 50.
                    SetSV("191A", tempSTPT1HY * 10)
                    DataGridView_STP8.Rows(13).Cells(3).Value = getPVdecimal("191A")
                Else
                    ' After this message the handler moves on to the second alarm group, starting
                    ' with the AL2 type.
                    MsgBox("ステップ8［T1HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            ' The AL2 type is written before the AL2 value so that the value is checked against
            ' the new type.
            If DataGridView_STP8.Rows(14).Cells(4).Value = "0：(警報なし)" Then
                ' The AL2 type uses the same eleven labels as the AL1 type but writes to 191C.
                ' Column 3 shows the chosen label, not a read-back.
                SetSV("191C", "0")
                DataGridView_STP8.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("191C", "1")
                DataGridView_STP8.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("191C", "2")
                DataGridView_STP8.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("191C", "3")
                DataGridView_STP8.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("191C", "4")
                DataGridView_STP8.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("191C", "5")
                DataGridView_STP8.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("191C", "6")
                DataGridView_STP8.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("191C", "7")
                DataGridView_STP8.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("191C", "8")
                DataGridView_STP8.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("191C", "9")
                DataGridView_STP8.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP8.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("191C", "10")
                DataGridView_STP8.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' The AL2 range follows the same rules as AL1. Types 0 to 4 use 0406 to 0408 + 50,
            ' types 5 to 10 use 0 to the span, and the type is read back from 191C.
            If getPV("191C") = "0" Then
                ' The AL2 bounds go into their own variables and are computed again from new
                ' reads. Nothing computed for AL1 carries over.
                max_tempTM5AL2 = getPVdecimal("0408") + 50
                min_tempTM5AL2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        ' The value is sent in tenths to 191E. For example, 300.0 is passed as
                        ' 3000, and the read-back then goes to column 3.
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "1" Then
                ' Each ElseIf reads 191C again, so the number of reads grows with the type number,
                ' the same as for 1908 in the AL1 chain.
                max_tempTM5AL2 = getPVdecimal("0408") + 50
                min_tempTM5AL2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "2" Then
                max_tempTM5AL2 = getPVdecimal("0408") + 50
                min_tempTM5AL2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "3" Then
                max_tempTM5AL2 = getPVdecimal("0408") + 50
                min_tempTM5AL2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "4" Then
                max_tempTM5AL2 = getPVdecimal("0408") + 50
                min_tempTM5AL2 = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "5" Then
                ' For deviation-style AL2 types, the range runs from 0 to 0408 - 0406.
                max_tempTM5AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                ' The fixed 0 lower bound refuses negative deviations. If 0408 reads lower than
                ' 0406, every AL2 value is refused.
                min_tempTM5AL2 = 0

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "6" Then
                max_tempTM5AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL2 = 0

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "7" Then
                max_tempTM5AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL2 = 0

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "8" Then
                max_tempTM5AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL2 = 0

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "9" Then
                max_tempTM5AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL2 = 0

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            ElseIf getPV("191C") = "10" Then
                ' Type 10 is the last AL2 branch. A 191C reading outside "0" to "10" skips the AL2
                ' value with no message.
                max_tempTM5AL2 = getPVdecimal("0408") - getPVdecimal("0406")
                min_tempTM5AL2 = 0

                If IsNumeric(DataGridView_STP8.Rows(15).Cells(4).Value) Then
                    Dim tempSTPAL2 As Single = Math.Truncate(DataGridView_STP8.Rows(15).Cells(4).Value * 10) / 10
                    If tempSTPAL2 >= min_tempTM5AL2 And tempSTPAL2 <= max_tempTM5AL2 Then
                        SetSV("191E", tempSTPAL2 * 10)
                        DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")
                    Else
                        If DataGridView_STP8.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ8［AL2］設定範囲外です。正しい値を入力してください。")
                        End If

                    End If
                End If
            End If
            ' The A2HY range is 0 to half the span, recomputed from fresh reads of 0406 and 0408.
            max_TM5STP = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
            ' The fixed 0 lower bound refuses a negative A2HY whatever 0406 reads.
            min_TM5STP = 0
            If IsNumeric(DataGridView_STP8.Rows(16).Cells(4).Value) Then
                Dim tempSTPA2HY As Single = Math.Truncate(DataGridView_STP8.Rows(16).Cells(4).Value * 10) / 10
                If tempSTPA2HY >= min_TM5STP And tempSTPA2HY <= max_TM5STP Then
                    ' A2HY is sent in tenths to 1920. For example, 2.5 is passed as 25.
                    SetSV("1920", tempSTPA2HY * 10)
                    DataGridView_STP8.Rows(16).Cells(3).Value = getPVdecimal("1920")
                Else
                    ' Only an out-of-range numeric A2HY reaches the message. The typed value stays
                    ' in column 4.
                    If DataGridView_STP8.Rows(16).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ8［A2HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' Row 17 works like row 7 but writes self-hold for the second alarm group to 1922. The
            ' labels and the 1/0 encoding are the same.
            If DataGridView_STP8.Rows(17).Cells(4).Value = "ON：自己保持あり" Then
                SetSV("1922", "1")
                DataGridView_STP8.Rows(17).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP8.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("1922", "0")
                DataGridView_STP8.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            End If
            ' Row 18 works like row 8 but writes to 1924. Unmatched text leaves 1924 and column 3
            ' unchanged.
            If DataGridView_STP8.Rows(18).Cells(4).Value = "ON：警報表示する" Then
                SetSV("1924", "1")
                DataGridView_STP8.Rows(18).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP8.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1924", "0")
                DataGridView_STP8.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            End If
            ' Row 19 works like row 9 but writes to 1926. Like rows 17 and 18, it has no range
            ' check and no read-back.
            If DataGridView_STP8.Rows(19).Cells(4).Value = "ON：出力する" Then
                SetSV("1926", "1")
                DataGridView_STP8.Rows(19).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP8.Rows(19).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1926", "0")
                DataGridView_STP8.Rows(19).Cells(3).Value = "OFF：出力しない"
            End If
            ' The output type is sent before TS2L and TS2H because their ranges are picked from
            ' 1928 as read back.
            If DataGridView_STP8.Rows(20).Cells(4).Value = "0：(出力なし)" Then
                ' The second output type goes to 1928 with the same five codes as 1914. It must be
                ' written before rows 21 and 22, whose ranges are chosen from it.
                SetSV("1928", "0")
                DataGridView_STP8.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP8.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1928", "1")
                DataGridView_STP8.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP8.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1928", "2")
                DataGridView_STP8.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP8.Rows(20).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1928", "3")
                DataGridView_STP8.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP8.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1928", "4")
                DataGridView_STP8.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' The TS2L and TS2H ranges mirror TS1L and TS1H. Types 0 to 2 keep a 3-unit margin
            ' from 0408 or 0406, and types 3 and 4 use 0 to half the span.
            If getPV("1928") = "0" Then
                ' For types 0 to 2, TS2L must stay at least 3 below 0408. For example, 0406 = 0
                ' and 0408 = 400 gives 0 to 397.
                max_tempTS2L = getPVdecimal("0408") - 3
                min_tempTS2L = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(21).Cells(4).Value) Then
                    Dim tempSTPTS2L As Single = Math.Truncate(DataGridView_STP8.Rows(21).Cells(4).Value * 10) / 10
                    If tempSTPTS2L >= min_tempTS2L And tempSTPTS2L <= max_tempTS2L Then
                        ' TS2L is sent in tenths to 192A. For example, 120.0 is passed as 1200.
                        SetSV("192A", tempSTPTS2L * 10)
                        DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A")
                    Else
                        MsgBox("ステップ8［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1928") = "1" Then
                max_tempTS2L = getPVdecimal("0408") - 3
                min_tempTS2L = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(21).Cells(4).Value) Then
                    Dim tempSTPTS2L As Single = Math.Truncate(DataGridView_STP8.Rows(21).Cells(4).Value * 10) / 10
                    If tempSTPTS2L >= min_tempTS2L And tempSTPTS2L <= max_tempTS2L Then
                        SetSV("192A", tempSTPTS2L * 10)
                        DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A")
                    Else
                        MsgBox("ステップ8［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1928") = "2" Then
                max_tempTS2L = getPVdecimal("0408") - 3
                min_tempTS2L = getPVdecimal("0406")

                If IsNumeric(DataGridView_STP8.Rows(21).Cells(4).Value) Then
                    Dim tempSTPTS2L As Single = Math.Truncate(DataGridView_STP8.Rows(21).Cells(4).Value * 10) / 10
                    If tempSTPTS2L >= min_tempTS2L And tempSTPTS2L <= max_tempTS2L Then
                        SetSV("192A", tempSTPTS2L * 10)
                        DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A")
                    Else
                        MsgBox("ステップ8［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1928") = "3" Then
                ' For output types 3 and 4, TS2L is bounded by half the span.
                max_tempTS2L = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                ' For example, with 0406 = 0 and 0408 = 400 the range is 0 to 200. The lower bound
                ' ignores 0406.
                min_tempTS2L = 0

                If IsNumeric(DataGridView_STP8.Rows(21).Cells(4).Value) Then
                    Dim tempSTPTS2L As Single = Math.Truncate(DataGridView_STP8.Rows(21).Cells(4).Value * 10) / 10
                    If tempSTPTS2L >= min_tempTS2L And tempSTPTS2L <= max_tempTS2L Then
                        SetSV("192A", tempSTPTS2L * 10)
                        DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A")
                    Else
                        MsgBox("ステップ8［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1928") = "4" Then
                max_tempTS2L = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                min_tempTS2L = 0

                If IsNumeric(DataGridView_STP8.Rows(21).Cells(4).Value) Then
                    Dim tempSTPTS2L As Single = Math.Truncate(DataGridView_STP8.Rows(21).Cells(4).Value * 10) / 10
                    If tempSTPTS2L >= min_tempTS2L And tempSTPTS2L <= max_tempTS2L Then
                        SetSV("192A", tempSTPTS2L * 10)
                        DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A")
                    Else
                        MsgBox("ステップ8［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' 1928 is read again for TS2H. An unmatched type skips the row.
            If getPV("1928") = "0" Then
                ' For types 0 to 2, TS2H must be at least 0406 + 3 and at most 0408. For example,
                ' 0406 = 0 and 0408 = 400 gives 3 to 400.
                max_tempTS2H = getPVdecimal("0408")
                min_tempTS2H = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP8.Rows(22).Cells(4).Value) Then
                    Dim tempSTPTS2H As Single = Math.Truncate(DataGridView_STP8.Rows(22).Cells(4).Value * 10) / 10
                    If tempSTPTS2H >= min_tempTS2H And tempSTPTS2H <= max_tempTS2H Then
                        ' TS2H is sent in tenths to 192C. For example, 380.0 is passed as 3800.
                        SetSV("192C", tempSTPTS2H * 10)
                        DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C")
                    Else
                        MsgBox("ステップ8［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1928") = "1" Then
                max_tempTS2H = getPVdecimal("0408")
                min_tempTS2H = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP8.Rows(22).Cells(4).Value) Then
                    Dim tempSTPTS2H As Single = Math.Truncate(DataGridView_STP8.Rows(22).Cells(4).Value * 10) / 10
                    If tempSTPTS2H >= min_tempTS2H And tempSTPTS2H <= max_tempTS2H Then
                        SetSV("192C", tempSTPTS2H * 10)
                        DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C")
                    Else
                        MsgBox("ステップ8［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1928") = "2" Then
                max_tempTS2H = getPVdecimal("0408")
                min_tempTS2H = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_STP8.Rows(22).Cells(4).Value) Then
                    Dim tempSTPTS2H As Single = Math.Truncate(DataGridView_STP8.Rows(22).Cells(4).Value * 10) / 10
                    If tempSTPTS2H >= min_tempTS2H And tempSTPTS2H <= max_tempTS2H Then
                        SetSV("192C", tempSTPTS2H * 10)
                        DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C")
                    Else
                        MsgBox("ステップ8［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1928") = "3" Then
                ' On types 3 and 4 the TS2H range is the same as the TS2L range, 0 to half the
                ' span.
                max_tempTS2H = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                min_tempTS2H = 0

                If IsNumeric(DataGridView_STP8.Rows(22).Cells(4).Value) Then
                    Dim tempSTPTS2H As Single = Math.Truncate(DataGridView_STP8.Rows(22).Cells(4).Value * 10) / 10
                    If tempSTPTS2H >= min_tempTS2H And tempSTPTS2H <= max_tempTS2H Then
                        SetSV("192C", tempSTPTS2H * 10)
                        DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C")
                    Else
                        MsgBox("ステップ8［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1928") = "4" Then
                max_tempTS2H = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
                min_tempTS2H = 0

                If IsNumeric(DataGridView_STP8.Rows(22).Cells(4).Value) Then
                    Dim tempSTPTS2H As Single = Math.Truncate(DataGridView_STP8.Rows(22).Cells(4).Value * 10) / 10
                    If tempSTPTS2H >= min_tempTS2H And tempSTPTS2H <= max_tempTS2H Then
                        SetSV("192C", tempSTPTS2H * 10)
                        DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C")
                    Else
                        MsgBox("ステップ8［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' The T2HY range is 0 to half the span.
            max_TM5STP = (getPVdecimal("0408") - getPVdecimal("0406")) / 2
            ' The lower bound is a fixed 0, and the upper bound comes from new reads of 0406 and
            ' 0408.
            min_TM5STP = 0
            ' As with T1HY, blank or non-numeric T2HY input is skipped silently by IsNumeric.
            If IsNumeric(DataGridView_STP8.Rows(23).Cells(4).Value) Then
                Dim tempSTPT2HY As Single = Math.Truncate(DataGridView_STP8.Rows(23).Cells(4).Value * 10) / 10
                If tempSTPT2HY >= min_TM5STP And tempSTPT2HY <= max_TM5STP Then
                    ' T2HY is sent in tenths to 192E. For example, 4.5 is passed as 45, and the
                    ' read-back fills column 3.
                    SetSV("192E", tempSTPT2HY * 10)
                    DataGridView_STP8.Rows(23).Cells(3).Value = getPVdecimal("192E")
                Else
                    ' This is the last row. After it the handler returns with Timer_getTemp still
                    ' disabled, whether or not any row was written.
                    MsgBox("ステップ8［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If
        Else
            ' With the port closed nothing is read or written, and the timer keeps its state.
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

End Class
