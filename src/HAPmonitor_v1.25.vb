' Writes the step-5 settings typed into the DataGridView_STP5 grid to the device over the serial
' port, one grid row at a time. For each row it takes the new entry from column 4 and checks it
' against limits that are themselves read from the device through getPV or getPVdecimal. It then
' sends the entry with SetSV under that row's fixed key and refills column 3, either with a fresh
' read of the same key or with the chosen label. Rows 0 to 2 are written only while getPV("500A")
' returns 0; otherwise a typed entry is refused and cleared. Each selection row (alarm type,
' output selection) is written before the value rows that read it back to pick their range.
' Numeric entries are truncated to whole units or to one decimal, and the one-decimal ones are
' multiplied by 10 before sending.
Imports System.IO.Ports


Partial Public Class HAPmonitor_v1
    Inherits Form


    ''' <summary>
    ''' Click handler for the step-5 write button. Rows are handled independently and in grid order.
    ''' A blank or non-numeric cell skips only its own row. An out-of-range value shows a message
    ''' for its row, and processing carries on with the next row, so one click can write some rows
    ''' and refuse others. Every limit, write and confirmation is a separate SetSV/getPV exchange
    ''' made in sequence on the UI thread, so one click performs dozens of serial exchanges before
    ''' it returns.
    ''' </summary>
    Private Sub Button_write_STP5_Click(sender As Object, e As EventArgs) Handles Button_write_STP5.Click

        ' Only the port's open state is tested here. All limits and run-state checks below come
        ' from talking to the device, so none of them is meaningful unless this test passes.
        If SerialPort1.IsOpen Then
            ' MsgBox runs a modal message loop, and an enabled timer can still raise Tick while a
            ' message box is shown. Disabling the timer before any exchange keeps its Tick handler
            ' from running between this handler's writes and reads. This method leaves the timer
            ' disabled when it returns.
            Timer_getTemp.Enabled = False

            '★ステップ5
            '***[PtM]ステップ時間***
            If getPV("500A") = 0 Then
                'コントローラのデータ単位：x.x [s]
                If IsNumeric(DataGridView_STP5.Rows(0).Cells(4).Value) Then
                    ' The cell holds an Object, and multiplying it by 1 converts it to Double by
                    ' late binding; IsNumeric has already accepted it, so the conversion does not
                    ' fail. Truncate drops the fraction toward zero, giving whole seconds. For
                    ' example, "12.9" becomes 12, and "-0.5" becomes 0, which then passes the
                    ' lower bound.
                    Dim step_time_STP5PtM As Single = CType(Math.Truncate(DataGridView_STP5.Rows(0).Cells(4).Value * 1) / 1, Single)
                    ' Accepts 0 through 5999 inclusive. Unlike the temperature rows, this value is
                    ' sent as is, without the multiply-by-10 step. VB's And evaluates both
                    ' comparisons, which makes no difference for plain comparisons like these.
                    If 0 <= step_time_STP5PtM And step_time_STP5PtM <= 5999 Then
                        SetSV("1600", step_time_STP5PtM) '揮発性
                        ' Column 3 is refilled from getPV("1600") rather than copied from column
                        ' 4, so it shows what the read returns after the write. Column 4 keeps the
                        ' typed entry.
                        DataGridView_STP5.Rows(0).Cells(3).Value = getPV("1600")
                    Else
                        If DataGridView_STP5.Rows(0).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［PtM］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                ElseIf Not IsNumeric(DataGridView_STP5.Rows(0).Cells(4).Value) Then
                    '入力しない場合ではなにもしない。
                End If
            Else
                ' Reached when getPV("500A") is non-zero. A typed step time is refused with a
                ' message and the cell is cleared, so the same entry is not sent again on the next
                ' click; an empty cell produces no message. getPV("500A") is read again here and
                ' separately for each of the three gated sections, so each section acts on its own
                ' fresh reading.
                If (getPV("500A") <> 0 And DataGridView_STP5.Rows(0).Cells(4).Value <> "") Then
                    MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP5.Rows(0).Cells(4).Value = ""
                End If
            End If

            '***運転状態設定***
            If getPV("500A") = 0 Then
                '0:熱風運転, 1:送風運転, 2:停止, 3:プログラム終了
                'コントローラのデータ単位：number
                If DataGridView_STP5.Rows(1).Cells(4).Value = "0：熱風運転" Then
                    ' The run-state dropdown text must match one of the four labels exactly,
                    ' including the full-width colon; the digit before the colon is what is sent
                    ' to 1602. Text that matches none, including a blank cell, sends nothing and
                    ' leaves column 3 as it was. Column 3 receives the label itself rather than a
                    ' read-back.
                    SetSV("1602", "0") '揮発性
                    DataGridView_STP5.Rows(1).Cells(3).Value = "0：熱風運転"
                ElseIf DataGridView_STP5.Rows(1).Cells(4).Value = "1：送風運転" Then
                    SetSV("1602", "1") '揮発性
                    DataGridView_STP5.Rows(1).Cells(3).Value = "1：送風運転"
                ElseIf DataGridView_STP5.Rows(1).Cells(4).Value = "2：停止" Then
                    SetSV("1602", "2") '揮発性
                    DataGridView_STP5.Rows(1).Cells(3).Value = "2：停止"
                ElseIf DataGridView_STP5.Rows(1).Cells(4).Value = "3：プログラム終了" Then
                    SetSV("1602", "3") '揮発性
                    DataGridView_STP5.Rows(1).Cells(3).Value = "3：プログラム終了"
                End If
            Else
                ' Same refusal as for step time: a non-empty run-state choice made while
                ' getPV("500A") is non-zero produces a message and is cleared from column 4.
                If (getPV("500A") <> 0 And DataGridView_STP5.Rows(1).Cells(4).Value <> "") Then
                    MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP5.Rows(1).Cells(4).Value = ""
                End If
            End If

            '***[SV]制御目標値***
            If getPV("500A") = 0 Then
                'コントローラのデータ単位：x.xx [℃]
                If IsNumeric(DataGridView_STP5.Rows(2).Cells(4).Value) Then
                    ' The setpoint is truncated toward zero to one decimal, not rounded. For
                    ' example, "85.67" gives 856.7, truncated to 856, divided by 10 to give 85.6;
                    ' "-3.25" gives -32.5, truncated to -32, giving -3.2.
                    Dim SV_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(2).Cells(4).Value * 10) / 10, Single)
                    ' The accepted range runs from the getPVdecimal("0406") reading to the
                    ' getPVdecimal("0408") reading, both inclusive, and both are read fresh on
                    ' every click. For example, with readings of 0.0 and 300.0: 300.0 is accepted,
                    ' "300.05" truncates to 300.0 and is accepted, and 300.1 is refused.
                    If getPVdecimal("0406") <= SV_STP5 And SV_STP5 <= getPVdecimal("0408") Then
                        ' The one-decimal value is multiplied by 10 before sending, so 85.6 goes
                        ' out as 856. Column 3 is then filled through getPVdecimal, the same call
                        ' that supplied the bounds above.
                        SetSV("1604", SV_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(2).Cells(3).Value = getPVdecimal("1604")
                    Else
                        If DataGridView_STP5.Rows(2).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［SV］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                ElseIf Not IsNumeric(DataGridView_STP5.Rows(2).Cells(4).Value) Then
                    '入力しない場合ではなにもしない。
                End If
            Else
                ' While getPV("500A") is non-zero, a typed setpoint is refused with a message and
                ' cleared, exactly like the step-time and run-state rows above.
                If (getPV("500A") <> 0 And DataGridView_STP5.Rows(2).Cells(4).Value <> "") Then
                    MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_STP5.Rows(2).Cells(4).Value = ""
                End If
            End If

            '***[Fr]ファン風量***
            'コントローラのデータ単位：x.x [m/min] * VS=10 の場合
            If IsNumeric(DataGridView_STP5.Rows(3).Cells(4).Value) Then
                ' Fan volume is not gated on getPV("500A"), so it is written whatever that reading
                ' is. Like step time, it is truncated to a whole number, for example "7.8" becomes
                ' 7, and sent without scaling.
                Dim Fr_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(3).Cells(4).Value * 1) / 1, Single)
                ' Bounds come from getPV, not getPVdecimal, for keys 040A and 040C, and both ends
                ' are inclusive. Column 3 is likewise refilled through getPV, keeping this row in
                ' whole units end to end.
                If getPV("040A") <= Fr_STP5 And Fr_STP5 <= getPV("040C") Then
                    SetSV("1606", Fr_STP5) '揮発性
                    DataGridView_STP5.Rows(3).Cells(3).Value = getPV("1606")
                Else
                    If DataGridView_STP5.Rows(3).Cells(4).Value <> "" Then
                        MsgBox("ステップ5［Fr］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[ALM](警報種類)***
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(4).Cells(4).Value = "0：(警報なし)" Then
                ' Maps the eleven alarm-type labels to the codes 0 to 10 at 1608; any other text,
                ' including a blank cell, writes nothing. This block must stay ahead of the AL1
                ' value section, which reads 1608 back to choose its range. Moved below it, AL1
                ' would be checked against the previously stored type. For example, choosing
                ' "5：(偏差上限警報)" sends "5", and the following section then takes the zero-based
                ' range.
                SetSV("1608", "0") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("1608", "1") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("1608", "2") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("1608", "3") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("1608", "4") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("1608", "5") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("1608", "6") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("1608", "7") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("1608", "8") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("1608", "9") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP5.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("1608", "10") '揮発性
                DataGridView_STP5.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            '***[AL1]警報***
            'コントローラのデータ単位：x.xx [℃]
            If getPV("1608") = "0" Then
                '0:(警報なし)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                ' Types 0 to 4 all use this range. Despite their names, Al1Hys_low_limit_STP5
                ' holds the upper bound (the 0408 reading plus 50) and Al1Hys_high_limit_STP5
                ' holds the lower bound (the 0406 reading), and the comparison below uses them
                ' that way. For example, with readings of 0.0 and 300.0, entries from 0.0 to 350.0
                ' are accepted.
                Dim Al1Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    ' The entry is truncated to one decimal in the same way as the setpoint, so
                    ' "120.99" becomes 120.9 before the range test.
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        ' The value is multiplied by 10 when sent to 160A, so 120.9 goes out as
                        ' 1209, and column 3 is refilled through getPVdecimal("160A").
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        ' If the entry is out of range, the row is not written and column 3 keeps
                        ' its previous content. Only the message tells the user the entry was
                        ' refused; column 4 is not cleared here.
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "1" Then
                '1:(絶対値上限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                ' Branches 1 to 4 repeat branch 0's limits and steps exactly. A change to the
                ' absolute-type range has to be made in all five branches to keep them consistent.
                Dim Al1Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "2" Then
                '2:(絶対値下限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                Dim Al1Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "3" Then
                '3:(待機シーケンス付き絶対値上限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                Dim Al1Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "4" Then
                '4:(待機シーケンス付き絶対値下限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                Dim Al1Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "5" Then
                '5:(偏差上限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                ' Types 5 to 10 use a zero-based range: the lower bound is 0 and the upper bound
                ' is the 0408 reading minus the 0406 reading. For example, with readings of 0.0
                ' and 300.0, entries from 0.0 to 300.0 are accepted, "300.09" truncates to 300.0
                ' and passes, and -0.1 is refused.
                Dim Al1Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "6" Then
                '6:(偏差下限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                ' Branches 6 to 10 repeat branch 5's zero-based range. As with the absolute types,
                ' an edit to the bounds must be copied to every branch of this group.
                Dim Al1Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "7" Then
                '7:(偏差上下限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al1Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "8" Then
                '8:(待機シーケンス付き偏差上限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al1Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "9" Then
                '9:(待機シーケンス付き偏差下限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al1Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1608") = "10" Then
                '10:(待機シーケンス付き偏差上下限警報)
                Dim Al1Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                ' No Else follows this last branch. If 1608 reads back as anything other than "0"
                ' to "10", the AL1 cell is ignored without a message and column 3 is left
                ' unchanged.
                Dim Al1Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(5).Cells(4).Value) Then
                    Dim Al1Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(5).Cells(4).Value * 10) / 10, Single)
                    If Al1Hys_high_limit_STP5 <= Al1Hys_set_STP5 And Al1Hys_set_STP5 <= Al1Hys_low_limit_STP5 Then
                        SetSV("160A", Al1Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
                    Else
                        If DataGridView_STP5.Rows(5).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            End If

            '***[A1HY]警報ヒステリシス***
            'コントローラのデータ単位：x.xx [℃]
            Dim A1Hystheresis_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
            ' The upper bound, half of the 0408 reading minus the 0406 reading, is computed before
            ' the numeric check, so both reads happen even when this cell is blank. With readings
            ' of 0.0 and 300.0 the limit is 150.0: "12.34" truncates to 12.3 and is sent as 123,
            ' 150.0 is accepted, and 150.1 or any negative entry is refused.
            If IsNumeric(DataGridView_STP5.Rows(6).Cells(4).Value) Then
                Dim A1Hystheresis_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(6).Cells(4).Value * 10) / 10, Single)
                If 0 <= A1Hystheresis_STP5 And A1Hystheresis_STP5 <= A1Hystheresis_high_limit_STP5 Then
                    SetSV("160C", A1Hystheresis_STP5 * 10) '揮発性
                    DataGridView_STP5.Rows(6).Cells(3).Value = getPVdecimal("160C")
                Else
                    If DataGridView_STP5.Rows(6).Cells(4).Value <> "" Then
                        MsgBox("ステップ5［A1HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[A1SX]警報出力***
            '0:OFF：自己保持なし, 1:ON：自己保持あり
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(7).Cells(4).Value = "ON：自己保持あり" Then
                ' "ON：自己保持あり" sends "1" and "OFF：自己保持なし" sends "0" to 160E. Any other text,
                ' including a blank cell, sends nothing. The match is exact, so a label edited in
                ' the dropdown's item list must be edited here too.
                SetSV("160E", "1") '揮発性
                DataGridView_STP5.Rows(7).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP5.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("160E", "0") '揮発性
                DataGridView_STP5.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            End If

            '***[A1D0]制御動作中警報出力***
            '0:OFF：警報表示しない, 1:ON：警報表示する
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(8).Cells(4).Value = "ON：警報表示する" Then
                ' Uses the same exact-label ON/OFF mapping as the row above, writing to 1610. As
                ' with every label row, column 3 receives the label text that was sent, not a
                ' value read back from the device.
                SetSV("1610", "1") '揮発性
                DataGridView_STP5.Rows(8).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP5.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1610", "0") '揮発性
                DataGridView_STP5.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            End If

            '***[AO1]制御中アナログ出力***
            '0:OFF：出力しない, 1:ON：出力する
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(9).Cells(4).Value = "ON：出力する" Then
                ' Same ON/OFF mapping for 1612. Because each label row writes only on an exact
                ' match, leaving the dropdown blank leaves the device's current choice untouched.
                SetSV("1612", "1") '揮発性
                DataGridView_STP5.Rows(9).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP5.Rows(9).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1612", "0") '揮発性
                DataGridView_STP5.Rows(9).Cells(3).Value = "OFF：出力しない"
            End If

            '***[T1SL]下限設定値選択***
            'データ単位：number
            '0:(出力なし), 1:(絶対値出力), 2:(待機シーケンス付き絶対値出力), 3:(偏差出力), 4:(待機シーケンス付き偏差出力)
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(10).Cells(4).Value = "0：(出力なし)" Then
                ' Maps the five output-selection labels to codes 0 to 4 at 1614. This block must
                ' come before both the T1SL and T1SH value sections, because each of them reads
                ' 1614 back to choose its range; reordering would validate those rows against the
                ' previous selection.
                SetSV("1614", "0") '揮発性
                DataGridView_STP5.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP5.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1614", "1") '揮発性
                DataGridView_STP5.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP5.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1614", "2") '揮発性
                DataGridView_STP5.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP5.Rows(10).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1614", "3") '揮発性
                DataGridView_STP5.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP5.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1614", "4") '揮発性
                DataGridView_STP5.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            '***[T1SL]下限設定値***
            'コントローラのデータ単位：x.xx [℃]
            If getPV("1614") = "0" Then
                ' Selections 0 to 2 take an absolute range from the 0406 reading up to the 0408
                ' reading minus 3. For example, with readings of 0.0 and 300.0, entries from 0.0
                ' to 297.0 are accepted; "297.05" truncates to 297.0 and passes.
                Dim T1SL_high_limit_STP5 As Single = CType(getPVdecimal("0408") - 3, Single)
                Dim T1SL_low_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(11).Cells(4).Value) Then
                    Dim T1SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(11).Cells(4).Value * 10) / 10, Single)
                    If T1SL_low_limit_STP5 <= T1SL_set_STP5 And T1SL_set_STP5 <= T1SL_high_limit_STP5 Then
                        SetSV("1616", T1SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616")
                    Else
                        ' This branch shows its message without the blank-cell test used in the
                        ' alarm rows. IsNumeric has already excluded a blank cell, so the
                        ' behaviour is the same: only a numeric out-of-range entry triggers the
                        ' message.
                        MsgBox("ステップ5［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "1" Then
                Dim T1SL_high_limit_STP5 As Single = CType(getPVdecimal("0408") - 3, Single)
                Dim T1SL_low_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(11).Cells(4).Value) Then
                    Dim T1SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(11).Cells(4).Value * 10) / 10, Single)
                    If T1SL_low_limit_STP5 <= T1SL_set_STP5 And T1SL_set_STP5 <= T1SL_high_limit_STP5 Then
                        SetSV("1616", T1SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616")
                    Else
                        MsgBox("ステップ5［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "2" Then
                Dim T1SL_high_limit_STP5 As Single = CType(getPVdecimal("0408") - 3, Single)
                Dim T1SL_low_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(11).Cells(4).Value) Then
                    Dim T1SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(11).Cells(4).Value * 10) / 10, Single)
                    If T1SL_low_limit_STP5 <= T1SL_set_STP5 And T1SL_set_STP5 <= T1SL_high_limit_STP5 Then
                        SetSV("1616", T1SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616")
                    Else
                        MsgBox("ステップ5［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "3" Then
                ' Selections 3 and 4 take a zero-based range up to half of the 0408 reading minus
                ' the 0406 reading. With readings of 0.0 and 300.0 that is 0.0 to 150.0, so an
                ' absolute-looking entry such as 200.0 is refused under these selections.
                Dim T1SL_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T1SL_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(11).Cells(4).Value) Then
                    Dim T1SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(11).Cells(4).Value * 10) / 10, Single)
                    If T1SL_low_limit_STP5 <= T1SL_set_STP5 And T1SL_set_STP5 <= T1SL_high_limit_STP5 Then
                        SetSV("1616", T1SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616")
                    Else
                        MsgBox("ステップ5［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "4" Then
                ' This branch repeats selection 3's half-span range. If 1614 reads as anything
                ' outside "0" to "4", no branch runs and the T1SL cell is ignored without a
                ' message.
                Dim T1SL_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T1SL_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(11).Cells(4).Value) Then
                    Dim T1SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(11).Cells(4).Value * 10) / 10, Single)
                    If T1SL_low_limit_STP5 <= T1SL_set_STP5 And T1SL_set_STP5 <= T1SL_high_limit_STP5 Then
                        SetSV("1616", T1SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616")
                    Else
                        MsgBox("ステップ5［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[T1SH]上限設定値***
            'コントローラのデータ単位：xx.x [℃]
            If getPV("1614") = "0" Then
                ' For selections 0 to 2 the upper-limit row takes the 0406 reading plus 3 up to
                ' the 0408 reading. For example, with readings of 0.0 and 300.0, entries from 3.0
                ' to 300.0 are accepted, mirroring the lower-limit row's 0.0 to 297.0 offset by
                ' the same 3.
                Dim T1SH_high_limit_STP5 As Single = CType(getPVdecimal("0408"), Single)
                Dim T1SH_low_limit_STP5 As Single = CType(getPVdecimal("0406") + 3, Single)
                If IsNumeric(DataGridView_STP5.Rows(12).Cells(4).Value) Then
                    Dim T1SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(12).Cells(4).Value * 10) / 10, Single)
                    If T1SH_low_limit_STP5 <= T1SH_set_STP5 And T1SH_set_STP5 <= T1SH_high_limit_STP5 Then
                        ' The value is multiplied by 10 before being sent to 1618, so 250.5 goes
                        ' out as 2505, and column 3 is filled from getPVdecimal("1618").
                        SetSV("1618", T1SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618")
                    Else
                        MsgBox("ステップ5［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "1" Then
                Dim T1SH_high_limit_STP5 As Single = CType(getPVdecimal("0408"), Single)
                Dim T1SH_low_limit_STP5 As Single = CType(getPVdecimal("0406") + 3, Single)
                If IsNumeric(DataGridView_STP5.Rows(12).Cells(4).Value) Then
                    Dim T1SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(12).Cells(4).Value * 10) / 10, Single)
                    If T1SH_low_limit_STP5 <= T1SH_set_STP5 And T1SH_set_STP5 <= T1SH_high_limit_STP5 Then
                        SetSV("1618", T1SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618")
                    Else
                        MsgBox("ステップ5［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "2" Then
                Dim T1SH_high_limit_STP5 As Single = CType(getPVdecimal("0408"), Single)
                Dim T1SH_low_limit_STP5 As Single = CType(getPVdecimal("0406") + 3, Single)
                If IsNumeric(DataGridView_STP5.Rows(12).Cells(4).Value) Then
                    Dim T1SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(12).Cells(4).Value * 10) / 10, Single)
                    If T1SH_low_limit_STP5 <= T1SH_set_STP5 And T1SH_set_STP5 <= T1SH_high_limit_STP5 Then
                        SetSV("1618", T1SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618")
                    Else
                        MsgBox("ステップ5［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "3" Then
                ' Selections 3 and 4 use the same zero-based, half-span range as the lower-limit
                ' row, and the entry is sent and read back through 1618 as above.
                Dim T1SH_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T1SH_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(12).Cells(4).Value) Then
                    Dim T1SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(12).Cells(4).Value * 10) / 10, Single)
                    If T1SH_low_limit_STP5 <= T1SH_set_STP5 And T1SH_set_STP5 <= T1SH_high_limit_STP5 Then
                        SetSV("1618", T1SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618")
                    Else
                        MsgBox("ステップ5［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1614") = "4" Then
                Dim T1SH_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T1SH_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(12).Cells(4).Value) Then
                    Dim T1SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(12).Cells(4).Value * 10) / 10, Single)
                    If T1SH_low_limit_STP5 <= T1SH_set_STP5 And T1SH_set_STP5 <= T1SH_high_limit_STP5 Then
                        SetSV("1618", T1SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618")
                    Else
                        MsgBox("ステップ5［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[T1HY]ヒステリシス
            'コントローラのデータ単位：xx.x [℃]
            Dim T1HY_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
            ' The range is 0 to half of the 0408 reading minus the 0406 reading, both inclusive,
            ' and a valid entry is sent to 161A multiplied by 10. For example, with readings of
            ' 0.0 and 300.0, "2.55" truncates to 2.5 and is sent as 25.
            If IsNumeric(DataGridView_STP5.Rows(13).Cells(4).Value) Then
                Dim T1HY_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(13).Cells(4).Value * 10) / 10, Single)
                If 0 <= T1HY_set_STP5 And T1HY_set_STP5 <= T1HY_high_limit_STP5 Then
                    SetSV("161A", T1HY_set_STP5 * 10) '揮発性
                    DataGridView_STP5.Rows(13).Cells(3).Value = getPVdecimal("161A")
                Else
                    MsgBox("ステップ5［T1HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            '***[A2SL](警報種類)***
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(14).Cells(4).Value = "0：(警報なし)" Then
                ' Second alarm type: the same eleven labels, mapped to codes 0 to 10, written to
                ' 161C. As with the first alarm, this write has to come before the AL2 value
                ' section, which reads 161C back to choose its range.
                SetSV("161C", "0") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("161C", "1") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("161C", "2") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("161C", "3") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("161C", "4") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("161C", "5") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("161C", "6") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("161C", "7") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("161C", "8") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("161C", "9") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP5.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("161C", "10") '揮発性
                DataGridView_STP5.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            '***[AL2]警報***
            'コントローラのデータ単位：x.xx [℃]
            If getPV("161C") = "0" Then
                '0:(警報なし)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                ' AL2 mirrors AL1 with 161C as the type and 161E as the value. For types 0 to 4
                ' the upper bound is held in Al2Hys_low_limit_STP5 (the 0408 reading plus 50) and
                ' the lower bound in Al2Hys_high_limit_STP5 (the 0406 reading).
                Dim Al2Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        ' The entry, truncated to one decimal, is multiplied by 10 and sent to
                        ' 161E, and column 3 is refilled through getPVdecimal("161E").
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "1" Then
                '1:(絶対値上限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                ' Branches 1 to 4 repeat the absolute range of branch 0. Keep them identical to
                ' one another and to the matching AL1 branches if the limits change.
                Dim Al2Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "2" Then
                '2:(絶対値下限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "3" Then
                '3:(待機シーケンス付き絶対値上限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "4" Then
                '4:(待機シーケンス付き絶対値下限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") + 50, Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "5" Then
                '5:(偏差上限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                ' Types 5 to 10 use the zero-based range up to the 0408 reading minus the 0406
                ' reading, the same as the first alarm's deviation types. For example, with
                ' readings of 0.0 and 300.0, 45.0 is accepted and -0.5 is refused.
                Dim Al2Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "6" Then
                '6:(偏差下限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "7" Then
                '7:(偏差上下限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "8" Then
                '8:(待機シーケンス付き偏差上限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "9" Then
                '9:(待機シーケンス付き偏差下限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                Dim Al2Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("161C") = "10" Then
                '10:(待機シーケンス付き偏差上下限警報)
                Dim Al2Hys_low_limit_STP5 As Single = CType(getPVdecimal("0408") - getPVdecimal("0406"), Single)
                ' This is the last type branch and has no Else, so a 161C reading outside "0" to
                ' "10" leaves the AL2 cell unused and shows no message.
                Dim Al2Hys_high_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(15).Cells(4).Value) Then
                    Dim Al2Hys_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(15).Cells(4).Value * 10) / 10, Single)
                    If Al2Hys_high_limit_STP5 <= Al2Hys_set_STP5 And Al2Hys_set_STP5 <= Al2Hys_low_limit_STP5 Then
                        SetSV("161E", Al2Hys_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
                    Else
                        If DataGridView_STP5.Rows(15).Cells(4).Value <> "" Then
                            MsgBox("ステップ5［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            End If

            '***[A2HY]警報ヒステリシス***
            'コントローラのデータ単位：x.xx [℃]
            Dim A2Hystheresis_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
            ' The second alarm's hysteresis uses the same zero to half-span range as the first and
            ' is written to 1620 multiplied by 10. With readings of 0.0 and 300.0, 150.0 is the
            ' largest value accepted.
            If IsNumeric(DataGridView_STP5.Rows(16).Cells(4).Value) Then
                Dim A2Hystheresis_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(16).Cells(4).Value * 10) / 10, Single)
                If 0 <= A2Hystheresis_STP5 And A2Hystheresis_STP5 <= A2Hystheresis_high_limit_STP5 Then
                    SetSV("1620", A2Hystheresis_STP5 * 10) '揮発性
                    DataGridView_STP5.Rows(16).Cells(3).Value = getPVdecimal("1620")
                Else
                    If DataGridView_STP5.Rows(16).Cells(4).Value <> "" Then
                        MsgBox("ステップ5［A2HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[A2SX]警報出力***
            '0:OFF：自己保持なし, 1:ON：自己保持あり
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(17).Cells(4).Value = "ON：自己保持あり" Then
                ' Same exact-label ON/OFF mapping as for the first alarm's output setting, writing
                ' "1" or "0" to 1622. Unmatched or blank text sends nothing.
                SetSV("1622", "1") '揮発性
                DataGridView_STP5.Rows(17).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP5.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("1622", "0") '揮発性
                DataGridView_STP5.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            End If

            '***[A2D0]制御動作中警報出力***
            '0:OFF：警報表示しない, 1:ON：警報表示する
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(18).Cells(4).Value = "ON：警報表示する" Then
                ' ON/OFF mapping for 1624. Column 3 takes the label that was sent, so after a
                ' write it matches column 4.
                SetSV("1624", "1") '揮発性
                DataGridView_STP5.Rows(18).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP5.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1624", "0") '揮発性
                DataGridView_STP5.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            End If

            '***[AO2]制御中アナログ出力***
            '0:OFF：出力しない, 1:ON：出力する
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(19).Cells(4).Value = "ON：出力する" Then
                ' ON/OFF mapping for 1626; this is the last label-only row before the second
                ' output-selection block.
                SetSV("1626", "1") '揮発性
                DataGridView_STP5.Rows(19).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP5.Rows(19).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1626", "0") '揮発性
                DataGridView_STP5.Rows(19).Cells(3).Value = "OFF：出力しない"
            End If

            '***[T2SL]下限設定値選択***
            'データ単位：number
            '0:(出力なし), 1:(絶対値出力), 2:(待機シーケンス付き絶対値出力), 3:(偏差出力), 4:(待機シーケンス付き偏差出力)
            'コントローラのデータ単位：number
            If DataGridView_STP5.Rows(20).Cells(4).Value = "0：(出力なし)" Then
                ' Maps the five output-selection labels to codes 0 to 4 at 1628. It must precede
                ' the T2SL and T2SH value sections, which read 1628 back to pick their ranges.
                SetSV("1628", "0") '揮発性
                DataGridView_STP5.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP5.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1628", "1") '揮発性
                DataGridView_STP5.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP5.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1628", "2") '揮発性
                DataGridView_STP5.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP5.Rows(20).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1628", "3") '揮発性
                DataGridView_STP5.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP5.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1628", "4") '揮発性
                DataGridView_STP5.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            '***[T2SL]下限設定値***
            'コントローラのデータ単位：x.xx [℃]
            If getPV("1628") = "0" Then
                ' For selections 0 to 2 the range runs from the 0406 reading to the 0408 reading
                ' minus 3, matching the first lower-limit row, and a valid entry is sent to 162A
                ' multiplied by 10.
                Dim T2SL_high_limit_STP5 As Single = CType(getPVdecimal("0408") - 3, Single)
                Dim T2SL_low_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(21).Cells(4).Value) Then
                    Dim T2SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(21).Cells(4).Value * 10) / 10, Single)
                    If T2SL_low_limit_STP5 <= T2SL_set_STP5 And T2SL_set_STP5 <= T2SL_high_limit_STP5 Then
                        SetSV("162A", T2SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A")
                    Else
                        MsgBox("ステップ5［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "1" Then
                Dim T2SL_high_limit_STP5 As Single = CType(getPVdecimal("0408") - 3, Single)
                Dim T2SL_low_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(21).Cells(4).Value) Then
                    Dim T2SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(21).Cells(4).Value * 10) / 10, Single)
                    If T2SL_low_limit_STP5 <= T2SL_set_STP5 And T2SL_set_STP5 <= T2SL_high_limit_STP5 Then
                        SetSV("162A", T2SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A")
                    Else
                        MsgBox("ステップ5［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "2" Then
                Dim T2SL_high_limit_STP5 As Single = CType(getPVdecimal("0408") - 3, Single)
                Dim T2SL_low_limit_STP5 As Single = CType(getPVdecimal("0406"), Single)
                If IsNumeric(DataGridView_STP5.Rows(21).Cells(4).Value) Then
                    Dim T2SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(21).Cells(4).Value * 10) / 10, Single)
                    If T2SL_low_limit_STP5 <= T2SL_set_STP5 And T2SL_set_STP5 <= T2SL_high_limit_STP5 Then
                        SetSV("162A", T2SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A")
                    Else
                        MsgBox("ステップ5［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "3" Then
                ' Selections 3 and 4 use the zero-based, half-span range, for example 0.0 to 150.0
                ' with readings of 0.0 and 300.0. A 1628 reading outside "0" to "4" skips this row
                ' silently.
                Dim T2SL_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T2SL_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(21).Cells(4).Value) Then
                    Dim T2SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(21).Cells(4).Value * 10) / 10, Single)
                    If T2SL_low_limit_STP5 <= T2SL_set_STP5 And T2SL_set_STP5 <= T2SL_high_limit_STP5 Then
                        SetSV("162A", T2SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A")
                    Else
                        MsgBox("ステップ5［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "4" Then
                Dim T2SL_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T2SL_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(21).Cells(4).Value) Then
                    Dim T2SL_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(21).Cells(4).Value * 10) / 10, Single)
                    If T2SL_low_limit_STP5 <= T2SL_set_STP5 And T2SL_set_STP5 <= T2SL_high_limit_STP5 Then
                        SetSV("162A", T2SL_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A")
                    Else
                        MsgBox("ステップ5［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[T2SH]上限設定値***
            'コントローラのデータ単位：xx.x [℃]
            If getPV("1628") = "0" Then
                ' For selections 0 to 2 the range runs from the 0406 reading plus 3 to the 0408
                ' reading, for example 3.0 to 300.0, and a valid entry is sent to 162C multiplied
                ' by 10.
                Dim T2SH_high_limit_STP5 As Single = CType(getPVdecimal("0408"), Single)
                Dim T2SH_low_limit_STP5 As Single = CType(getPVdecimal("0406") + 3, Single)
                If IsNumeric(DataGridView_STP5.Rows(22).Cells(4).Value) Then
                    Dim T2SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(22).Cells(4).Value * 10) / 10, Single)
                    If T2SH_low_limit_STP5 <= T2SH_set_STP5 And T2SH_set_STP5 <= T2SH_high_limit_STP5 Then
                        SetSV("162C", T2SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C")
                    Else
                        MsgBox("ステップ5［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "1" Then
                Dim T2SH_high_limit_STP5 As Single = CType(getPVdecimal("0408"), Single)
                Dim T2SH_low_limit_STP5 As Single = CType(getPVdecimal("0406") + 3, Single)
                If IsNumeric(DataGridView_STP5.Rows(22).Cells(4).Value) Then
                    Dim T2SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(22).Cells(4).Value * 10) / 10, Single)
                    If T2SH_low_limit_STP5 <= T2SH_set_STP5 And T2SH_set_STP5 <= T2SH_high_limit_STP5 Then
                        SetSV("162C", T2SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C")
                    Else
                        MsgBox("ステップ5［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "2" Then
                Dim T2SH_high_limit_STP5 As Single = CType(getPVdecimal("0408"), Single)
                Dim T2SH_low_limit_STP5 As Single = CType(getPVdecimal("0406") + 3, Single)
                If IsNumeric(DataGridView_STP5.Rows(22).Cells(4).Value) Then
                    Dim T2SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(22).Cells(4).Value * 10) / 10, Single)
                    If T2SH_low_limit_STP5 <= T2SH_set_STP5 And T2SH_set_STP5 <= T2SH_high_limit_STP5 Then
                        SetSV("162C", T2SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C")
                    Else
                        MsgBox("ステップ5［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "3" Then
                ' Selections 3 and 4 apply the same half-span range as the second lower-limit row.
                ' Out-of-range entries show a message and are not written.
                Dim T2SH_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T2SH_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(22).Cells(4).Value) Then
                    Dim T2SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(22).Cells(4).Value * 10) / 10, Single)
                    If T2SH_low_limit_STP5 <= T2SH_set_STP5 And T2SH_set_STP5 <= T2SH_high_limit_STP5 Then
                        SetSV("162C", T2SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C")
                    Else
                        MsgBox("ステップ5［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1628") = "4" Then
                Dim T2SH_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
                Dim T2SH_low_limit_STP5 As Single = CType(0, Single)
                If IsNumeric(DataGridView_STP5.Rows(22).Cells(4).Value) Then
                    Dim T2SH_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(22).Cells(4).Value * 10) / 10, Single)
                    If T2SH_low_limit_STP5 <= T2SH_set_STP5 And T2SH_set_STP5 <= T2SH_high_limit_STP5 Then
                        SetSV("162C", T2SH_set_STP5 * 10) '揮発性
                        DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C")
                    Else
                        MsgBox("ステップ5［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '***[T2HY]ヒステリシス
            'コントローラのデータ単位：xx.x [℃]
            Dim T2HY_high_limit_STP5 As Single = CType((getPVdecimal("0408") - getPVdecimal("0406")) * 0.5, Single)
            ' This is the last row of the grid. Its range runs from 0 to half of the 0408 reading
            ' minus the 0406 reading, and a valid entry goes to 162E multiplied by 10. For
            ' example, "10.07" becomes 10.0 and is sent as 100.
            If IsNumeric(DataGridView_STP5.Rows(23).Cells(4).Value) Then
                Dim T2HY_set_STP5 As Single = CType(Math.Truncate(DataGridView_STP5.Rows(23).Cells(4).Value * 10) / 10, Single)
                If 0 <= T2HY_set_STP5 And T2HY_set_STP5 <= T2HY_high_limit_STP5 Then
                    SetSV("162E", T2HY_set_STP5 * 10) '揮発性
                    DataGridView_STP5.Rows(23).Cells(3).Value = getPVdecimal("162E")
                Else
                    MsgBox("ステップ5［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

        Else
            ' Reached only when the port is closed. Nothing is read or written, no grid cell
            ' changes, and the timer keeps whatever state it had, because it is disabled only
            ' inside the open-port branch.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
