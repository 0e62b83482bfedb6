Option Strict Off
Imports System
Imports System.IO.Ports
Imports Microsoft.VisualBasic

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '信頼性向上タスク_SET2書込み処理
    Private Sub Button_write_SET2_Click(sender As Object, e As EventArgs) Handles Button_write_SET2.Click
        ' Every write below needs an open port. The temperature poll timer is stopped first so its
        ' serial exchanges cannot interleave with the SetSV and getPV exchanges of this handler.
        If SerialPort1.IsOpen Then
            '異常発生防止のため、シリアル通信のための温度取得処理を一時停止する。
            Timer_getTemp.Enabled = False

            '0200：AL1 MODE
            If DataGridView_SET2.Rows(0).Cells(4).Value = "0：(警報なし)" Then
                ' The edited label in column 4 must match the list text exactly, including the
                ' full-width colon. A value that matches no branch sends nothing for 0200 and
                ' leaves column 3 unchanged.
                SetSV("0200", "0")
                ' Selection rows copy the chosen label into column 3 without reading the device
                ' back, unlike the numeric rows, which show the read-back value.
                DataGridView_SET2.Rows(0).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("0200", "1")
                DataGridView_SET2.Rows(0).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("0200", "2")
                DataGridView_SET2.Rows(0).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("0200", "3")
                DataGridView_SET2.Rows(0).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("0200", "4")
                DataGridView_SET2.Rows(0).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("0200", "5")
                DataGridView_SET2.Rows(0).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("0200", "6")
                DataGridView_SET2.Rows(0).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("0200", "7")
                DataGridView_SET2.Rows(0).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("0200", "8")
                DataGridView_SET2.Rows(0).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("0200", "9")
                DataGridView_SET2.Rows(0).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_SET2.Rows(0).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                ' Each test compares the whole label, so "10：(待機シーケンス付き偏差上下限警報)" never falls into
                ' the "1：" branch even though both begin with 1. The number before the full-width
                ' colon is the code sent, so this label sends "10". A blank cell matches no label.
                SetSV("0200", "10")
                ' Column 4 is not cleared after a write. A later click on this button sends the
                ' same mode again along with every other row.
                DataGridView_SET2.Rows(0).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            'メニュー画面表示選択 3202：AL1
            If DataGridView_SET2.Rows(0).Cells(6).Value = "OFF：非表示" Then
                ' Menu display flags are sent as "0" for OFF and "1" for ON. Column 6 is the
                ' edited choice and column 5 shows what was written.
                SetSV("3202", "0")
                ' Row 0 holds two independent settings: the AL1 mode in columns 3 and 4 and its
                ' menu flag 3202 in columns 5 and 6. The flag is written even when no mode label
                ' matched above.
                DataGridView_SET2.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(0).Cells(6).Value = "ON：表示" Then
                SetSV("3202", "1")
                DataGridView_SET2.Rows(0).Cells(5).Value = "ON：表示"
            End If

            '0202：AL1
            Dim maxVal0202, minVal0202 As Single

            'AL1 MODE：0200により設定範囲を切替（絶対値警報・偏差警報）
            If getPV("0200") = "0" Then '警報なし
                ' The AL1 range follows the mode read back from 0200, so the mode write above must
                ' stay ahead of this check. Each ElseIf calls getPV("0200") again, so there is one
                ' device read per condition tested. Absolute modes 0 to 4 accept values from the
                ' one at 0406 up to the one at 0408 plus 50. With 0 and 100 read, 0 to 150 passes.
                maxVal0202 = getPVdecimal("0408") + 50
                ' These bounds come from fresh reads on every click, not from a cached copy. A
                ' change to 0406 or 0408 made elsewhere changes what this row accepts the next
                ' time the button is pressed.
                minVal0202 = getPVdecimal("0406")

                ' An empty or non-numeric cell skips this item silently, with no message and no
                ' write.
                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    ' Input is cut to one decimal, not rounded: 12.37 becomes 12.3, and -12.37
                    ' becomes -12.3 because Truncate goes toward zero.
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    ' Both limits are inclusive.
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        ' The value is sent in tenths, so 12.3 goes out as 123. Column 3 then
                        ' shows the value read back from 0202, not the typed one.
                        SetSV("0202", inputVal * 10)
                        ' Column 3 is filled from a read of 0202 made straight after the write. If
                        ' the device stores something other than what was sent, the stored value
                        ' is what appears here.
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        ' When a value is rejected, nothing is written, column 3 keeps the
                        ' previous device value, and the remaining items are still written.
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "1" Then '絶対値上限警報
                ' Modes 1 to 4 repeat mode 0's bounds and steps exactly; only the mode test
                ' differs. A change to the absolute-range rule has to be made in all five branches
                ' to keep them in step.
                maxVal0202 = getPVdecimal("0408") + 50
                minVal0202 = getPVdecimal("0406")

                ' With Option Strict Off, the Object cell value goes straight to IsNumeric and is
                ' then multiplied by 10 through late-bound conversion. A text cell holding "12.37"
                ' therefore becomes the number 123.7 before truncation.
                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    ' With 0406 at 0 and 0408 at 100, the bounds are 0 and 150. A typed 150.05
                    ' truncates to 150.0 and passes, while 150.1 stays 150.1 and fails.
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        ' For example, with the bounds above, 120.45 truncates to 120.4, passes,
                        ' and is sent as 1204. Reading 0202 back then fills column 3.
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        ' MsgBox is modal, so the remaining writes wait until it is dismissed. One
                        ' click can raise several messages in turn, one for each rejected row. The
                        ' text names the item but not the allowed range.
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "2" Then '絶対値下限警報
                maxVal0202 = getPVdecimal("0408") + 50
                minVal0202 = getPVdecimal("0406")

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "3" Then '待機シーケンス付き絶対値上限警報
                maxVal0202 = getPVdecimal("0408") + 50
                minVal0202 = getPVdecimal("0406")

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "4" Then '待機シーケンス付き絶対値下限警報
                maxVal0202 = getPVdecimal("0408") + 50
                minVal0202 = getPVdecimal("0406")

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "5" Then '偏差上限警報
                ' Deviation modes 5 to 10 accept 0 up to the difference of the values at 0408 and
                ' 0406. With 100 and 0 read, 0 to 100 passes. Negative values are never accepted.
                ' If 0408 does not exceed 0406, only 0 passes, or nothing does.
                maxVal0202 = getPVdecimal("0408") - getPVdecimal("0406")
                ' With 0406 at 20 and 0408 at 80, the ceiling is 60. A typed 60.09 truncates to
                ' 60.0 and is sent as 600, while -5 falls below the zero floor and brings up the
                ' message.
                minVal0202 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "6" Then '偏差下限警報
                ' Modes 6 to 10 repeat mode 5's deviation bounds and steps exactly. Like the
                ' absolute branches, any change to the rule must be copied into each of them.
                maxVal0202 = getPVdecimal("0408") - getPVdecimal("0406")
                minVal0202 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "7" Then '偏差上下限警報
                maxVal0202 = getPVdecimal("0408") - getPVdecimal("0406")
                minVal0202 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "8" Then '待機シーケンス付き偏差上限警報
                maxVal0202 = getPVdecimal("0408") - getPVdecimal("0406")
                minVal0202 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "9" Then '待機シーケンス付き偏差下限警報
                maxVal0202 = getPVdecimal("0408") - getPVdecimal("0406")
                minVal0202 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("0200") = "10" Then '待機シーケンス付き偏差上下限警報
                ' Mode "10" is the last test, so when 0200 reads 10, getPV("0200") has been called
                ' eleven times before this branch runs. A read-back outside "0" to "10" skips the
                ' whole AL1 value write with no message.
                maxVal0202 = getPVdecimal("0408") - getPVdecimal("0406")
                minVal0202 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(1).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(1).Cells(4).Value * 10) / 10
                    If minVal0202 <= inputVal And inputVal <= maxVal0202 Then
                        SetSV("0202", inputVal * 10)
                        DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")
                    Else
                        MsgBox("［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            'メニュー画面表示選択 3204：AL1
            If DataGridView_SET2.Rows(1).Cells(6).Value = "OFF：非表示" Then
                ' 3204 sits outside the AL1 value block. It is written whether the AL1 value was
                ' accepted, rejected or skipped, and also when no mode matched.
                SetSV("3204", "0")
                DataGridView_SET2.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(1).Cells(6).Value = "ON：表示" Then
                SetSV("3204", "1")
                DataGridView_SET2.Rows(1).Cells(5).Value = "ON：表示"
            End If

            '0204：A1HY
            Dim maxVal0204, minVal0204 As Single
            'ヒステリシス：0～(0408-0406)/2
            maxVal0204 = (((getPVdecimal("0408")) - getPVdecimal("0406")) / 2)
            ' Hysteresis accepts 0 up to half the difference of the values at 0408 and 0406. With
            ' 100 and 0 read, 0 to 50 passes, and 50.0 is sent as 500.
            minVal0204 = 0.0

            ' Unlike AL1, the A1HY bound does not depend on any mode, so it is computed once
            ' before this check. This block also owns the 3206 menu flag below.
            If IsNumeric(DataGridView_SET2.Rows(2).Cells(4).Value) Then
                Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(2).Cells(4).Value * 10) / 10
                If minVal0204 <= inputVal And inputVal <= maxVal0204 Then
                    ' With 0406 at 0 and 0408 at 100, the ceiling is 50. A typed 25.55 truncates
                    ' to 25.5, is sent as 255, and column 3 shows the value read back from 0204.
                    SetSV("0204", inputVal * 10)
                    DataGridView_SET2.Rows(2).Cells(3).Value = getPVdecimal("0204")
                Else
                    ' After this message the 3206 flag below is still written, because that flag
                    ' depends only on the cell being numeric, not on the range check passing.
                    MsgBox("［A1HY］設定範囲外です。正しい値を入力してください。")
                End If

                'メニュー画面表示選択 3206：A1HY
                If DataGridView_SET2.Rows(2).Cells(6).Value = "OFF：非表示" Then
                    ' This menu flag sits inside the IsNumeric block, so 3206 is written only when
                    ' the A1HY cell holds a number.
                    SetSV("3206", "0")
                    DataGridView_SET2.Rows(2).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET2.Rows(2).Cells(6).Value = "ON：表示" Then
                    ' The flag is compared against the same two labels used by every menu row. Any
                    ' other text in column 6 sends nothing for 3206.
                    SetSV("3206", "1")
                    DataGridView_SET2.Rows(2).Cells(5).Value = "ON：表示"
                End If
            End If

            '0206：A1MD AL1 ON/OFF待機
            If DataGridView_SET2.Rows(3).Cells(4).Value = "OFF：自己保持なし" Then
                ' 0206 is sent as "0" for no self-hold and "1" for self-hold.
                SetSV("0206", "0")
                ' Row 3 follows the selection pattern: column 4 is the edited choice, and column 3
                ' receives the same literal without a read-back.
                DataGridView_SET2.Rows(3).Cells(3).Value = "OFF：自己保持なし"
            ElseIf DataGridView_SET2.Rows(3).Cells(4).Value = "ON：自己保持あり" Then
                SetSV("0206", "1")
                DataGridView_SET2.Rows(3).Cells(3).Value = "ON：自己保持あり"
            End If

            'メニュー画面表示選択 3208：A1MD AL1
            If DataGridView_SET2.Rows(3).Cells(6).Value = "OFF：非表示" Then
                ' 3208 is the menu flag for row 3. It is written independently of whether 0206
                ' matched a label.
                SetSV("3208", "0")
                DataGridView_SET2.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(3).Cells(6).Value = "ON：表示" Then
                SetSV("3208", "1")
                DataGridView_SET2.Rows(3).Cells(5).Value = "ON：表示"
            End If

            '0208：AL1 OV/待機
            If DataGridView_SET2.Rows(4).Cells(4).Value = "OFF：警報表示しない" Then
                ' 0208 maps OFF to "0" and ON to "1". 020A and the 32xx menu flags use the same
                ' mapping.
                SetSV("0208", "0")
                DataGridView_SET2.Rows(4).Cells(3).Value = "OFF：警報表示しない"
            ElseIf DataGridView_SET2.Rows(4).Cells(4).Value = "ON：警報表示する" Then
                SetSV("0208", "1")
                DataGridView_SET2.Rows(4).Cells(3).Value = "ON：警報表示する"
            End If

            'メニュー画面表示選択 320A：AL1 OV/待機
            If DataGridView_SET2.Rows(4).Cells(6).Value = "OFF：非表示" Then
                ' 320A is row 4's menu flag and is written even if the 0208 label matched nothing.
                SetSV("320A", "0")
                DataGridView_SET2.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(4).Cells(6).Value = "ON：表示" Then
                SetSV("320A", "1")
                DataGridView_SET2.Rows(4).Cells(5).Value = "ON：表示"
            End If

            '020A：AL1 DO出力選択
            If DataGridView_SET2.Rows(5).Cells(4).Value = "OFF：出力しない" Then
                ' 020A sends "0" for OFF and "1" for ON. Its display cell in column 3 is set from
                ' the literal, not read back.
                SetSV("020A", "0")
                DataGridView_SET2.Rows(5).Cells(3).Value = "OFF：出力しない"
            ElseIf DataGridView_SET2.Rows(5).Cells(4).Value = "ON：出力する" Then
                SetSV("020A", "1")
                DataGridView_SET2.Rows(5).Cells(3).Value = "ON：出力する"
            End If

            'メニュー画面表示選択 320C：AL1 DO出力選択
            If DataGridView_SET2.Rows(5).Cells(6).Value = "OFF：非表示" Then
                ' 320C is the last flag before the TS1 group. Rows 0 to 5 are handled before the
                ' 020C mode is written.
                SetSV("320C", "0")
                DataGridView_SET2.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(5).Cells(6).Value = "ON：表示" Then
                SetSV("320C", "1")
                DataGridView_SET2.Rows(5).Cells(5).Value = "ON：表示"
            End If

            '020C：TS1 出力選択
            If DataGridView_SET2.Rows(6).Cells(4).Value = "0：(出力なし)" Then
                ' 020C must be written before the TS1L and TS1H rows below, because their ranges
                ' are chosen from the mode read back from 020C.
                SetSV("020C", "0")
                ' As with 0200, the code before the full-width colon is what is sent, so
                ' "0：(出力なし)" sends "0".
                DataGridView_SET2.Rows(6).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_SET2.Rows(6).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("020C", "1")
                DataGridView_SET2.Rows(6).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_SET2.Rows(6).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("020C", "2")
                DataGridView_SET2.Rows(6).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_SET2.Rows(6).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("020C", "3")
                DataGridView_SET2.Rows(6).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_SET2.Rows(6).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                ' The 020C labels run only from 0 to 4. A label outside these five leaves 020C
                ' untouched, and TS1L and TS1H then use whatever mode the device already holds.
                SetSV("020C", "4")
                DataGridView_SET2.Rows(6).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            'メニュー画面表示選択 320E：TS1 OPメニュー表示
            If DataGridView_SET2.Rows(6).Cells(6).Value = "OFF：非表示" Then
                ' 320E is written after 020C and before any TS1L or TS1H range check, so its value
                ' does not affect those ranges.
                SetSV("320E", "0")
                DataGridView_SET2.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(6).Cells(6).Value = "ON：表示" Then
                SetSV("320E", "1")
                DataGridView_SET2.Rows(6).Cells(5).Value = "ON：表示"
            End If

            '020E：TS1L TS1 DO出力低側下限警報
            Dim maxVal020E1, maxVal020E2, minVal020E1, minVal020E2 As Single

            ' In modes 0 to 2, TS1L accepts values from the one at 0406 up to the one at 0408
            ' minus 3. With 0 and 100 read, 0 to 97 passes.
            If getPV("020C") = "0" Then '出力なし
                ' TS1L uses the pair maxVal020E1 and minVal020E1 for modes 0 to 2, and the pair
                ' maxVal020E2 and minVal020E2 for modes 3 and 4. Each branch reads only the pair
                ' it has just set.
                maxVal020E1 = getPVdecimal("0408") - 3
                minVal020E1 = getPVdecimal("0406")

                If IsNumeric(DataGridView_SET2.Rows(7).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(7).Cells(4).Value * 10) / 10
                    If minVal020E1 <= inputVal And inputVal <= maxVal020E1 Then
                        ' With 0406 at 0 and 0408 at 100 in any of modes 0 to 2, 97.0 is the
                        ' highest accepted value and is sent as 970. A typed 97.1 brings up the
                        ' message instead.
                        SetSV("020E", inputVal * 10)
                        DataGridView_SET2.Rows(7).Cells(3).Value = getPVdecimal("020E")
                    Else
                        MsgBox("［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "1" Then '絶対値出力
                ' Modes 1 and 2 repeat mode 0's TS1L bounds and steps exactly. Only the mode test
                ' differs.
                maxVal020E1 = getPVdecimal("0408") - 3
                minVal020E1 = getPVdecimal("0406")

                If IsNumeric(DataGridView_SET2.Rows(7).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(7).Cells(4).Value * 10) / 10
                    If minVal020E1 <= inputVal And inputVal <= maxVal020E1 Then
                        SetSV("020E", inputVal * 10)
                        DataGridView_SET2.Rows(7).Cells(3).Value = getPVdecimal("020E")
                    Else
                        MsgBox("［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "2" Then '待機シーケンス付き絶対値出力
                maxVal020E1 = getPVdecimal("0408") - 3
                minVal020E1 = getPVdecimal("0406")

                If IsNumeric(DataGridView_SET2.Rows(7).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(7).Cells(4).Value * 10) / 10
                    If minVal020E1 <= inputVal And inputVal <= maxVal020E1 Then
                        SetSV("020E", inputVal * 10)
                        DataGridView_SET2.Rows(7).Cells(3).Value = getPVdecimal("020E")
                    Else
                        MsgBox("［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "3" Then '偏差出力
                ' In deviation modes TS1L accepts 0 up to half the difference of 0408 and 0406.
                ' With 100 and 0, a typed 49.99 truncates to 49.9 and is sent as 499.
                maxVal020E2 = (((getPVdecimal("0408")) - getPVdecimal("0406")) / 2)
                minVal020E2 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(7).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(7).Cells(4).Value * 10) / 10
                    If minVal020E2 <= inputVal And inputVal <= maxVal020E2 Then
                        SetSV("020E", inputVal * 10)
                        DataGridView_SET2.Rows(7).Cells(3).Value = getPVdecimal("020E")
                    Else
                        MsgBox("［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "4" Then '待機シーケンス付き偏差出力
                maxVal020E2 = (((getPVdecimal("0408")) - getPVdecimal("0406")) / 2)
                minVal020E2 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(7).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(7).Cells(4).Value * 10) / 10
                    If minVal020E2 <= inputVal And inputVal <= maxVal020E2 Then
                        SetSV("020E", inputVal * 10)
                        DataGridView_SET2.Rows(7).Cells(3).Value = getPVdecimal("020E")
                    Else
                        ' A 020C read-back outside "0" to "4" skips TS1L silently, with no message
                        ' and no write.
                        MsgBox("［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            'メニュー画面表示選択 3210：TS1L TS1 DO出力低側下限警報
            If DataGridView_SET2.Rows(7).Cells(6).Value = "OFF：非表示" Then
                ' 3210 sits outside the TS1L block, so it is written whether TS1L was accepted,
                ' rejected or skipped.
                SetSV("3210", "0")
                DataGridView_SET2.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(7).Cells(6).Value = "ON：表示" Then
                SetSV("3210", "1")
                DataGridView_SET2.Rows(7).Cells(5).Value = "ON：表示"
            End If

            '0210：TS1H TS1 DO出力上限警報
            Dim maxVal0210, minVal0210 As Single

            ' In modes 0 to 2, TS1H must be at least 3 above the value at 0406 and no higher than
            ' the value at 0408. With 0 and 100 read, 3 to 100 passes.
            If getPV("020C") = "0" Then '出力なし
                ' TS1L's absolute ceiling is 0408 minus 3, and TS1H's floor is 0406 plus 3. Each
                ' row is checked only against 0406 and 0408, never against the other row's value.
                maxVal0210 = getPVdecimal("0408")
                minVal0210 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_SET2.Rows(8).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(8).Cells(4).Value * 10) / 10
                    If minVal0210 <= inputVal And inputVal <= maxVal0210 Then
                        ' With 0406 at 0 and 0408 at 100, a typed 3.0 is the lowest accepted value
                        ' and is sent as 30, while 2.99 truncates to 2.9 and is rejected.
                        SetSV("0210", inputVal * 10)
                        DataGridView_SET2.Rows(8).Cells(3).Value = getPVdecimal("0210")
                    Else
                        MsgBox("［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "1" Then '絶対値出力
                maxVal0210 = getPVdecimal("0408")
                minVal0210 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_SET2.Rows(8).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(8).Cells(4).Value * 10) / 10
                    If minVal0210 <= inputVal And inputVal <= maxVal0210 Then
                        SetSV("0210", inputVal * 10)
                        DataGridView_SET2.Rows(8).Cells(3).Value = getPVdecimal("0210")
                    Else
                        MsgBox("［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "2" Then '待機シーケンス付き絶対値出力
                maxVal0210 = getPVdecimal("0408")
                minVal0210 = getPVdecimal("0406") + 3

                If IsNumeric(DataGridView_SET2.Rows(8).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(8).Cells(4).Value * 10) / 10
                    If minVal0210 <= inputVal And inputVal <= maxVal0210 Then
                        SetSV("0210", inputVal * 10)
                        DataGridView_SET2.Rows(8).Cells(3).Value = getPVdecimal("0210")
                    Else
                        MsgBox("［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "3" Then '偏差出力
                ' In deviation modes 3 and 4, TS1H accepts 0 up to half the difference of the
                ' values at 0408 and 0406, the same bound used for the hysteresis rows.
                maxVal0210 = (((getPVdecimal("0408")) - getPVdecimal("0406")) / 2)
                ' With 0406 at 20 and 0408 at 80, the ceiling is 30. A typed 30 is sent as 300,
                ' and 30.1 brings up the message.
                minVal0210 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(8).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(8).Cells(4).Value * 10) / 10
                    If minVal0210 <= inputVal And inputVal <= maxVal0210 Then
                        SetSV("0210", inputVal * 10)
                        DataGridView_SET2.Rows(8).Cells(3).Value = getPVdecimal("0210")
                    Else
                        MsgBox("［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("020C") = "4" Then '待機シーケンス付き偏差出力
                ' Mode 4 is the last test. When 020C reads 4, TS1H makes five reads of 020C here,
                ' on top of the five TS1L made above.
                maxVal0210 = (((getPVdecimal("0408")) - getPVdecimal("0406")) / 2)
                minVal0210 = 0.0

                If IsNumeric(DataGridView_SET2.Rows(8).Cells(4).Value) Then
                    Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(8).Cells(4).Value * 10) / 10
                    If minVal0210 <= inputVal And inputVal <= maxVal0210 Then
                        SetSV("0210", inputVal * 10)
                        DataGridView_SET2.Rows(8).Cells(3).Value = getPVdecimal("0210")
                    Else
                        MsgBox("［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            'メニュー画面表示選択 3212：TS1H TS1 DO出力上限警報
            If DataGridView_SET2.Rows(8).Cells(6).Value = "OFF：非表示" Then
                ' 3212 is written outside the TS1H block. It follows the same OFF/ON mapping to
                ' "0" and "1".
                SetSV("3212", "0")
                DataGridView_SET2.Rows(8).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET2.Rows(8).Cells(6).Value = "ON：表示" Then
                SetSV("3212", "1")
                DataGridView_SET2.Rows(8).Cells(5).Value = "ON：表示"
            End If

            '0212：T1HY T1IN/DO1ヒステリシス
            Dim maxVal0212, minVal0212 As Single

            ' This is the same half-difference bound as A1HY. With 100 and 0 read, 0 to 50 passes.
            maxVal0212 = (((getPVdecimal("0408")) - getPVdecimal("0406")) / 2)
            ' No mode is consulted for T1HY, so the bound is computed once from two reads taken at
            ' this point in the sequence.
            minVal0212 = 0.0

            If IsNumeric(DataGridView_SET2.Rows(9).Cells(4).Value) Then
                Dim inputVal As Single = Math.Truncate(DataGridView_SET2.Rows(9).Cells(4).Value * 10) / 10
                If minVal0212 <= inputVal And inputVal <= maxVal0212 Then
                    ' With 0406 at 0 and 0408 at 100, a typed 12.34 truncates to 12.3, is sent as
                    ' 123, and column 3 then shows the value read back from 0212.
                    SetSV("0212", inputVal * 10)
                    DataGridView_SET2.Rows(9).Cells(3).Value = getPVdecimal("0212")
                Else
                    ' Even after this message, the 3214 flag below still runs, because it depends
                    ' only on the cell being numeric.
                    MsgBox("［T1HY］設定範囲外です。正しい値を入力してください。")
                End If

                'メニュー画面表示選択 3214：T1HY T1IN/DO1ヒステリシス
                If DataGridView_SET2.Rows(9).Cells(6).Value = "OFF：非表示" Then
                    ' As with A1HY, 3214 is written only when the T1HY cell holds a number.
                    SetSV("3214", "0")
                    DataGridView_SET2.Rows(9).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET2.Rows(9).Cells(6).Value = "ON：表示" Then
                    SetSV("3214", "1")
                    ' This is the last write of the handler. Row 9's flag is the final exchange
                    ' before control returns to the form.
                    DataGridView_SET2.Rows(9).Cells(5).Value = "ON：表示"
                End If
            End If

        Else
            ' With the port closed, nothing is sent, no cell changes, and the poll timer keeps its
            ' current state.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
