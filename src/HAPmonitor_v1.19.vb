' Writes the step-2 parameter table of the HAPmonitor_v1 form to the connected unit. On a click,
' each of the 24 rows of DataGridView_STP2 is taken from column 4, checked, and passed to SetSV
' under a four-character address from 1300 to 132E. Column 3 of the row is then refreshed, mostly
' by reading the same address back with getPV or getPVdecimal. Range limits come from reads of
' 0406 and 0408, and of 040A and 040C for Fr. The type selectors 1308, 1314, 131C and 1328 are
' written before the values whose ranges branch on the read-back type. One-decimal values travel
' as tenths, and step time, run state and SV are written only while getPV("500A") returns 0.
Imports System.Drawing.Drawing2D
Imports System.IO.Ports
Imports System.Security.Cryptography

Partial Public Class HAPmonitor_v1
    Inherits Form

    ''' <summary>
    ''' Runs on each click of Button_write_STP2. Every row is handled on its own. A row whose column
    ''' 4 is empty, non-numeric or not one of the listed choice texts is skipped without a message,
    ''' and no SetSV call is made for it, so the user can fill in only the rows to change. An
    ''' out-of-range number shows a message box, but the rows after it are still processed.
    ''' </summary>
    Private Sub Button_write_STP2_Click(sender As Object, e As EventArgs) Handles Button_write_STP2.Click

        ' Every getPV, getPVdecimal and SetSV call below sits inside this branch. When SerialPort1
        ' is not open, the whole sequence is skipped and control falls to the message at the end.
        If SerialPort1.IsOpen = True Then
            ' Turns Timer_getTemp off before the first register access, and this handler never
            ' turns it back on. The MsgBox calls below are modal and keep the message loop
            ' running, so a Windows Forms timer left enabled could tick in the middle of the
            ' sequence.
            Timer_getTemp.Enabled = False

            'ステップ2パラメータ書込み

            '事前データ初期化
            Dim AL1H, AL1L, AL2H, AL2L, DR, TS1H, TS1L, T1H, B, TS2H, TS2L, T2H As Single

            'ステップ2時間設定 1300
            If getPV("500A") = 0 Then
                ' Step time (1300) is the first of three settings written only while getPV("500A")
                ' returns 0. IsNumeric guards the arithmetic on the next line, because the cell
                ' holds an Object that late binding would otherwise try to convert. An empty or
                ' text cell simply skips the row.
                If IsNumeric(DataGridView_STP2.Rows(0).Cells(4).Value) = True Then
                    ' Multiplying by 1, truncating and dividing by 1 drops the fraction toward
                    ' zero. An entry of 12.9 becomes 12, and -0.5 becomes 0, which then passes the
                    ' range test.
                    Dim S As Single = (Math.Truncate(DataGridView_STP2.Rows(0).Cells(4).Value * 1)) / 1
                    ' The accepted range is 0 to 5999 inclusive. An entry of 6000 or -1 reaches
                    ' the out-of-range message, and nothing is written.
                    If S >= 0 And S <= 5999 Then
                        ' Step time is sent as the whole number itself with no scaling, unlike the
                        ' one-decimal settings further down, which are multiplied by 10.
                        SetSV("1300", S)
                        ' Column 3 is filled from a fresh getPV read after the write rather than
                        ' from the typed value, so it shows whatever the read of 1300 returns.
                        DataGridView_STP2.Rows(0).Cells(3).Value = getPV("1300")
                    Else
                        If DataGridView_STP2.Rows(0).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［PtM］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                ElseIf IsNumeric(DataGridView_STP2.Rows(0).Cells(4).Value) = False Then
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_STP2.Rows(0).Cells(4).Value <> "" Then
                ' Reached when getPV("500A") is not 0 and the cell holds something. In Visual
                ' Basic, Nothing compares equal to "", so an untouched cell also counts as empty
                ' and raises no message.
                MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                ' Clearing column 4 means the rejected entry is not tried again on the next click,
                ' and the message does not repeat for it.
                DataGridView_STP2.Rows(0).Cells(4).Value = ""
            End If

            '運転状態設定 1302
            If getPV("500A") = 0 Then
                ' Run state (1302) is chosen by exact text match against the four choice strings,
                ' including the full-width colon. Any other text, such as an edited or trimmed
                ' variant, matches none of the branches, and nothing is written.
                If DataGridView_STP2.Rows(1).Cells(4).Value = "0：熱風運転" Then
                    ' Each choice writes the number before its colon, 0 to 3. Column 3 is set to
                    ' the choice text itself rather than read back.
                    SetSV("1302", 0)
                    DataGridView_STP2.Rows(1).Cells(3).Value = "0：熱風運転"
                ElseIf DataGridView_STP2.Rows(1).Cells(4).Value = "1：送風運転" Then
                    SetSV("1302", 1)
                    DataGridView_STP2.Rows(1).Cells(3).Value = "1：送風運転"
                ElseIf DataGridView_STP2.Rows(1).Cells(4).Value = "2：停止" Then
                    SetSV("1302", 2)
                    DataGridView_STP2.Rows(1).Cells(3).Value = "2：停止"
                ElseIf DataGridView_STP2.Rows(1).Cells(4).Value = "3：プログラム終了" Then
                    SetSV("1302", 3)
                    DataGridView_STP2.Rows(1).Cells(3).Value = "3：プログラム終了"
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_STP2.Rows(1).Cells(4).Value <> "" Then
                ' Same stopped-only rule as step time: while getPV("500A") is non-zero, a pending
                ' run-state choice is rejected with a message and cleared.
                MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                DataGridView_STP2.Rows(1).Cells(4).Value = ""
            End If

            'ステップ2［SV］ 1304
            If getPV("500A") = 0 Then
                ' SV (1304) is the third stopped-only setting. The getPV("500A") test is repeated
                ' here, so that value is read again for each of the three settings.
                If IsNumeric(DataGridView_STP2.Rows(2).Cells(4).Value) = True Then
                    ' One-decimal settings are truncated to tenths, not rounded. For example,
                    ' 150.27 becomes 1502.7 after the multiply, 1502 after Truncate and 150.2
                    ' after the divide.
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(2).Cells(4).Value * 10)) / 10
                    ' SV must lie between the values getPVdecimal returns for 0406 and 0408, both
                    ' ends included. With 0.0 and 400.0 there, 150.2 is accepted and 400.1 is
                    ' refused. The same two reads bound most of the ranges further down.
                    If getPVdecimal("0406") <= PV And PV <= getPVdecimal("0408") Then
                        ' The value is sent in tenths, so 150.2 goes out as 1502. The read-back on
                        ' the next line uses getPVdecimal, the same reader the code uses for every
                        ' other register it scales by ten.
                        SetSV("1304", PV * 10)
                        DataGridView_STP2.Rows(2).Cells(3).Value = getPVdecimal("1304")
                    Else
                        If DataGridView_STP2.Rows(2).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［SV］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                ElseIf IsNumeric(DataGridView_STP2.Rows(2).Cells(4).Value) = False Then
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_STP2.Rows(2).Cells(4).Value <> "" Then
                ' While getPV("500A") is non-zero, a typed SV is refused with a message and its
                ' cell is emptied, like the two rows above.
                MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                DataGridView_STP2.Rows(2).Cells(4).Value = ""
            End If


            'ステップ2［Fr］ 1306
            If IsNumeric(DataGridView_STP2.Rows(3).Cells(4).Value) = True Then
                ' Fr (1306) is written whether or not getPV("500A") is 0. It is truncated to a
                ' whole number and sent unscaled.
                Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(3).Cells(4).Value * 1)) / 1
                ' The Fr range comes from plain getPV reads of 040A and 040C, not from 0406 and
                ' 0408. With 10 and 60 there, 35.8 is sent as 35 and 61 is refused.
                If getPV("040A") <= PV And PV <= getPV("040C") Then
                    SetSV("1306", PV)
                    ' Read back with plain getPV, matching the unscaled write.
                    DataGridView_STP2.Rows(3).Cells(3).Value = getPV("1306")
                Else
                    If DataGridView_STP2.Rows(3).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ2［Fr］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '警報タイプ選択 1308
            If DataGridView_STP2.Rows(4).Cells(4).Value = "0：(警報なし)" Then
                ' Alarm type (1308) maps the eleven choice texts to the numbers 0 to 10 before
                ' their colons. It is written before the AL1 value because the range check below
                ' reads the type back with getPV("1308") instead of looking at this cell.
                SetSV("1308", 0)
                DataGridView_STP2.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("1308", 1)
                DataGridView_STP2.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("1308", 2)
                DataGridView_STP2.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("1308", 3)
                DataGridView_STP2.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("1308", 4)
                DataGridView_STP2.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("1308", 5)
                DataGridView_STP2.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("1308", 6)
                DataGridView_STP2.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("1308", 7)
                DataGridView_STP2.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("1308", 8)
                DataGridView_STP2.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("1308", 9)
                DataGridView_STP2.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP2.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("1308", 10)
                DataGridView_STP2.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            '警報タイプ別設定範囲
            If getPV("1308") = "0" Then
                ' The range for AL1 (130A) depends on the read-back alarm type, compared as the
                ' text "0" to "10". Types 0 to 4 allow the 0406 value up to 50 above the 0408
                ' value, so with 0.0 and 400.0 that is 0.0 to 450.0. If the read matches none of
                ' the eleven texts, AL1 is not written. Each ElseIf calls getPV again, so the type
                ' may be read up to eleven times.
                AL1H = getPVdecimal("0408") + 50
                AL1L = getPVdecimal("0406")
                ' The AL1 entry follows the SV pattern: it is truncated to tenths, checked against
                ' AL1L and AL1H, sent times ten and read back into column 3.
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "1" Then
                ' Type 1 uses the same range as type 0: the 0406 value up to the 0408 value plus
                ' 50.
                AL1H = getPVdecimal("0408") + 50
                AL1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "2" Then
                ' Type 2 keeps the range of the 0406 value to the 0408 value plus 50.
                AL1H = getPVdecimal("0408") + 50
                AL1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "3" Then
                ' Type 3 keeps the same range of the 0406 value to the 0408 value plus 50.
                AL1H = getPVdecimal("0408") + 50
                AL1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "4" Then
                ' Type 4 is the last type with the range of the 0406 value to the 0408 value plus
                ' 50.
                AL1H = getPVdecimal("0408") + 50
                AL1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "5" Then
                ' Types 5 to 10 switch AL1 to a range that starts at 0 and ends at the span
                ' between the 0408 and 0406 values. With 0.0 and 400.0 that is 0.0 to 400.0, and
                ' with 50.0 and 250.0 it is 0.0 to 200.0. A negative AL1 is therefore refused for
                ' these types.
                AL1H = getPVdecimal("0408") - getPVdecimal("0406")
                AL1L = 0
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "6" Then
                ' Type 6 shares the range of 0 to the span.
                AL1H = getPVdecimal("0408") - getPVdecimal("0406")
                AL1L = 0
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "7" Then
                ' Type 7 shares the range of 0 to the span.
                AL1H = getPVdecimal("0408") - getPVdecimal("0406")
                AL1L = 0
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "8" Then
                ' Type 8 shares the range of 0 to the span.
                AL1H = getPVdecimal("0408") - getPVdecimal("0406")
                AL1L = 0
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "9" Then
                ' Type 9 shares the range of 0 to the span.
                AL1H = getPVdecimal("0408") - getPVdecimal("0406")
                AL1L = 0
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("1308") = "10" Then
                ' Type 10 is the last text tested. A read-back outside "0" to "10" leaves AL1
                ' untouched.
                AL1H = getPVdecimal("0408") - getPVdecimal("0406")
                AL1L = 0
                If IsNumeric(DataGridView_STP2.Rows(5).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(5).Cells(4).Value * 10)) / 10
                    If AL1L <= PV And PV <= AL1H Then
                        SetSV("130A", PV * 10)
                        DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
                    Else
                        If DataGridView_STP2.Rows(5).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL1］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            End If

            'ステップ2［PbHY］ 130C 
            DR = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' PbHY (130C) allows 0 up to half the span between the 0408 and 0406 values, computed
            ' into DR just above. With 0.0 and 400.0 the limit is 200.0. This check does not
            ' depend on the alarm type.
            If IsNumeric(DataGridView_STP2.Rows(6).Cells(4).Value) = True Then
                Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(6).Cells(4).Value * 10)) / 10
                If 0 <= PV And PV <= DR Then
                    SetSV("130C", PV * 10)
                    DataGridView_STP2.Rows(6).Cells(3).Value = getPVdecimal("130C")
                Else
                    If DataGridView_STP2.Rows(6).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ2［A1HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            'ステップ2［AL1D］ 130E
            If DataGridView_STP2.Rows(7).Cells(4).Value = "ON：自己保持あり" Then
                ' The self-hold choice for 130E writes 1 for the ON text and 0 for the OFF text.
                ' Any other text leaves 130E unwritten and column 3 unchanged.
                SetSV("130E", 1)
                DataGridView_STP2.Rows(7).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP2.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("130E", 0)
                DataGridView_STP2.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            End If

            'ステップ2［AL1L］ 1310
            If DataGridView_STP2.Rows(8).Cells(4).Value = "ON：警報表示する" Then
                ' Alarm display (1310) follows the same pattern, with ON writing 1 and OFF writing
                ' 0.
                SetSV("1310", 1)
                DataGridView_STP2.Rows(8).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP2.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1310", 0)
                DataGridView_STP2.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            End If

            'ステップ2［AL1O］ 1312
            If DataGridView_STP2.Rows(9).Cells(4).Value = "ON：出力する" Then
                ' Output enable (1312) follows the same pattern, with ON writing 1 and OFF writing
                ' 0.
                SetSV("1312", 1)
                DataGridView_STP2.Rows(9).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP2.Rows(9).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1312", 0)
                DataGridView_STP2.Rows(9).Cells(3).Value = "OFF：出力しない"
            End If

            '出力タイプ選択 1314
            If DataGridView_STP2.Rows(10).Cells(4).Value = "0：(出力なし)" Then
                ' Output type (1314) accepts five choice texts, 0 to 4. It is written before TS1L
                ' and TS1H because both of their ranges branch on the value read back from
                ' getPV("1314").
                SetSV("1314", 0)
                DataGridView_STP2.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP2.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1314", 1)
                DataGridView_STP2.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP2.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1314", 2)
                DataGridView_STP2.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP2.Rows(10).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1314", 3)
                DataGridView_STP2.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP2.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1314", 4)
                DataGridView_STP2.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            '出力タイプ別設定範囲
            If getPV("1314") = "0" Then
                ' For output types 0 to 2, TS1L (1316) may run from the 0406 value up to 3 below
                ' the 0408 value. With 0.0 and 400.0 that is 0.0 to 397.0.
                TS1H = getPVdecimal("0408") - 3
                TS1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(11).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(11).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1316", PV * 10)
                        DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316")
                    Else
                        MsgBox("ステップ2［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "1" Then
                ' Type 1 uses the same TS1L range: the 0406 value to the 0408 value minus 3.
                TS1H = getPVdecimal("0408") - 3
                TS1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(11).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(11).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1316", PV * 10)
                        DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316")
                    Else
                        MsgBox("ステップ2［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "2" Then
                ' Type 2 uses the same TS1L range: the 0406 value to the 0408 value minus 3.
                TS1H = getPVdecimal("0408") - 3
                TS1L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(11).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(11).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1316", PV * 10)
                        DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316")
                    Else
                        MsgBox("ステップ2［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "3" Then
                ' Types 3 and 4 bound TS1L by 0 and half the span instead. With 0.0 and 400.0 that
                ' is 0.0 to 200.0.
                TS1H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS1L = 0
                If IsNumeric(DataGridView_STP2.Rows(11).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(11).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1316", PV * 10)
                        DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316")
                    Else
                        MsgBox("ステップ2［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "4" Then
                ' Type 4 shares the range of 0 to half the span.
                TS1H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS1L = 0
                If IsNumeric(DataGridView_STP2.Rows(11).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(11).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1316", PV * 10)
                        DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316")
                    Else
                        MsgBox("ステップ2［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' TS1H (1318) is checked in a second pass over the same read-back output type. The
            ' TS1H and TS1L locals are reused as this row's limits, replacing the limits just used
            ' for row 11.
            If getPV("1314") = "0" Then
                ' For types 0 to 2 the window is mirrored: from 3 above the 0406 value up to the
                ' 0408 value. With 0.0 and 400.0, TS1H may be 3.0 to 400.0 while TS1L was 0.0 to
                ' 397.0. Each entry is checked only against these fixed bounds, not against the
                ' other.
                TS1H = getPVdecimal("0408")
                TS1L = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP2.Rows(12).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(12).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1318", PV * 10)
                        DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318")
                    Else
                        MsgBox("ステップ2［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "1" Then
                ' Type 1 uses the same TS1H range: the 0406 value plus 3 to the 0408 value.
                TS1H = getPVdecimal("0408")
                TS1L = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP2.Rows(12).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(12).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1318", PV * 10)
                        DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318")
                    Else
                        MsgBox("ステップ2［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "2" Then
                ' Type 2 uses the same TS1H range: the 0406 value plus 3 to the 0408 value.
                TS1H = getPVdecimal("0408")
                TS1L = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP2.Rows(12).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(12).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1318", PV * 10)
                        DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318")
                    Else
                        MsgBox("ステップ2［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "3" Then
                ' Types 3 and 4 give TS1H the same range of 0 to half the span that TS1L had.
                TS1H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS1L = 0
                If IsNumeric(DataGridView_STP2.Rows(12).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(12).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1318", PV * 10)
                        DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318")
                    Else
                        MsgBox("ステップ2［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1314") = "4" Then
                ' Type 4 shares the range of 0 to half the span.
                TS1H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS1L = 0
                If IsNumeric(DataGridView_STP2.Rows(12).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(12).Cells(4).Value * 10)) / 10
                    If TS1L <= PV And PV <= TS1H Then
                        SetSV("1318", PV * 10)
                        DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318")
                    Else
                        MsgBox("ステップ2［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            'ステップ2［T1PbHY］ 131A
            T1H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' T1PbHY (131A) is limited to 0 through half the span, held in T1H. Its range does not
            ' change with the output type.
            If IsNumeric(DataGridView_STP2.Rows(13).Cells(4).Value) = True Then
                Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(13).Cells(4).Value * 10)) / 10
                If 0 <= PV And PV <= T1H Then
                    SetSV("131A", PV * 10)
                    DataGridView_STP2.Rows(13).Cells(3).Value = getPVdecimal("131A")
                Else
                    MsgBox("ステップ2［T1HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            '警報タイプ選択 131C
            If DataGridView_STP2.Rows(14).Cells(4).Value = "0：(警報なし)" Then
                ' The second alarm group starts here. Type 131C takes the same eleven texts as
                ' 1308 and is written before AL2, so the range branch below can read it back.
                SetSV("131C", 0)
                DataGridView_STP2.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("131C", 1)
                DataGridView_STP2.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("131C", 2)
                DataGridView_STP2.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("131C", 3)
                DataGridView_STP2.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("131C", 4)
                DataGridView_STP2.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("131C", 5)
                DataGridView_STP2.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("131C", 6)
                DataGridView_STP2.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("131C", 7)
                DataGridView_STP2.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("131C", 8)
                DataGridView_STP2.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("131C", 9)
                DataGridView_STP2.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP2.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("131C", 10)
                DataGridView_STP2.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            '警報タイプ別設定範囲
            If getPV("131C") = "0" Then
                ' AL2 (131E) uses the same per-type ranges as AL1: the 0406 value to the 0408
                ' value plus 50 for types 0 to 4, and 0 to the full span for types 5 to 10.
                ' Nothing is written when the read-back type matches none of them.
                AL2H = getPVdecimal("0408") + 50
                AL2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "1" Then
                ' Type 1 uses the range of the 0406 value to the 0408 value plus 50.
                AL2H = getPVdecimal("0408") + 50
                AL2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "2" Then
                ' Type 2 uses the range of the 0406 value to the 0408 value plus 50.
                AL2H = getPVdecimal("0408") + 50
                AL2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "3" Then
                ' Type 3 uses the range of the 0406 value to the 0408 value plus 50.
                AL2H = getPVdecimal("0408") + 50
                AL2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "4" Then
                ' Type 4 uses the range of the 0406 value to the 0408 value plus 50.
                AL2H = getPVdecimal("0408") + 50
                AL2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "5" Then
                ' From type 5 on, AL2 changes to the range of 0 to the span. With 50.0 and 250.0
                ' the limit is 200.0, and negative entries are refused.
                AL2H = getPVdecimal("0408") - getPVdecimal("0406")
                AL2L = 0
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "6" Then
                ' Type 6 shares the range of 0 to the span.
                AL2H = getPVdecimal("0408") - getPVdecimal("0406")
                AL2L = 0
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "7" Then
                ' Type 7 shares the range of 0 to the span.
                AL2H = getPVdecimal("0408") - getPVdecimal("0406")
                AL2L = 0
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "8" Then
                ' Type 8 shares the range of 0 to the span.
                AL2H = getPVdecimal("0408") - getPVdecimal("0406")
                AL2L = 0
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "9" Then
                ' Type 9 shares the range of 0 to the span.
                AL2H = getPVdecimal("0408") - getPVdecimal("0406")
                AL2L = 0
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            ElseIf getPV("131C") = "10" Then
                ' Type 10 shares the range of 0 to the span.
                AL2H = getPVdecimal("0408") - getPVdecimal("0406")
                AL2L = 0
                If IsNumeric(DataGridView_STP2.Rows(15).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(15).Cells(4).Value * 10)) / 10
                    If AL2L <= PV And PV <= AL2H Then
                        SetSV("131E", PV * 10)
                        DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
                    Else
                        If DataGridView_STP2.Rows(15).Cells(4).Value = "" Then
                        Else
                            MsgBox("ステップ2［AL2］設定範囲外です。正しい値を入力してください。")
                        End If
                    End If
                End If
            End If


            'ステップ2［PbLY］ 1320
            B = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' PbLY (1320) takes 0 to half the span, computed into B. With 0.0 and 400.0, 200.0 is
            ' the largest entry accepted.
            If IsNumeric(DataGridView_STP2.Rows(16).Cells(4).Value) = True Then
                Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(16).Cells(4).Value * 10)) / 10
                If 0 <= PV And PV <= B Then
                    SetSV("1320", PV * 10)
                    DataGridView_STP2.Rows(16).Cells(3).Value = getPVdecimal("1320")
                Else
                    If DataGridView_STP2.Rows(16).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ2［A2HY］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            '自己保持選択 1322
            If DataGridView_STP2.Rows(17).Cells(4).Value = "ON：自己保持あり" Then
                ' Self-hold for the second alarm (1322): the ON text writes 1 and the OFF text
                ' writes 0.
                SetSV("1322", 1)
                DataGridView_STP2.Rows(17).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP2.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("1322", 0)
                DataGridView_STP2.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            End If

            '警報表示選択 1324
            If DataGridView_STP2.Rows(18).Cells(4).Value = "ON：警報表示する" Then
                ' Alarm display for the second alarm (1324) follows the same ON=1, OFF=0 mapping.
                SetSV("1324", 1)
                DataGridView_STP2.Rows(18).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP2.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1324", 0)
                DataGridView_STP2.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            End If

            '出力選択状態 1326
            If DataGridView_STP2.Rows(19).Cells(4).Value = "ON：出力する" Then
                ' Output enable (1326) follows the same ON=1, OFF=0 mapping.
                SetSV("1326", 1)
                DataGridView_STP2.Rows(19).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP2.Rows(19).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1326", 0)
                DataGridView_STP2.Rows(19).Cells(3).Value = "OFF：出力しない"
            End If


            '出力タイプ選択 1328
            If DataGridView_STP2.Rows(20).Cells(4).Value = "0：(出力なし)" Then
                ' The second output type (1328) takes the same five texts as 1314. It is written
                ' before TS2L and TS2H because their ranges branch on getPV("1328").
                SetSV("1328", 0)
                DataGridView_STP2.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP2.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1328", 1)
                DataGridView_STP2.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP2.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1328", 2)
                DataGridView_STP2.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP2.Rows(20).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1328", 3)
                DataGridView_STP2.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP2.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1328", 4)
                DataGridView_STP2.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            '出力タイプ別設定範囲。          
            If getPV("1328") = "0" Then
                ' TS2L (132A) copies the TS1L ranges: the 0406 value to the 0408 value minus 3 for
                ' types 0 to 2, and 0 to half the span for types 3 and 4.
                TS2H = getPVdecimal("0408") - 3
                TS2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(21).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(21).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132A", PV * 10)
                        DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A")
                    Else
                        MsgBox("ステップ2［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "1" Then
                ' Type 1 uses the same range: the 0406 value to the 0408 value minus 3.
                TS2H = getPVdecimal("0408") - 3
                TS2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(21).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(21).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132A", PV * 10)
                        DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A")
                    Else
                        MsgBox("ステップ2［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "2" Then
                ' Type 2 uses the same range: the 0406 value to the 0408 value minus 3.
                TS2H = getPVdecimal("0408") - 3
                TS2L = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP2.Rows(21).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(21).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132A", PV * 10)
                        DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A")
                    Else
                        MsgBox("ステップ2［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "3" Then
                ' Type 3 uses the range of 0 to half the span.
                TS2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS2L = 0
                If IsNumeric(DataGridView_STP2.Rows(21).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(21).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132A", PV * 10)
                        DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A")
                    Else
                        MsgBox("ステップ2［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "4" Then
                ' Type 4 uses the range of 0 to half the span.
                TS2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS2L = 0
                If IsNumeric(DataGridView_STP2.Rows(21).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(21).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132A", PV * 10)
                        DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A")
                    Else
                        MsgBox("ステップ2［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            ' TS2H (132C) mirrors TS1H, reusing the TS2H and TS2L locals as its limits. For types
            ' 0 to 2 it runs from 3 above the 0406 value to the 0408 value.
            If getPV("1328") = "0" Then
                TS2H = getPVdecimal("0408")
                TS2L = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP2.Rows(22).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(22).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132C", PV * 10)
                        DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C")
                    Else
                        MsgBox("ステップ2［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "1" Then
                ' Type 1 uses the range of the 0406 value plus 3 to the 0408 value.
                TS2H = getPVdecimal("0408")
                TS2L = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP2.Rows(22).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(22).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132C", PV * 10)
                        DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C")
                    Else
                        MsgBox("ステップ2［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "2" Then
                ' Type 2 uses the range of the 0406 value plus 3 to the 0408 value.
                TS2H = getPVdecimal("0408")
                TS2L = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP2.Rows(22).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(22).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132C", PV * 10)
                        DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C")
                    Else
                        MsgBox("ステップ2［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "3" Then
                ' Types 3 and 4 use the range of 0 to half the span. With 0.0 and 400.0 that is
                ' 0.0 to 200.0.
                TS2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS2L = 0
                If IsNumeric(DataGridView_STP2.Rows(22).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(22).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132C", PV * 10)
                        DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C")
                    Else
                        MsgBox("ステップ2［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            ElseIf getPV("1328") = "4" Then
                ' Type 4 shares the range of 0 to half the span.
                TS2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                TS2L = 0
                If IsNumeric(DataGridView_STP2.Rows(22).Cells(4).Value) = True Then
                    Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(22).Cells(4).Value * 10)) / 10
                    If TS2L <= PV And PV <= TS2H Then
                        SetSV("132C", PV * 10)
                        DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C")
                    Else
                        MsgBox("ステップ2［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            'ステップ2［T2PbHY］ 132E
            T2H = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' T2PbHY (132E) closes the sequence with the same half-span limit held in T2H. With a
            ' span of 400.0, an entry of 200.05 truncates to 200.0 and is accepted.
            If IsNumeric(DataGridView_STP2.Rows(23).Cells(4).Value) = True Then
                Dim PV As Single = (Math.Truncate(DataGridView_STP2.Rows(23).Cells(4).Value * 10)) / 10
                If 0 <= PV And PV <= T2H Then
                    SetSV("132E", PV * 10)
                    DataGridView_STP2.Rows(23).Cells(3).Value = getPVdecimal("132E")
                Else
                    MsgBox("ステップ2［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

        Else
            ' Reached when SerialPort1 is closed. No register is read or written, and
            ' Timer_getTemp keeps its current state because it is only disabled inside the open
            ' branch.
            MsgBox("USB通信ポート接続されていません。")
            Exit Sub
        End If

    End Sub

End Class
