Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '書込み
    Private Sub Button_write_SET5_Click(sender As Object, e As EventArgs) Handles Button_write_SET5.Click
        ' Writes the SET5 grid to the device one row at a time, top to bottom. Later range checks
        ' read values written by earlier steps, so the row order matters.
        If SerialPort1.IsOpen Then
            ' Polling is switched off before the first device access, and nothing in this handler
            ' switches it back on.
            Timer_getTemp.Enabled = False
            ' Column 4 holds the requested value and column 3 shows the current one. Columns 6 and
            ' 5 do the same for the display flag. Only an exact text match, including the
            ' full-width colon, causes a write. Any other text, blank included, writes nothing for
            ' that item.
            If DataGridView_SET5.Rows(0).Cells(4).Value = "0：無効" Then
                ' The mode goes out as the text "0". After the call, the current column is filled
                ' from the selected text rather than read back from the device, unlike the numeric
                ' rows further down.
                SetSV("0500", "0")
                ' The request cell is not cleared. A second click with the same selection writes
                ' 0500 again and overwrites the AT1 current value once more.
                DataGridView_SET5.Rows(0).Cells(3).Value = "0：無効"
                ' The AT1 row shows a different value per mode, so its current value is refreshed
                ' here to match the mode just chosen. These are the same two keys the AT1 step
                ' uses.
                DataGridView_SET5.Rows(7).Cells(3).Value = getPVdecimal("0002") 'AT1（加熱ON）
            ElseIf DataGridView_SET5.Rows(0).Cells(4).Value = "1：有効" Then
                ' Choosing "1" here changes which key the AT1 step writes. That step reads 0500
                ' back from the device instead of looking at this cell.
                SetSV("0500", "1")
                DataGridView_SET5.Rows(0).Cells(3).Value = "1：有効"
                ' In mode 1 the AT1 row shows 050E, the key whose upper bound in the AT1 step is
                ' PM1 rather than the full 0408 value.
                DataGridView_SET5.Rows(7).Cells(3).Value = getPVdecimal("050E") 'AT1（加熱ON（有効のとき））
            End If
            'SV0500
            If DataGridView_SET5.Rows(0).Cells(6).Value = "OFF：非表示" Then
                ' Display flags use their own keys, two apart per grid row: row 0 uses 3502, row 1
                ' uses 3504, and so on up to row 9 at 3514. From row 10 the keys sit one further
                ' step on, so row 10 uses 3518 and 3516 is never written.
                SetSV("3502", "0")
                DataGridView_SET5.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(0).Cells(6).Value = "ON：表示" Then
                ' Every display flag in this handler sends "1" for the ON choice and "0" for the
                ' OFF choice, and copies the chosen text into column 5 without a device read.
                SetSV("3502", "1")
                DataGridView_SET5.Rows(0).Cells(5).Value = "ON：表示"
            End If
            'PID制御
            If DataGridView_SET5.Rows(1).Cells(4).Value = "0：ノーマルPID" Then
                ' The control mode at 0502 follows the same pattern as 0500. It is a fixed
                ' two-choice write with no range check and no readback.
                SetSV("0502", "0")
                DataGridView_SET5.Rows(1).Cells(3).Value = "0：ノーマルPID"
            ElseIf DataGridView_SET5.Rows(1).Cells(4).Value = "1：ｵｰﾊﾞｰｼｭｰﾄ抑制" Then
                ' The match text is written in half-width katakana. A full-width spelling of the
                ' same words in the cell does not match, so nothing is written for this item.
                SetSV("0502", "1")
                DataGridView_SET5.Rows(1).Cells(3).Value = "1：ｵｰﾊﾞｰｼｭｰﾄ抑制"
            End If
            'SV0502
            If DataGridView_SET5.Rows(1).Cells(6).Value = "OFF：非表示" Then
                SetSV("3504", "0")
                DataGridView_SET5.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(1).Cells(6).Value = "ON：表示" Then
                SetSV("3504", "1")
                DataGridView_SET5.Rows(1).Cells(5).Value = "ON：表示"
            End If
            'オートチューニング
            If DataGridView_SET5.Rows(2).Cells(4).Value = "0（抑制：弱）" Then
                ' The device gets the leading digit of the chosen text, "0" to "2". The whole text
                ' is still compared, so a bare "1" typed into the cell writes nothing.
                SetSV("0504", "0")
                DataGridView_SET5.Rows(2).Cells(3).Value = "0（抑制：弱）"
            ElseIf DataGridView_SET5.Rows(2).Cells(4).Value = "1（抑制：中）" Then
                SetSV("0504", "1")
                DataGridView_SET5.Rows(2).Cells(3).Value = "1（抑制：中）"
            ElseIf DataGridView_SET5.Rows(2).Cells(4).Value = "2（抑制：強）" Then
                SetSV("0504", "2")
                DataGridView_SET5.Rows(2).Cells(3).Value = "2（抑制：強）"
            End If
            'SV0504
            If DataGridView_SET5.Rows(2).Cells(6).Value = "OFF：非表示" Then
                SetSV("3506", "0")
                DataGridView_SET5.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(2).Cells(6).Value = "ON：表示" Then
                SetSV("3506", "1")
                DataGridView_SET5.Rows(2).Cells(5).Value = "ON：表示"
            End If
            'PM1
            Dim v1_PM1_LL As Single = getPVdecimal("0406") 'LL
            ' Both PM1 bounds are read from the device once, before any PM1 write. For example,
            ' 0406 at 0.0 and 0408 at 400.0 allow PM1 from 0.0 to 395.0.
            Dim v1_PM1_UL As Single = getPVdecimal("0408") - 5 'UL-5
            ' Numeric text such as "12.5" passes this test and is multiplied directly in the next
            ' statement.
            If IsNumeric(DataGridView_SET5.Rows(3).Cells(4).Value) Then
                ' Input is cut, not rounded, to one decimal and sent in tenths. For example, 12.37
                ' becomes 12.3 and is written as 123.
                Dim v1_PM1 As Single = Math.Truncate(DataGridView_SET5.Rows(3).Cells(4).Value * 10) / 10
                ' Both ends are inclusive. Visual Basic's And evaluates both comparisons. With the
                ' bounds from the example above, 395.0 is accepted and 395.5 is rejected.
                If v1_PM1_LL <= v1_PM1 And v1_PM1 <= v1_PM1_UL Then
                    ' The scaled tenths are sent, not the typed value. Later steps read this same
                    ' key back as the PM1 bound for PM2, AT1 and AT2.
                    SetSV("0506", v1_PM1 * 10)
                    ' The current column shows what the device returns after the write, not the
                    ' typed text.
                    DataGridView_SET5.Rows(3).Cells(3).Value = getPVdecimal("0506")
                Else
                    ' A rejected value is not sent and the remaining steps still run. Values
                    ' already written earlier in this click stay written, and each rejected row
                    ' shows its own message box.
                    MsgBox("［PM1］設定範囲外です。正しい値を入力してください。")
                End If
                ' This display flag is written only when the value cell holds a number, so a blank
                ' value cell also leaves the flag unsent. All numeric rows work this way except
                ' SvS.
                If DataGridView_SET5.Rows(3).Cells(6).Value = "OFF：非表示" Then
                    ' This flag write also runs when the PM1 value was rejected just above. A flag
                    ' change therefore reaches the device even when the value change does not.
                    SetSV("3508", "0")
                    DataGridView_SET5.Rows(3).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(3).Cells(6).Value = "ON：表示" Then
                    SetSV("3508", "1")
                    DataGridView_SET5.Rows(3).Cells(5).Value = "ON：表示"
                End If
            End If
            'PM2
            If IsNumeric(DataGridView_SET5.Rows(4).Cells(4).Value) Then
                ' This uses the same one-decimal truncation as PM1, so 25.99 becomes 25.9 and
                ' would be written as 259.
                Dim v1_PM2 As Single = Math.Truncate(DataGridView_SET5.Rows(4).Cells(4).Value * 10) / 10
                ' PM2's lower bound is the PM1 value read back from the device after the PM1 step,
                ' so a PM1 change made in this same click already counts. Moving this step above
                ' PM1 would check against the old PM1. The upper bound is the same 0408 minus 5
                ' used for PM1.
                If getPVdecimal("0506") <= v1_PM2 And v1_PM2 <= getPVdecimal("0408") - 5 Then
                    ' Once this write succeeds, 0508 holds the new PM2. The AT2 check reads it as
                    ' an upper bound and the AT3 check reads it as a lower bound.
                    SetSV("0508", v1_PM2 * 10)
                    DataGridView_SET5.Rows(4).Cells(3).Value = getPVdecimal("0508")
                Else
                    MsgBox("［PM2］設定範囲外です。正しい値を入力してください。")
                End If
                ' The row 4 flag goes to 350A. As with PM1, it is written whether or not the PM2
                ' value passed its range check.
                If DataGridView_SET5.Rows(4).Cells(6).Value = "OFF：非表示" Then
                    SetSV("350A", "0")
                    DataGridView_SET5.Rows(4).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(4).Cells(6).Value = "ON：表示" Then
                    SetSV("350A", "1")
                    DataGridView_SET5.Rows(4).Cells(5).Value = "ON：表示"
                End If
            End If
            'AtG
            If IsNumeric(DataGridView_SET5.Rows(5).Cells(4).Value) Then
                ' AtG is cut to one decimal. 5.55 becomes 5.5 and would be written as 55.
                Dim v1_AtG As Single = Math.Truncate(DataGridView_SET5.Rows(5).Cells(4).Value * 10) / 10
                ' The lower bound of 0.1 rejects zero. 10.0 is written as 100.
                If 0.1 <= v1_AtG And v1_AtG <= 10.0 Then
                    ' The value is sent in tenths, so 5.5 goes to 050A as 55. Column 3 then shows
                    ' the device's reply, not the typed text.
                    SetSV("050A", v1_AtG * 10)
                    DataGridView_SET5.Rows(5).Cells(3).Value = getPVdecimal("050A")
                Else
                    MsgBox("［AtG］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(5).Cells(6).Value = "OFF：非表示" Then
                    SetSV("350C", "0")
                    DataGridView_SET5.Rows(5).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(5).Cells(6).Value = "ON：表示" Then
                    SetSV("350C", "1")
                    DataGridView_SET5.Rows(5).Cells(5).Value = "ON：表示"
                End If
            End If
            'AtC
            If IsNumeric(DataGridView_SET5.Rows(6).Cells(4).Value) Then
                ' Truncation goes toward zero, so a small negative entry such as -0.05 becomes
                ' zero and passes the 0.0 lower bound below.
                Dim v1_AtC As Single = Math.Truncate(DataGridView_SET5.Rows(6).Cells(4).Value * 10) / 10
                ' Both ends are inclusive. 99.05 truncates to 99.0 and is accepted and written as
                ' 990, while 99.5 is rejected.
                If 0.0 <= v1_AtC And v1_AtC <= 99.0 Then
                    SetSV("050C", v1_AtC * 10)
                    DataGridView_SET5.Rows(6).Cells(3).Value = getPVdecimal("050C")
                Else
                    MsgBox("［AtC］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(6).Cells(6).Value = "OFF：非表示" Then
                    SetSV("350E", "0")
                    DataGridView_SET5.Rows(6).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(6).Cells(6).Value = "ON：表示" Then
                    SetSV("350E", "1")
                    DataGridView_SET5.Rows(6).Cells(5).Value = "ON：表示"
                End If
            End If
            'AT1
            If IsNumeric(DataGridView_SET5.Rows(7).Cells(4).Value) Then
                ' AT1 is cut to one decimal before any bound is checked, so the checks below see
                ' the truncated value.
                Dim v1_AT1 As Single = Math.Truncate(DataGridView_SET5.Rows(7).Cells(4).Value * 10) / 10
                ' The AT1 target follows the 0500 mode as read back after the write at the top of
                ' this handler. "0" sends it to 0002 and "1" sends it to 050E. Any other reply
                ' writes no AT1 value, though the display flag below is still written.
                If getPV("0500") = "0" Then 'SV0500=加熱ON
                    ' In mode 0 the bounds are the full 0406 to 0408 span.
                    If getPVdecimal("0406") <= v1_AT1 And v1_AT1 <= getPVdecimal("0408") Then
                        ' Key 0002 is the same one the mode-0 branch at the top of the handler
                        ' reads to refresh this row's current value.
                        SetSV("0002", v1_AT1 * 10)
                        DataGridView_SET5.Rows(7).Cells(3).Value = getPVdecimal("0002")
                    Else
                        MsgBox("［AT1］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf getPV("0500") = "1" Then 'SV0500=加熱ON(有効のとき)
                    ' In mode 1 the upper bound is PM1 (0506), so AT1 cannot be set above PM1.
                    If getPVdecimal("0406") <= v1_AT1 And v1_AT1 <= getPVdecimal("0506") Then
                        ' For example, with PM1 at 150.0 the value 150.0 is accepted and written
                        ' to 050E as 1500, while 150.5 is rejected.
                        SetSV("050E", v1_AT1 * 10)
                        DataGridView_SET5.Rows(7).Cells(3).Value = getPVdecimal("050E")
                    Else
                        MsgBox("［AT1］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
                ' This flag is reached after either mode branch, and also when getPV returned
                ' neither "0" nor "1" and no AT1 value was written.
                If DataGridView_SET5.Rows(7).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3510", "0")
                    DataGridView_SET5.Rows(7).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(7).Cells(6).Value = "ON：表示" Then
                    SetSV("3510", "1")
                    DataGridView_SET5.Rows(7).Cells(5).Value = "ON：表示"
                End If
            End If
            'AT2
            If IsNumeric(DataGridView_SET5.Rows(8).Cells(4).Value) Then
                Dim v1_AT2 As Single = Math.Truncate(DataGridView_SET5.Rows(8).Cells(4).Value * 10) / 10
                ' AT2 must lie between PM1 (0506) and PM2 (0508) as the device now reports them,
                ' so this step must stay after both. With the AT1 and AT3 steps, the order kept is
                ' LL ≤ AT1 ≤ PM1 ≤ AT2 ≤ PM2 ≤ AT3 ≤ UL, where AT1 is capped by PM1 only in mode
                ' 1.
                If getPVdecimal("0506") <= v1_AT2 And v1_AT2 <= getPVdecimal("0508") Then
                    ' For example, with PM1 at 100.0 and PM2 at 200.0, an AT2 of 150.0 is accepted
                    ' and written to 0512 as 1500, while 99.5 is rejected.
                    SetSV("0512", v1_AT2 * 10)
                    DataGridView_SET5.Rows(8).Cells(3).Value = getPVdecimal("0512")
                Else
                    MsgBox("［AT2］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(8).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3512", "0")
                    DataGridView_SET5.Rows(8).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(8).Cells(6).Value = "ON：表示" Then
                    SetSV("3512", "1")
                    DataGridView_SET5.Rows(8).Cells(5).Value = "ON：表示"
                End If
            End If
            'AT3
            If IsNumeric(DataGridView_SET5.Rows(9).Cells(4).Value) Then
                Dim v1_AT3 As Single = Math.Truncate(DataGridView_SET5.Rows(9).Cells(4).Value * 10) / 10
                ' AT3 runs from PM2 (0508) up to the full 0408 value, without the minus 5 used for
                ' PM1 and PM2.
                If getPVdecimal("0508") <= v1_AT3 And v1_AT3 <= getPVdecimal("0408") Then
                    ' The value is written to 0516 in tenths. Column 3 then shows the device's
                    ' reading of the same key.
                    SetSV("0516", v1_AT3 * 10)
                    DataGridView_SET5.Rows(9).Cells(3).Value = getPVdecimal("0516")
                Else
                    MsgBox("［AT3］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(9).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3514", "0")
                    DataGridView_SET5.Rows(9).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(9).Cells(6).Value = "ON：表示" Then
                    SetSV("3514", "1")
                    DataGridView_SET5.Rows(9).Cells(5).Value = "ON：表示"
                End If
            End If
            'P1
            If IsNumeric(DataGridView_SET5.Rows(10).Cells(4).Value) Then
                ' P1 uses the tenths pattern with fixed limits that do not depend on any other
                ' row.
                Dim v1_P1 As Single = Math.Truncate(DataGridView_SET5.Rows(10).Cells(4).Value * 10) / 10
                ' Both limits are fixed, so P1 does not depend on the order of the earlier steps.
                ' 200.0 is accepted and written as 2000.
                If 0.0 <= v1_P1 And v1_P1 <= 200.0 Then
                    SetSV("051C", v1_P1 * 10)
                    DataGridView_SET5.Rows(10).Cells(3).Value = getPVdecimal("051C")
                Else
                    MsgBox("［P1］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(10).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3518", "0")
                    DataGridView_SET5.Rows(10).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(10).Cells(6).Value = "ON：表示" Then
                    SetSV("3518", "1")
                    DataGridView_SET5.Rows(10).Cells(5).Value = "ON：表示"
                End If
            End If
            'I1
            If IsNumeric(DataGridView_SET5.Rows(11).Cells(4).Value) Then
                ' The division by one returns a whole Double, which converts to the Integer
                ' exactly. 12.9 becomes 12 and -0.5 becomes 0.
                Dim v1_I1 As Integer = Math.Truncate(DataGridView_SET5.Rows(11).Cells(4).Value * 1) / 1
                If 0 <= v1_I1 And v1_I1 <= 3600 Then
                    ' Whole-number rows are sent unscaled, so an I1 of 90 goes to 051E as 90.
                    SetSV("051E", v1_I1)
                    ' Whole-number rows read back with getPV, while the tenths rows use
                    ' getPVdecimal.
                    DataGridView_SET5.Rows(11).Cells(3).Value = getPV("051E")
                Else
                    MsgBox("［I1］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(11).Cells(6).Value = "OFF：非表示" Then
                    SetSV("351A", "0")
                    DataGridView_SET5.Rows(11).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(11).Cells(6).Value = "ON：表示" Then
                    SetSV("351A", "1")
                    DataGridView_SET5.Rows(11).Cells(5).Value = "ON：表示"
                End If
            End If
            'd1
            If IsNumeric(DataGridView_SET5.Rows(12).Cells(4).Value) Then
                ' d1 is handled exactly like I1, with the same 0 to 3600 limits, but writes key
                ' 0520 and flag 351C.
                Dim v1_d1 As Integer = Math.Truncate(DataGridView_SET5.Rows(12).Cells(4).Value * 1) / 1
                If 0 <= v1_d1 And v1_d1 <= 3600 Then
                    SetSV("0520", v1_d1)
                    DataGridView_SET5.Rows(12).Cells(3).Value = getPV("0520")
                Else
                    MsgBox("［d1］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(12).Cells(6).Value = "OFF：非表示" Then
                    SetSV("351C", "0")
                    DataGridView_SET5.Rows(12).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(12).Cells(6).Value = "ON：表示" Then
                    SetSV("351C", "1")
                    DataGridView_SET5.Rows(12).Cells(5).Value = "ON：表示"
                End If
            End If
            'P2
            If IsNumeric(DataGridView_SET5.Rows(13).Cells(4).Value) Then
                ' The P2, I2 and d2 rows repeat the P1, I1 and d1 pattern with value keys 0522,
                ' 0524 and 0526 and flag keys 351E, 3520 and 3522.
                Dim v1_P2 As Single = Math.Truncate(DataGridView_SET5.Rows(13).Cells(4).Value * 10) / 10
                If 0.0 <= v1_P2 And v1_P2 <= 200.0 Then
                    SetSV("0522", v1_P2 * 10)
                    DataGridView_SET5.Rows(13).Cells(3).Value = getPVdecimal("0522")
                Else
                    MsgBox("［P2］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(13).Cells(6).Value = "OFF：非表示" Then
                    SetSV("351E", "0")
                    DataGridView_SET5.Rows(13).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(13).Cells(6).Value = "ON：表示" Then
                    SetSV("351E", "1")
                    DataGridView_SET5.Rows(13).Cells(5).Value = "ON：表示"
                End If
            End If
            'I2
            If IsNumeric(DataGridView_SET5.Rows(14).Cells(4).Value) Then
                ' The whole-number truncation works as for I1, so 3600.7 becomes 3600 and is
                ' accepted.
                Dim v1_I2 As Integer = Math.Truncate(DataGridView_SET5.Rows(14).Cells(4).Value * 1) / 1
                If 0 <= v1_I2 And v1_I2 <= 3600 Then
                    SetSV("0524", v1_I2)
                    DataGridView_SET5.Rows(14).Cells(3).Value = getPV("0524")
                Else
                    MsgBox("［I2］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(14).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3520", "0")
                    DataGridView_SET5.Rows(14).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(14).Cells(6).Value = "ON：表示" Then
                    SetSV("3520", "1")
                    DataGridView_SET5.Rows(14).Cells(5).Value = "ON：表示"
                End If
            End If
            'd2
            If IsNumeric(DataGridView_SET5.Rows(15).Cells(4).Value) Then
                ' d2 accepts 0 to 3600 inclusive. An entry of 3601 is rejected and nothing is sent
                ' to 0526.
                Dim v1_d2 As Integer = Math.Truncate(DataGridView_SET5.Rows(15).Cells(4).Value * 1) / 1
                If 0 <= v1_d2 And v1_d2 <= 3600 Then
                    SetSV("0526", v1_d2)
                    DataGridView_SET5.Rows(15).Cells(3).Value = getPV("0526")
                Else
                    MsgBox("［d2］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(15).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3522", "0")
                    DataGridView_SET5.Rows(15).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(15).Cells(6).Value = "ON：表示" Then
                    SetSV("3522", "1")
                    DataGridView_SET5.Rows(15).Cells(5).Value = "ON：表示"
                End If
            End If
            'P3
            If IsNumeric(DataGridView_SET5.Rows(16).Cells(4).Value) Then
                ' The P3, I3 and d3 rows are the third set in the same layout, with value keys
                ' 0528, 052A and 052C.
                Dim v1_P3 As Single = Math.Truncate(DataGridView_SET5.Rows(16).Cells(4).Value * 10) / 10
                If 0.0 <= v1_P3 And v1_P3 <= 200.0 Then
                    SetSV("0528", v1_P3 * 10)
                    DataGridView_SET5.Rows(16).Cells(3).Value = getPVdecimal("0528")
                Else
                    MsgBox("［P3］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(16).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3524", "0")
                    DataGridView_SET5.Rows(16).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(16).Cells(6).Value = "ON：表示" Then
                    SetSV("3524", "1")
                    DataGridView_SET5.Rows(16).Cells(5).Value = "ON：表示"
                End If
            End If
            'I3
            If IsNumeric(DataGridView_SET5.Rows(17).Cells(4).Value) Then
                ' There is no multiply here, but the result matches the other whole-number rows.
                Dim v1_I3 As Integer = Math.Truncate(DataGridView_SET5.Rows(17).Cells(4).Value) / 1
                ' For example, 4000 fails this check, and the flag below is still written for row
                ' 17.
                If 0 <= v1_I3 And v1_I3 <= 3600 Then
                    SetSV("052A", v1_I3)
                    DataGridView_SET5.Rows(17).Cells(3).Value = getPV("052A")
                Else
                    MsgBox("［I3］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(17).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3526", "0")
                    DataGridView_SET5.Rows(17).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(17).Cells(6).Value = "ON：表示" Then
                    SetSV("3526", "1")
                    DataGridView_SET5.Rows(17).Cells(5).Value = "ON：表示"
                End If
            End If
            'd3
            If IsNumeric(DataGridView_SET5.Rows(18).Cells(4).Value) Then
                ' d3 is the last whole-number row. From here on, every numeric value is scaled
                ' before it is sent.
                Dim v1_d3 As Integer = Math.Truncate(DataGridView_SET5.Rows(18).Cells(4).Value * 1) / 1
                If 0 <= v1_d3 And v1_d3 <= 3600 Then
                    SetSV("052C", v1_d3)
                    DataGridView_SET5.Rows(18).Cells(3).Value = getPV("052C")
                Else
                    MsgBox("［d3］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(18).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3528", "0")
                    DataGridView_SET5.Rows(18).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(18).Cells(6).Value = "ON：表示" Then
                    SetSV("3528", "1")
                    DataGridView_SET5.Rows(18).Cells(5).Value = "ON：表示"
                End If
            End If
            ' HYS may be at most half the 0406 to 0408 span, read once here. Example: 0.0 and
            ' 400.0 give an upper limit of 200.0.
            Dim v1_HYS_UL As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            'HYS
            If IsNumeric(DataGridView_SET5.Rows(19).Cells(4).Value) Then
                ' HYS uses the shared span limit. 200.05 truncates to 200.0, so with the earlier
                ' example span it is accepted.
                Dim v1_HYS As Single = Math.Truncate(DataGridView_SET5.Rows(19).Cells(4).Value * 10) / 10
                ' If the device reports 0408 below 0406, the limit is negative and every entry
                ' fails this check.
                If 0.0 <= v1_HYS And v1_HYS <= v1_HYS_UL Then
                    ' The value is written in tenths, so a hysteresis of 2.5 goes to 052E as 25.
                    SetSV("052E", v1_HYS * 10)
                    DataGridView_SET5.Rows(19).Cells(3).Value = getPVdecimal("052E")
                Else
                    MsgBox("［HYS］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(19).Cells(6).Value = "OFF：非表示" Then
                    SetSV("352A", "0")
                    DataGridView_SET5.Rows(19).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(19).Cells(6).Value = "ON：表示" Then
                    SetSV("352A", "1")
                    DataGridView_SET5.Rows(19).Cells(5).Value = "ON：表示"
                End If
            End If
            'Pbb
            If IsNumeric(DataGridView_SET5.Rows(20).Cells(4).Value) Then
                ' Negative values are allowed, and truncation goes toward zero. For example,
                ' -12.37 becomes -12.3 and is written as -123.
                Dim v1_Pbb As Single = Math.Truncate(DataGridView_SET5.Rows(20).Cells(4).Value * 10) / 10
                ' The limits are symmetric. -100.0 is accepted and written as -1000, while -100.5
                ' is rejected.
                If (-100.0) <= v1_Pbb And v1_Pbb <= 100.0 Then
                    SetSV("0530", v1_Pbb * 10)
                    DataGridView_SET5.Rows(20).Cells(3).Value = getPVdecimal("0530")
                Else
                    MsgBox("［Pbb］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(20).Cells(6).Value = "OFF：非表示" Then
                    SetSV("352C", "0")
                    DataGridView_SET5.Rows(20).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(20).Cells(6).Value = "ON：表示" Then
                    SetSV("352C", "1")
                    DataGridView_SET5.Rows(20).Cells(5).Value = "ON：表示"
                End If
            End If
            'Ar
            If IsNumeric(DataGridView_SET5.Rows(21).Cells(4).Value) Then
                ' Ar uses the one-decimal truncation used by most rows, so 110.09 becomes 110.0.
                Dim v1_Ar As Single = Math.Truncate(DataGridView_SET5.Rows(21).Cells(4).Value * 10) / 10
                ' 110.0 is accepted and written to 0532 as 1100, while 110.5 is rejected.
                If 0.0 <= v1_Ar And v1_Ar <= 110.0 Then
                    SetSV("0532", v1_Ar * 10)
                    DataGridView_SET5.Rows(21).Cells(3).Value = getPVdecimal("0532")
                Else
                    MsgBox("［Ar］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(21).Cells(6).Value = "OFF：非表示" Then
                    SetSV("352E", "0")
                    DataGridView_SET5.Rows(21).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(21).Cells(6).Value = "ON：表示" Then
                    SetSV("352E", "1")
                    DataGridView_SET5.Rows(21).Cells(5).Value = "ON：表示"
                End If
            End If
            'tC
            If IsNumeric(DataGridView_SET5.Rows(22).Cells(4).Value) Then
                ' Truncation happens before the zero check, so an entry of 0.05 becomes 0.0 and is
                ' rejected below.
                Dim v1_tC As Single = Math.Truncate(DataGridView_SET5.Rows(22).Cells(4).Value * 10) / 10
                ' Zero is rejected here too. 120.0 is written as 1200.
                If 0.1 <= v1_tC And v1_tC <= 120.0 Then
                    SetSV("0534", v1_tC * 10)
                    DataGridView_SET5.Rows(22).Cells(3).Value = getPVdecimal("0534")
                Else
                    MsgBox("［tC］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(22).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3530", "0")
                    DataGridView_SET5.Rows(22).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(22).Cells(6).Value = "ON：表示" Then
                    SetSV("3530", "1")
                    DataGridView_SET5.Rows(22).Cells(5).Value = "ON：表示"
                End If
            End If
            'CA
            If DataGridView_SET5.Rows(23).Cells(6).Value = "OFF：非表示" Then
                ' This row has only a display flag. Its value cell is never read or written here.
                SetSV("3532", "0")
                DataGridView_SET5.Rows(23).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(23).Cells(6).Value = "ON：表示" Then
                SetSV("3532", "1")
                DataGridView_SET5.Rows(23).Cells(5).Value = "ON：表示"
            End If
            'UL1
            If DataGridView_SET5.Rows(24).Cells(6).Value = "OFF：非表示" Then
                ' UL1 is also flag-only, and the row 24 value cell is ignored.
                SetSV("3534", "0")
                DataGridView_SET5.Rows(24).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(24).Cells(6).Value = "ON：表示" Then
                SetSV("3534", "1")
                DataGridView_SET5.Rows(24).Cells(5).Value = "ON：表示"
            End If
            'AuG
            If IsNumeric(DataGridView_SET5.Rows(25).Cells(4).Value) Then
                ' AuG keeps one decimal, so 50.37 becomes 50.3 before the range check.
                Dim v1_AuG As Single = Math.Truncate(DataGridView_SET5.Rows(25).Cells(4).Value * 10) / 10
                ' Both ends are inclusive. 100.0 is accepted and written to 053A as 1000.
                If 0.0 <= v1_AuG And v1_AuG <= 100.0 Then
                    SetSV("053A", v1_AuG * 10)
                    DataGridView_SET5.Rows(25).Cells(3).Value = getPVdecimal("053A")
                Else
                    MsgBox("［AuG］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(25).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3536", "0")
                    DataGridView_SET5.Rows(25).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(25).Cells(6).Value = "ON：表示" Then
                    SetSV("3536", "1")
                    DataGridView_SET5.Rows(25).Cells(5).Value = "ON：表示"
                End If
            End If
            'PvG
            If IsNumeric(DataGridView_SET5.Rows(26).Cells(4).Value) Then
                ' PvG keeps three decimals and is sent in thousandths. For example, 1.2345 becomes
                ' 1.234 and is written as 1234.
                Dim v1_PvG As Single = Math.Truncate(DataGridView_SET5.Rows(26).Cells(4).Value * 1000) / 1000
                ' 0.5 is sent as 500 and 2.0 as 2000. An entry of 0.4999 truncates to 0.499 and is
                ' rejected.
                If 0.5 <= v1_PvG And v1_PvG <= 2.0 Then
                    SetSV("053C", v1_PvG * 1000)
                    ' The shown value is getPVdecimal scaled by a further 0.01, so it depends on
                    ' both scales.
                    DataGridView_SET5.Rows(26).Cells(3).Value = getPVdecimal("053C") * 0.01
                Else
                    MsgBox("［PvG］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(26).Cells(6).Value = "OFF：非表示" Then
                    SetSV("3538", "0")
                    DataGridView_SET5.Rows(26).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(26).Cells(6).Value = "ON：表示" Then
                    SetSV("3538", "1")
                    DataGridView_SET5.Rows(26).Cells(5).Value = "ON：表示"
                End If
            End If
            'PvS
            If IsNumeric(DataGridView_SET5.Rows(27).Cells(4).Value) Then
                ' PvS is truncated toward zero, so -12.37 becomes -12.3 before the symmetric
                ' check.
                Dim v1_PvS As Single = Math.Truncate(DataGridView_SET5.Rows(27).Cells(4).Value * 10) / 10
                ' Both ends are inclusive. -99.0 is accepted and written to 053E as -990.
                If (-99.0) <= v1_PvS And v1_PvS <= 99.0 Then
                    SetSV("053E", v1_PvS * 10)
                    DataGridView_SET5.Rows(27).Cells(3).Value = getPVdecimal("053E")
                Else
                    MsgBox("［PvS］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(27).Cells(6).Value = "OFF：非表示" Then
                    SetSV("353A", "0")
                    DataGridView_SET5.Rows(27).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(27).Cells(6).Value = "ON：表示" Then
                    SetSV("353A", "1")
                    DataGridView_SET5.Rows(27).Cells(5).Value = "ON：表示"
                End If
            End If
            'SvS
            If IsNumeric(DataGridView_SET5.Rows(28).Cells(4).Value) Then
                ' SvS has the same limits and tenths scaling as PvS, but writes 0540.
                Dim v1_SvS As Single = Math.Truncate(DataGridView_SET5.Rows(28).Cells(4).Value * 10) / 10
                If (-99.0) <= v1_SvS And v1_SvS <= 99.0 Then
                    SetSV("0540", v1_SvS * 10)
                    DataGridView_SET5.Rows(28).Cells(3).Value = getPVdecimal("0540")
                Else
                    MsgBox("［SvS］設定範囲外です。正しい値を入力してください。")
                End If
            End If
            'S0
            If DataGridView_SET5.Rows(28).Cells(6).Value = "OFF：非表示" Then
                ' This flag check sits outside the numeric If above, so the row 28 flag is written
                ' even when the SvS value cell is blank or not a number.
                SetSV("353C", "0")
                DataGridView_SET5.Rows(28).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(28).Cells(6).Value = "ON：表示" Then
                SetSV("353C", "1")
                DataGridView_SET5.Rows(28).Cells(5).Value = "ON：表示"
            End If
            'PdF
            If IsNumeric(DataGridView_SET5.Rows(29).Cells(4).Value) Then
                ' PdF keeps one decimal. For example, 12.37 becomes 12.3 and would be written to
                ' 0542 as 123.
                Dim v1_PdF As Single = Math.Truncate(DataGridView_SET5.Rows(29).Cells(4).Value * 10) / 10
                If 0.0 <= v1_PdF And v1_PdF <= 99.9 Then
                    ' The value is sent in tenths. An accepted 50.0 goes to 0542 as 500, and
                    ' column 3 then shows the device reading.
                    SetSV("0542", v1_PdF * 10)
                    DataGridView_SET5.Rows(29).Cells(3).Value = getPVdecimal("0542")
                Else
                    MsgBox("［PdF］設定範囲外です。正しい値を入力してください。")
                End If
                If DataGridView_SET5.Rows(29).Cells(6).Value = "OFF：非表示" Then
                    SetSV("353E", "0")
                    DataGridView_SET5.Rows(29).Cells(5).Value = "OFF：非表示"
                ElseIf DataGridView_SET5.Rows(29).Cells(6).Value = "ON：表示" Then
                    SetSV("353E", "1")
                    DataGridView_SET5.Rows(29).Cells(5).Value = "ON：表示"
                End If
            End If
            'プログラム運転有効
            If getPV("500A") = 0 Then
                ' 0544 is written only while 500A reads back as zero. The choice is a fixed
                ' two-option match, as in the mode rows at the top.
                If DataGridView_SET5.Rows(30).Cells(4).Value = "OFF：無効" Then
                    SetSV("0544", "0")
                    DataGridView_SET5.Rows(30).Cells(3).Value = "OFF：無効"
                ElseIf DataGridView_SET5.Rows(30).Cells(4).Value = "ON：有効" Then
                    SetSV("0544", "1")
                    DataGridView_SET5.Rows(30).Cells(3).Value = "ON：有効"
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_SET5.Rows(30).Cells(4).Value <> "" Then
                ' The refusal message appears and nothing is sent to 0544 in this click.
                MsgBox("プログラム運転有効設定は、運転停止中のみ設定変更可能です。")
                ' The current column is left unchanged, since nothing was sent.
                DataGridView_SET5.Rows(30).Cells(4).Value = ""
            End If
            'プログラム運転有効
            If DataGridView_SET5.Rows(30).Cells(6).Value = "OFF：非表示" Then
                ' The row 30 display flag is written in every case, including when the value
                ' change above was refused.
                SetSV("3540", "0")
                DataGridView_SET5.Rows(30).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(30).Cells(6).Value = "ON：表示" Then
                SetSV("3540", "1")
                DataGridView_SET5.Rows(30).Cells(5).Value = "ON：表示"
            End If
            'ダブル設定切換
            If DataGridView_SET5.Rows(31).Cells(6).Value = "OFF：非表示" Then
                ' The final row has only a display flag. After it the handler ends with polling
                ' still switched off.
                SetSV("3542", "0")
                DataGridView_SET5.Rows(31).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET5.Rows(31).Cells(6).Value = "ON：表示" Then
                SetSV("3542", "1")
                DataGridView_SET5.Rows(31).Cells(5).Value = "ON：表示"
            End If
        Else
            ' Nothing is sent and the grid is left unchanged while the port is closed.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
