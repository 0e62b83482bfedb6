Imports System.IO 'テキストファイルの読み書きをする時に必要
Imports System.IO.Ports 'シリアル通信をする時に必要
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler that copies every step-1 entry from the entry column (cell 4) of
    ''' DataGridView_STP1, rows 0 through 23, to the device with SetSV. It then fills the display
    ''' column (cell 3) of each row it writes. Rows are handled strictly top to bottom. Each address
    ''' string follows its row: row n goes to 1200 plus 2n counted in hexadecimal, so row 5 uses
    ''' 120A and row 23 uses 122E. An out-of-range entry raises a message box but does not stop the
    ''' rows after it.
    ''' </summary>
    Private Sub Button_write_STP1_Click(sender As Object, e As EventArgs) Handles Button_write_STP1.Click
        ' Every getPV, getPVdecimal and SetSV call in this handler is made only while SerialPort1
        ' is open. Timer_getTemp is switched off before any of them, and nothing in this handler
        ' switches it back on.
        If SerialPort1.IsOpen = True Then
            'タイマーを止める
            Timer_getTemp.Enabled = False

            'ここからステップ1の温度設定、運転時間設定、運転状態設定、機能設定項目の書込み
            'ステップ1［PtM］書込み処理

            If getPV("500A") = 0 Then
                ' Rows 0 to 2 are written only while getPV("500A") returns 0. The messages in this
                ' handler describe that as the stopped state. A non-numeric PtM entry such as
                ' "abc", or a blank cell, falls through here with no write and no message.
                If IsNumeric(DataGridView_STP1.Rows(0).Cells(4).Value) Then
                    ' Truncates toward zero to a whole number. Multiplying and dividing by 1
                    ' changes nothing else, so 12.7 becomes 12 and 5999.9 becomes 5999.
                    Dim sv5999 As Single = Math.Truncate(DataGridView_STP1.Rows(0).Cells(4).Value * 1) / 1
                    ' The accepted range is 0 to 5999 inclusive, checked after truncation. So
                    ' 6000.5 becomes 6000 and is rejected, while 5999.9 passes as 5999.
                    If sv5999 >= 0 And sv5999 <= 5999 Then
                        ' The whole-number value goes to address 1200 unscaled, unlike the
                        ' one-decimal rows further down. The display cell is then filled from a
                        ' fresh getPV read of 1200, not from the typed text.
                        SetSV("1200", sv5999)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(0).Cells(3).Value = getPV("1200")
                    ElseIf DataGridView_STP1.Rows(0).Cells(4).Value = "" Then
                    Else
                        ' Reached only for numeric entries outside 0 to 5999. Nothing is written,
                        ' and the entry cell keeps the rejected text, so the next click tries the
                        ' same value again.
                        MsgBox("ステップ1［PtM］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf IsNumeric(DataGridView_STP1.Rows(0).Cells(4).Value) = False Then
                Else
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_STP1.Rows(0).Cells(4).Value <> "" Then
                ' Reached when 500A reads non-zero and a PtM entry is waiting in the cell. The
                ' entry is refused instead of written.
                MsgBox("ステップ時間設定は、運転停止中のみ設定変更可能です。")
                ' Clearing the refused entry stops the same value from being offered again on the
                ' next click. The display cell keeps whatever it showed before.
                DataGridView_STP1.Rows(0).Cells(4).Value = ""
            Else
            End If

            'ステップ1運転状態書込み処理
            If getPV("500A") = 0 Then
                ' Selector rows compare the cell with exact label strings, full-width colon
                ' included. Any other text, a blank, or a label with different spacing writes
                ' nothing. The number before the colon is the value sent.
                If DataGridView_STP1.Rows(1).Cells(4).Value = "0：熱風運転" Then
                    ' Operation state 0 goes to address 1202. Like the other selectors, this row
                    ' writes nothing when the cell matches no label.
                    SetSV("1202", 0)
                    ' The display cell gets the chosen label itself, copied from the selection. It
                    ' is not read back from 1202 the way the numeric rows are.
                    DataGridView_STP1.Rows(1).Cells(3).Value = "0：熱風運転"
                ElseIf DataGridView_STP1.Rows(1).Cells(4).Value = "1：送風運転" Then
                    SetSV("1202", 1)
                    DataGridView_STP1.Rows(1).Cells(3).Value = "1：送風運転"
                ElseIf DataGridView_STP1.Rows(1).Cells(4).Value = "2：停止" Then
                    ' "2：停止" sends 2 to 1202, following the same label-to-digit rule as the other
                    ' three choices.
                    SetSV("1202", 2)
                    DataGridView_STP1.Rows(1).Cells(3).Value = "2：停止"
                ElseIf DataGridView_STP1.Rows(1).Cells(4).Value = "3：プログラム終了" Then
                    ' "3：プログラム終了" is the highest choice for this row and sends 3.
                    SetSV("1202", 3)
                    DataGridView_STP1.Rows(1).Cells(3).Value = "3：プログラム終了"
                Else
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_STP1.Rows(1).Cells(4).Value <> "" Then
                ' Same refusal as for PtM, applied to the operation-state selector. It is shown
                ' only when a selection is present while 500A reads non-zero, and the selection is
                ' then cleared.
                MsgBox("運転状態設定は、運転停止中のみ設定変更可能です。")
                DataGridView_STP1.Rows(1).Cells(4).Value = ""
            Else
            End If

            ' 500A is read again here instead of reusing the earlier result, so each of the three
            ' gated rows checks the value returned at its own moment.
            If getPV("500A") = 0 Then
                'ステップ1［SV］書込み処理
                If IsNumeric(DataGridView_STP1.Rows(2).Cells(4).Value) Then
                    ' Keeps one decimal place by truncation. 123.47 becomes 1234.7 after
                    ' multiplying by 10, truncates to 1234, and divides back to 123.4. Values
                    ' truncate toward zero, so -0.05 becomes 0.
                    Dim sv400 As Single = Math.Truncate(DataGridView_STP1.Rows(2).Cells(4).Value * 10) / 10
                    ' The limits are the values read from 0406 (lower) and 0408 (upper), compared
                    ' inclusively after truncation. If those read 0.0 and 400.0, an entry of
                    ' 400.09 truncates to 400.0 and is accepted, while 400.1 is rejected.
                    If sv400 >= getPVdecimal("0406") And sv400 <= getPVdecimal("0408") Then
                        ' The value is sent multiplied by 10 so one decimal place travels as a
                        ' whole number: 123.4 is sent as 1234. The display cell is refilled
                        ' through getPVdecimal, the same reader used for the limits.
                        SetSV("1204", sv400 * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(2).Cells(3).Value = getPVdecimal("1204")
                    ElseIf DataGridView_STP1.Rows(2).Cells(4).Value = "" Then
                    Else
                        ' Numeric entries outside the range set by 0406 and 0408 reach this
                        ' message. Nothing is written to 1204, and the entry text stays in the
                        ' cell.
                        MsgBox("ステップ1［SV］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf IsNumeric(DataGridView_STP1.Rows(2).Cells(4).Value) = False Then
                Else
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_STP1.Rows(2).Cells(4).Value <> "" Then
                ' Refusal for an SV entry made while 500A reads non-zero. The entry is cleared on
                ' the next line, so it is not retried.
                MsgBox("温度設定は、運転停止中のみ設定変更可能です。")
                DataGridView_STP1.Rows(2).Cells(4).Value = ""
            Else
            End If

            'ステップ1［Fr］書込み処理
            If IsNumeric(DataGridView_STP1.Rows(3).Cells(4).Value) Then
                ' Rows 3 onward have no 500A check, so they are written whatever 500A returns. Fr
                ' keeps whole numbers only: 45.9 becomes 45.
                Dim sv_Fr As Single = Math.Truncate(DataGridView_STP1.Rows(3).Cells(4).Value * 1) / 1
                ' The Fr limits come from getPV on 040A and 040C, not getPVdecimal. The value is
                ' sent unscaled to 1206, which matches the whole-number truncation above.
                If sv_Fr >= getPV("040A") And sv_Fr <= getPV("040C") Then
                    SetSV("1206", sv_Fr)
                    'DataGridView_STP1のSVに設定したコードを表示する
                    DataGridView_STP1.Rows(3).Cells(3).Value = getPV("1206")
                ElseIf DataGridView_STP1.Rows(3).Cells(4).Value = "" Then
                Else
                    ' Numeric Fr entries out of range show this message and leave the entry
                    ' unchanged. Non-numeric entries were already skipped silently by the
                    ' IsNumeric test.
                    MsgBox("ステップ1［Fr］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            'ステップ1運転動作［AL1モード］書込み処理
            If DataGridView_STP1.Rows(4).Cells(4).Value = "0：(警報なし)" Then
                ' AL1 mode selector: eleven labels map to values 0 through 10 at address 1208.
                ' This row is written before row 5, so a mode changed in the same click is already
                ' written when 1208 is read back below to choose the AL1 limits.
                SetSV("1208", 0)
                DataGridView_STP1.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("1208", 1)
                ' Absolute upper alarm sends 1. Modes 1 through 4 later share the same absolute
                ' limit window for row 5.
                DataGridView_STP1.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("1208", 2)
                DataGridView_STP1.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("1208", 3)
                DataGridView_STP1.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("1208", 4)
                DataGridView_STP1.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("1208", 5)
                ' Mode 5 is the first of the modes that later use the span window (0 up to the
                ' 0408 value minus the 0406 value) for row 5.
                DataGridView_STP1.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("1208", 6)
                DataGridView_STP1.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("1208", 7)
                DataGridView_STP1.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("1208", 8)
                DataGridView_STP1.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("1208", 9)
                DataGridView_STP1.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP1.Rows(4).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                ' Ten is the largest AL1 mode value. If 1208 reads back as anything other than "0"
                ' through "10", none of the row-5 branches below matches and the AL1 value is not
                ' written.
                SetSV("1208", 10)
                DataGridView_STP1.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            Else
            End If

            'ステップ1運転動作［AL1］書込み処理
            If getPV("1208") = "0" Then 'AL1モード＝0：警報なしの場合
                ' The limit branch follows the mode read back from 1208, not the grid text, so the
                ' current mode decides it even when row 4 was left blank. In modes 0 to 4 the
                ' lower limit is the 0406 value and the upper is the 0408 value plus 50. With 0.0
                ' and 400.0, the AL1 value may be 0.0 to 450.0.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                ' Blank or non-numeric AL1 entries are skipped with no message, in this branch and
                ' in every other mode branch below.
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    ' Same one-decimal truncation as the SV row: 88.88 becomes 88.8, which is then
                    ' sent to 120A as 888.
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        ' Sent multiplied by 10. The display cell is refilled from 120A through
                        ' getPVdecimal, so it shows the value read back, not the typed one.
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        ' Out of the window for the current mode: nothing is written to 120A, and
                        ' the entry keeps its text for the next click.
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "1" Then 'AL1モード＝1：絶対値上限警報
                ' Mode 1 uses the same absolute window as mode 0: the 0406 value up to the 0408
                ' value plus 50.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "2" Then 'AL1モード＝2：絶対値下限警報
                ' Mode 2 repeats the absolute window. Only one branch runs per click, because the
                ' ElseIf chain stops at the first mode that matches.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "3" Then 'AL1モード＝3：待機シーケンス付き絶対値上限警報
                ' Mode 3 repeats the absolute window. Only the mode tested in the branch condition
                ' differs.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "4" Then 'AL1モード＝4：待機シーケンス付き絶対値下限警報
                ' Mode 4 is the last mode to use the absolute window, which reaches 50 above the
                ' 0408 value.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "5" Then 'AL1モード＝5：偏差上限警報
                ' From mode 5 onward the window becomes 0 up to the span between the 0408 and 0406
                ' values. With 0.0 and 400.0 that is 0.0 to 400.0; with 50.0 and 400.0 it shrinks
                ' to 0.0 to 350.0. Entries below zero after truncation fail the lower bound.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "6" Then 'AL1モード＝6：偏差下限警報
                ' Mode 6 uses the span window. The limits are recomputed in each branch from fresh
                ' reads of 0408 and 0406.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "7" Then 'AL1モード＝7：偏差上下限警報
                ' Mode 7 uses the span window: 0 up to the 0408 value minus the 0406 value.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "8" Then 'AL1モード＝8：待機シーケンス付き偏差上限警報
                ' Mode 8 uses the span window, with the same truncation and ×10 write to 120A.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "9" Then 'AL1モード＝9：待機シーケンス付き偏差下限警報
                ' Mode 9 uses the span window.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("1208") = "10" Then 'AL1モード＝10：待機シーケンス付き偏差上下限警報
                ' Mode 10 is the last branch in the chain. Its window is the same span range as
                ' modes 5 to 9.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(5).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(5).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("120A", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A")
                    ElseIf DataGridView_STP1.Rows(5).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL1］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            End If

            'ステップ1運転動作［A1HY］書込み処理
            Dim hy_alt As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' The A1HY limit is half the span, computed once before the check. A span of 400.0
            ' allows 0.0 to 200.0. The value goes to 120C scaled by 10, so 12.5 is sent as 125.
            ' Unlike the AL1 value, this limit does not depend on the mode.
            If IsNumeric(DataGridView_STP1.Rows(6).Cells(4).Value) Then
                Dim sv_hy_alt As Single = Math.Truncate(DataGridView_STP1.Rows(6).Cells(4).Value * 10) / 10
                ' Zero is allowed, and the upper bound is inclusive, so exactly half the span is
                ' accepted.
                If sv_hy_alt >= 0 And sv_hy_alt <= hy_alt Then
                    SetSV("120C", sv_hy_alt * 10)
                    'DataGridView_STP1のSVに設定したコードを表示する
                    DataGridView_STP1.Rows(6).Cells(3).Value = getPVdecimal("120C")
                ElseIf DataGridView_STP1.Rows(6).Cells(4).Value = "" Then
                Else
                    ' Numeric A1HY entries above half the span, or below zero after truncation,
                    ' get this message with no write.
                    MsgBox("ステップ1［A1HY］設定範囲外です。正しい値を入力してください。")
                End If
            Else
            End If

            'ステップ1運転動作［A1Hd］書込み処理
            If DataGridView_STP1.Rows(7).Cells(4).Value = "ON：自己保持あり" Then
                ' A1Hd switch: "ON：自己保持あり" sends 1 and "OFF：自己保持なし" sends 0 to 120E. The display
                ' copies the label rather than reading the register back.
                SetSV("120E", 1)
                DataGridView_STP1.Rows(7).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP1.Rows(7).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("120E", 0)
                DataGridView_STP1.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            Else
            End If

            'ステップ1運転動作［AL1lo］書込み処理
            If DataGridView_STP1.Rows(8).Cells(4).Value = "ON：警報表示する" Then
                ' AL1lo uses the same encoding, ON sends 1 and OFF sends 0, at address 1210. Any
                ' other text writes nothing.
                SetSV("1210", 1)
                DataGridView_STP1.Rows(8).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP1.Rows(8).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1210", 0)
                DataGridView_STP1.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            Else
            End If

            'ステップ1運転動作［AL1oE］書込み処理
            If DataGridView_STP1.Rows(9).Cells(4).Value = "ON：出力する" Then
                ' AL1oE follows the same ON=1, OFF=0 encoding at 1212.
                SetSV("1212", 1)
                DataGridView_STP1.Rows(9).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP1.Rows(9).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1212", 0)
                DataGridView_STP1.Rows(9).Cells(3).Value = "OFF：出力しない"
            Else
            End If

            'ステップ1運転動作［AL2モード］書込み処理
            If DataGridView_STP1.Rows(10).Cells(4).Value = "0：(出力なし)" Then
                ' Row 10 selects one of five output modes, 0 through 4, written to 1214. The TS1L
                ' and TS1H rows read 1214 back to pick their limits, so this row has to come
                ' before them.
                SetSV("1214", 0)
                DataGridView_STP1.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP1.Rows(10).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1214", 1)
                DataGridView_STP1.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP1.Rows(10).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1214", 2)
                DataGridView_STP1.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP1.Rows(10).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1214", 3)
                DataGridView_STP1.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP1.Rows(10).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                ' Mode 4 is the highest output mode. A readback outside "0" through "4" leaves
                ' TS1L and TS1H unwritten.
                SetSV("1214", 4)
                DataGridView_STP1.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            Else
            End If

            'ステップ1運転動作［TS1L］書込み処理
            If getPV("1214") = "0" Then 'AL2モード＝0：出力なしの場合
                ' In output modes 0 to 2, TS1L is bounded by the 0406 value and the 0408 value
                ' minus 3. With 0.0 and 400.0 that is 0.0 to 397.0. In these branches any numeric
                ' entry out of range always produces the message, and blanks are still skipped by
                ' IsNumeric.
                Dim ul_abs As Single = getPVdecimal("0408") - 3
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(11).Cells(4).Value) Then
                    ' Truncated to one decimal like the other temperature rows: 250.06 becomes
                    ' 250.0.
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(11).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        ' Sent to 1216 as the value times 10, so 250.0 goes out as 2500. The
                        ' display is then refilled from 1216.
                        SetSV("1216", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216")
                    Else
                        MsgBox("ステップ1［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "1" Then 'AL2モード＝1：絶対値出力の場合
                ' Output mode 1 keeps the TS1L window from the 0406 value up to 3 below the 0408
                ' value.
                Dim ul_abs As Single = getPVdecimal("0408") - 3
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(11).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(11).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1216", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216")
                    Else
                        MsgBox("ステップ1［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "2" Then 'AL2モード＝2：待機シーケンス付き絶対値出力の場合
                ' Output mode 2 keeps that window.
                Dim ul_abs As Single = getPVdecimal("0408") - 3
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(11).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(11).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1216", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216")
                    Else
                        MsgBox("ステップ1［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "3" Then 'AL2モード＝3：偏差出力の場合
                ' Output modes 3 and 4 switch TS1L to 0 up to half the span. A span of 400.0 gives
                ' 0.0 to 200.0.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(11).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(11).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1216", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216")
                    Else
                        MsgBox("ステップ1［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "4" Then 'AL2モード＝4：待機シーケンス付き偏差出力の場合
                ' Output mode 4 uses the half-span window.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(11).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(11).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1216", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216")
                    Else
                        MsgBox("ステップ1［TS1L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            Else
            End If

            'ステップ1運転動作［TS1H］書込み処理
            If getPV("1214") = "0" Then 'AL2モード＝0（出力なし）の場合
                ' TS1H puts the 3-unit margin on the other side: modes 0 to 2 allow the 0406 value
                ' plus 3 up to the 0408 value, so 0.0 and 400.0 give 3.0 to 400.0. Each entry is
                ' checked on its own; TS1L and TS1H are not compared with each other.
                Dim ul_abs As Single = getPVdecimal("0408")
                Dim ll_abs As Single = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP1.Rows(12).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(12).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        ' Sent to 1218 scaled by 10, then read back into the display cell.
                        SetSV("1218", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218")
                    Else
                        MsgBox("ステップ1［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "1" Then 'AL2モード＝1（絶対値出力）の場合
                ' Output mode 1 keeps the TS1H window from 3 above the 0406 value up to the 0408
                ' value.
                Dim ul_abs As Single = getPVdecimal("0408")
                Dim ll_abs As Single = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP1.Rows(12).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(12).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1218", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218")
                    Else
                        MsgBox("ステップ1［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "2" Then 'AL2モード＝2（待機シーケンス付き絶対値出力）の場合
                ' Output mode 2 keeps the same window.
                Dim ul_abs As Single = getPVdecimal("0408")
                Dim ll_abs As Single = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP1.Rows(12).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(12).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1218", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218")
                    Else
                        MsgBox("ステップ1［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "3" Then 'AL2モード＝3（偏差出力）の場合
                ' Output modes 3 and 4 bound TS1H by 0 and half the span, the same as TS1L in
                ' those modes.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(12).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(12).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1218", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218")
                    Else
                        MsgBox("ステップ1［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1214") = "4" Then 'AL2モード＝4（待機シーケンス付き偏差出力）の場合
                ' Output mode 4 uses the half-span window.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(12).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(12).Cells(4).Value * 10) / 10
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("1218", sv_abs * 10)
                        'DataGridView_STP1のSVに設定したコードを表示する
                        DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218")
                    Else
                        MsgBox("ステップ1［TS1H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            Else
            End If

            'ステップ1運転動作［T1HY］書込み処理
            Dim hy_alt_time As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' The T1HY limit is half the span, computed before the check: a span of 400.0 allows
            ' 0.0 to 200.0. The value is sent to 121A scaled by 10. There is no separate blank
            ' branch here, but IsNumeric already keeps blanks from reaching it.
            If IsNumeric(DataGridView_STP1.Rows(13).Cells(4).Value) Then
                Dim sv_hy_alt As Single = Math.Truncate(DataGridView_STP1.Rows(13).Cells(4).Value * 10) / 10
                If sv_hy_alt >= 0 And sv_hy_alt <= hy_alt_time Then
                    SetSV("121A", sv_hy_alt * 10)
                    'DataGridView_STP1のSVに設定したコードを表示する
                    DataGridView_STP1.Rows(13).Cells(3).Value = getPVdecimal("121A")
                Else
                    ' Shown for numeric T1HY entries outside 0 to half the span. The entry stays
                    ' in its cell.
                    MsgBox("ステップ1［T1HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            'ステップ1運転動作［AL2モード］書込み処理
            If DataGridView_STP1.Rows(14).Cells(4).Value = "0：(警報なし)" Then
                ' Second alarm-mode selector, in row 14. It uses the same eleven labels and values
                ' 0 to 10 as row 4, written to 121C. It comes before row 15 so the AL2 limits are
                ' chosen from the newly written mode.
                SetSV("121C", 0)
                DataGridView_STP1.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "1：(絶対値上限警報)" Then
                SetSV("121C", 1)
                DataGridView_STP1.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "2：(絶対値下限警報)" Then
                SetSV("121C", 2)
                DataGridView_STP1.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "3：(待機シーケンス付き絶対値上限警報)" Then
                SetSV("121C", 3)
                DataGridView_STP1.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "4：(待機シーケンス付き絶対値下限警報)" Then
                SetSV("121C", 4)
                DataGridView_STP1.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "5：(偏差上限警報)" Then
                SetSV("121C", 5)
                DataGridView_STP1.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "6：(偏差下限警報)" Then
                SetSV("121C", 6)
                DataGridView_STP1.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "7：(偏差上下限警報)" Then
                SetSV("121C", 7)
                DataGridView_STP1.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "8：(待機シーケンス付き偏差上限警報)" Then
                SetSV("121C", 8)
                DataGridView_STP1.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "9：(待機シーケンス付き偏差下限警報)" Then
                SetSV("121C", 9)
                DataGridView_STP1.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf DataGridView_STP1.Rows(14).Cells(4).Value = "10：(待機シーケンス付き偏差上下限警報)" Then
                SetSV("121C", 10)
                ' Ten is the largest value for 121C. The AL2 branches below match only readbacks
                ' "0" through "10".
                DataGridView_STP1.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            Else
            End If

            'ステップ1運転動作［AL2]書込み処理
            If getPV("121C") = "0" Then 'AL2モード＝0：警報なしの場合
                ' AL2 limits follow the AL1 scheme but are chosen from 121C read back. Modes 0 to
                ' 4 allow the 0406 value up to the 0408 value plus 50.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    ' One-decimal truncation before the range test, as for AL1.
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        ' Sent to 121E scaled by 10. The display cell is then refilled from 121E.
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        ' Out of the window for the current 121C mode: no write, and the entry
                        ' stays in the cell.
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "1" Then 'AL2モード＝1：絶対値上限警報
                ' Mode 1 uses the absolute window.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "2" Then 'AL2モード＝2：絶対値下限警報
                ' Mode 2 uses the absolute window.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "3" Then 'AL2モード＝3：待機シーケンス付き絶対値上限警報
                ' Mode 3 uses the absolute window.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "4" Then 'AL2モード＝4：待機シーケンス付き絶対値下限警報
                ' Mode 4 uses the absolute window, up to 50 above the 0408 value.
                Dim ul_abs As Single = getPVdecimal("0408") + 50
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "5" Then 'AL2モード＝5：偏差上限警報
                ' Modes 5 to 10 bound AL2 by 0 and the 0408 value minus the 0406 value. With 0.0
                ' and 400.0, the range is 0.0 to 400.0.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "6" Then 'AL2モード＝6：偏差下限警報
                ' Mode 6 uses the span window.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "7" Then 'AL2モード＝7：偏差上下限警報
                ' Mode 7 uses the span window.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "8" Then 'AL2モード＝8：待機シーケンス付き偏差上限警報
                ' Mode 8 uses the span window.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "9" Then 'AL2モード＝9：待機シーケンス付き偏差下限警報
                ' Mode 9 uses the span window.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If

            ElseIf getPV("121C") = "10" Then 'AL2モード＝10：待機シーケンス付き偏差上下限警報
                ' Mode 10 is the last branch in the 121C chain and uses the span window.
                Dim ul_abs As Single = getPVdecimal("0408") - getPVdecimal("0406")
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(15).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(15).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("121E", sv_abs * 10)
                        DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E")
                    ElseIf DataGridView_STP1.Rows(15).Cells(4).Value = "" Then
                    Else
                        MsgBox("ステップ1［AL2］設定範囲外です。正しい値を入力してください。")
                    End If
                Else
                End If
            End If

            'ステップ1運転動作［A2HY］書込み処理
            Dim hy_abs2 As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' The A2HY limit is half the span, so a span of 400.0 allows 0.0 to 200.0. The value
            ' is sent to 1220 scaled by 10.
            If IsNumeric(DataGridView_STP1.Rows(16).Cells(4).Value) Then
                Dim sv_hy_abs As Single = Math.Truncate(DataGridView_STP1.Rows(16).Cells(4).Value * 10) / 10
                If sv_hy_abs >= 0 And sv_hy_abs <= hy_abs2 Then
                    SetSV("1220", sv_hy_abs * 10)
                    'DataGridView_STP1のSVに設定したコードを表示する
                    DataGridView_STP1.Rows(16).Cells(3).Value = getPVdecimal("1220")
                ElseIf DataGridView_STP1.Rows(16).Cells(4).Value = "" Then
                Else
                    ' Shown for numeric A2HY entries outside 0 to half the span. No write is made.
                    MsgBox("ステップ1［A2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            'ステップ1運転動作［A2Hd］書込み処理
            If DataGridView_STP1.Rows(17).Cells(4).Value = "ON：自己保持あり" Then
                ' A2Hd switch at 1222: ON sends 1, OFF sends 0, and the display copies the label.
                SetSV("1222", 1)
                DataGridView_STP1.Rows(17).Cells(3).Value = "ON：自己保持あり"
            ElseIf DataGridView_STP1.Rows(17).Cells(4).Value = "OFF：自己保持なし" Then
                SetSV("1222", 0)
                DataGridView_STP1.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            Else
            End If

            'ステップ1運転動作［AL2lo］書込み処理
            If DataGridView_STP1.Rows(18).Cells(4).Value = "ON：警報表示する" Then
                ' AL2lo at 1224 uses the same ON=1, OFF=0 encoding.
                SetSV("1224", 1)
                DataGridView_STP1.Rows(18).Cells(3).Value = "ON：警報表示する"
            ElseIf DataGridView_STP1.Rows(18).Cells(4).Value = "OFF：警報表示しない" Then
                SetSV("1224", 0)
                DataGridView_STP1.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            Else
            End If

            'ステップ1運転動作［AL2oE］書込み処理
            If DataGridView_STP1.Rows(19).Cells(4).Value = "ON：出力する" Then
                ' AL2oE at 1226 uses the same ON=1, OFF=0 encoding.
                SetSV("1226", 1)
                DataGridView_STP1.Rows(19).Cells(3).Value = "ON：出力する"
            ElseIf DataGridView_STP1.Rows(19).Cells(4).Value = "OFF：出力しない" Then
                SetSV("1226", 0)
                DataGridView_STP1.Rows(19).Cells(3).Value = "OFF：出力しない"
            Else
            End If

            'ステップ1運転動作［AL3モード］書込み処理
            If DataGridView_STP1.Rows(20).Cells(4).Value = "0：(出力なし)" Then
                ' Row 20 selects one of five output modes, 0 to 4, written to 1228. It comes ahead
                ' of rows 21 and 22, whose limits depend on the mode read back.
                SetSV("1228", 0)
                DataGridView_STP1.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf DataGridView_STP1.Rows(20).Cells(4).Value = "1：(絶対値出力)" Then
                SetSV("1228", 1)
                DataGridView_STP1.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf DataGridView_STP1.Rows(20).Cells(4).Value = "2：(待機シーケンス付き絶対値出力)" Then
                SetSV("1228", 2)
                DataGridView_STP1.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf DataGridView_STP1.Rows(20).Cells(4).Value = "3：(偏差出力)" Then
                SetSV("1228", 3)
                DataGridView_STP1.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf DataGridView_STP1.Rows(20).Cells(4).Value = "4：(待機シーケンス付き偏差出力)" Then
                SetSV("1228", 4)
                DataGridView_STP1.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            Else
            End If

            'ステップ1運転動作［TS2L］書込み処理
            If getPV("1228") = "0" Then 'ステップ1AL3モード＝0：出力なしの場合
                ' TS2L uses the same limits as TS1L but keys them on 1228. Modes 0 to 2 allow the
                ' 0406 value up to the 0408 value minus 3, and the value is written to 122A scaled
                ' by 10.
                Dim ul_abs As Single = getPVdecimal("0408") - 3
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(21).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(21).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122A", sv_abs * 10)
                        DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A")
                    Else
                        MsgBox("ステップ1［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "1" Then 'ステップ1AL3モード＝1：絶対値出力
                ' Output mode 1 keeps the window from the 0406 value up to 3 below the 0408 value.
                Dim ul_abs As Single = getPVdecimal("0408") - 3
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(21).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(21).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122A", sv_abs * 10)
                        DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A")
                    Else
                        MsgBox("ステップ1［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "2" Then 'AL3モード＝2：待機シーケンス付き絶対値出力
                ' Output mode 2 keeps that window.
                Dim ul_abs As Single = getPVdecimal("0408") - 3
                Dim ll_abs As Single = getPVdecimal("0406")
                If IsNumeric(DataGridView_STP1.Rows(21).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(21).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122A", sv_abs * 10)
                        DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A")
                    Else
                        MsgBox("ステップ1［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "3" Then 'AL3モード＝3：偏差出力
                ' Output modes 3 and 4 limit TS2L to 0 up to half the span. A span of 400.0 gives
                ' 0.0 to 200.0.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(21).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(21).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122A", sv_abs * 10)
                        DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A")
                    Else
                        MsgBox("ステップ1［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "4" Then 'AL3モード＝4：待機シーケンス付き偏差出力
                ' Output mode 4 uses the half-span window.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(21).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(21).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122A", sv_abs * 10)
                        DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A")
                    Else
                        MsgBox("ステップ1［TS2L］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            Else
            End If

            'ステップ1運転動作［TS2H］書込み処理
            If getPV("1228") = "0" Then 'ステップ1AL3モード＝0（出力なし）の場合
                ' TS2H mirrors TS1H. Modes 0 to 2 allow the 0406 value plus 3 up to the 0408
                ' value, and the value is written to 122C scaled by 10.
                Dim ul_abs As Single = getPVdecimal("0408")
                Dim ll_abs As Single = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP1.Rows(22).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(22).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122C", sv_abs * 10)
                        DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C")
                    Else
                        MsgBox("ステップ1［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "1" Then 'ステップ1AL3モード＝1（絶対値出力）の場合
                ' Output mode 1 keeps the window from 3 above the 0406 value up to the 0408 value.
                Dim ul_abs As Single = getPVdecimal("0408")
                Dim ll_abs As Single = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP1.Rows(22).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(22).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122C", sv_abs * 10)
                        DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C")
                    Else
                        MsgBox("ステップ1［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "2" Then 'ステップ1AL3モード＝2（待機シーケンス付き絶対値出力）の場合
                ' Output mode 2 keeps that window.
                Dim ul_abs As Single = getPVdecimal("0408")
                Dim ll_abs As Single = getPVdecimal("0406") + 3
                If IsNumeric(DataGridView_STP1.Rows(22).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(22).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122C", sv_abs * 10)
                        DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C")
                    Else
                        MsgBox("ステップ1［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "3" Then 'ステップ1AL3モード＝3（偏差出力）の場合
                ' Output modes 3 and 4 limit TS2H to 0 up to half the span.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(22).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(22).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122C", sv_abs * 10)
                        DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C")
                    Else
                        MsgBox("ステップ1［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If

            ElseIf getPV("1228") = "4" Then 'ステップ1AL3モード＝4（待機シーケンス付き偏差出力）の場合
                ' Output mode 4 uses the half-span window.
                Dim ul_abs As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
                Dim ll_abs As Single = 0
                If IsNumeric(DataGridView_STP1.Rows(22).Cells(4).Value) Then
                    Dim sv_abs As Single = Math.Truncate(DataGridView_STP1.Rows(22).Cells(4).Value * 10) / 10
                    'DataGridView_STP1のSVに設定したコードを表示する
                    If sv_abs >= ll_abs And sv_abs <= ul_abs Then
                        SetSV("122C", sv_abs * 10)
                        DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C")
                    Else
                        MsgBox("ステップ1［TS2H］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            Else
            End If

            'ステップ1運転動作［T2HY］書込み処理
            Dim hy_abs3 As Single = (getPVdecimal("0408") - getPVdecimal("0406")) * 0.5
            ' The last row, T2HY, is limited to half the span and written to 122E scaled by 10. So
            ' with a span of 400.0, 150.0 is accepted and sent as 1500.
            If IsNumeric(DataGridView_STP1.Rows(23).Cells(4).Value) Then
                Dim sv_hy_abs As Single = Math.Truncate(DataGridView_STP1.Rows(23).Cells(4).Value * 10) / 10
                If sv_hy_abs >= 0 And sv_hy_abs <= hy_abs3 Then
                    SetSV("122E", sv_hy_abs * 10)
                    'DataGridView_STP1のSVに設定したコードを表示する
                    DataGridView_STP1.Rows(23).Cells(3).Value = getPVdecimal("122E")
                Else
                    ' Shown for numeric T2HY entries outside 0 to half the span. It is the final
                    ' check before the handler returns.
                    MsgBox("ステップ1［T2HY］設定範囲外です。正しい値を入力してください。")
                End If
            End If
            'ステップ1の温度設定、運転時間設定、運転状態設定、機能設定項目の書込み終了

        Else
            ' Shown when SerialPort1 is closed. No row is read or written, and Timer_getTemp is
            ' left as it was.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
