Imports System
Imports System.IO.Ports
Imports System.Threading


Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    '変数の宣言

#Region "設定一覧表示"

    '-----ステップ6-----
    Private Sub DataGridView_STP6_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_STP6.CellEnter

        ' e.RowIndex is zero-based, so row 0 is the first setting row of the step-6 grid and the
        ' index maps directly onto the Select Case below; the column index is ignored.
        Dim row As Int32 = e.RowIndex
        ' Shows the help text for the step-6 setting under the entered cell. CellEnter fires for
        ' every cell, not only on a row change, so moving across columns of one row rewrites the
        ' same text. The step-7 and step-8 handlers repeat these texts with only the step number
        ' changed, so edit all three together.
        Select Case row
            ' Cases go by grid row position, so they must follow the row order of the step grid:
            ' time, state, SV, Fr, then ten sensor-1 settings (4 to 13) and the same ten for
            ' sensor 2 (14 to 23). Any row outside 0 to 23 leaves the previous help text showing.
            Case 0
                ' 5999 minutes is 99 × 60 + 59, which is the 99 h 59 min shown.
                RichTextBox1.Text = "名称：ステップ時間設定（PtM）" & vbNewLine & "ステップ6の時間を設定します。" & vbNewLine & "設定範囲：0 ～ 5999（99時間59分）" & vbNewLine & "初期値：0" & vbNewLine & "単位：分"
            ' Only the step number changes from grid to grid. The operating-state codes 0 to 3 are
            ' the same in every step's help text.
            Case 1
                ' Value 3 marks this step as the last step of the program.
                RichTextBox1.Text = "名称：ステップ6 運転状態設定（Con）" & vbNewLine & "ステップ6の運転状態を設定します。" & vbNewLine & "0：熱風運転　　　1：送風運転　　　2：停止　　　3：プログラム終了（最終ステップを設定します）" & vbNewLine & "設定範囲：0 ～ 3" & vbNewLine & "初期値：0"
            ' The SV range is written in terms of the SV-L and SV-H limits, not fixed numbers. The
            ' text therefore stays correct whatever those limits are set to. The handler only
            ' shows text and checks no value.
            Case 2
                RichTextBox1.Text = "名称：ステップ6 設定温度（SV）" & vbNewLine & "ステップ6の目標温度を設定します。" & vbNewLine & "設定範囲：SV-L～ SV-H" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            ' Fr is the blower frequency in Hz, bounded by the Fr-L and Fr-H limits in the same
            ' way SV is bounded by SV-L and SV-H.
            Case 3
                RichTextBox1.Text = "名称：ステップ6 周波数設定（Fr）" & vbNewLine & "ステップ6の送風機運転周波数を設定します。" & vbNewLine & "設定範囲：Fr-L～ Fr-H" & vbNewLine & "初期値：60" & vbNewLine & "単位：Hz"
            ' The alarm types come in two groups, 1 to 4 absolute and 5 to 10 deviation. Only the
            ' deviation group has an upper-and-lower form, types 7 and 10.
            Case 4
                ' The AL1 range in the next row depends on this type. Types 1 to 4 are absolute
                ' and use SV-L to SV-H + 50. Types 5 to 10 are deviation and use 0 to SV-H − SV-L.
                RichTextBox1.Text = "名称：ステップ6 温度調節異常1 警報タイプ設定（ALM1）" & vbNewLine & "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" & vbNewLine & "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" & vbNewLine & "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" & vbNewLine & "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" & vbNewLine & "設定範囲：0 ～ 10" & vbNewLine & "初期値：5"
            ' Worked example with SV-L 0 and SV-H 300: absolute types allow 0 to 350 (300 + 50),
            ' and deviation types allow 0 to 300 (300 − 0). The default of 20 lies inside both
            ' ranges.
            Case 5
                RichTextBox1.Text = "名称：ステップ6 温度調節異常1 動作値設定（AL1）" & vbNewLine & "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" & vbNewLine & "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" & vbNewLine & "初期値：20" & vbNewLine & "単位：℃"
            ' The default hysteresis of 3 ℃ fits the limit whenever SV-H − SV-L is at least 6,
            ' because 6 × 0.5 = 3.
            Case 6
                ' Hysteresis limits scale with the temperature span. With SV-L 0 and SV-H 300, the
                ' limit is (300 − 0) × 0.5 = 150 ℃.
                RichTextBox1.Text = "名称：ステップ6 温度調節異常1 ヒステリシス設定（A1HY）" & vbNewLine & "温度調節異常1 の異常状態からの復帰温度差を設定します。" & vbNewLine & "設定範囲：0 ～（SV-H － SV-L）×0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            ' Rows 7, 8 and 9 are on/off switches rather than numbers, so their help text lists
            ' on/off as the range and gives no unit line.
            Case 7
                RichTextBox1.Text = "名称：ステップ6 温度調節異常1 自己保持設定（A1oP）" & vbNewLine & "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" & vbNewLine & "on：自己保持あり、off：自己保持なし" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：自己保持あり"
            ' The display switch only controls whether the lamp lights and Err1 is shown. Whether
            ' the alarm drives the external terminal is set separately in row 9.
            Case 8
                RichTextBox1.Text = "名称：ステップ6 温度調節異常1 警報表示（AL1L）" & vbNewLine & "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" & vbNewLine & "on：異常表示する、off：異常表示しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：異常表示する"
            ' The terminal named here, ⑭⑰, is the same one named for alarm 2 in row 19, so both
            ' sensors' alarms are described as sharing one output.
            Case 9
                RichTextBox1.Text = "名称：ステップ6 温度調節異常1 出力設定（AL1S）" & vbNewLine & "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" & vbNewLine & "on：出力する、off：出力しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：出力する"
            ' Rows 10 to 13 set up temperature-reached signal 1, which is separate from alarm 1 in
            ' rows 4 to 9. It has its own type, limits and hysteresis.
            Case 10
                ' The TS1L and TS1H ranges depend on this type: 1 and 2 are absolute, 3 and 4 are
                ' deviation.
                RichTextBox1.Text = "名称：ステップ6 温度到達信号1 出力タイプ設定（TAS1）" & vbNewLine & "温度到達信号1 の出力タイプを設定します。" & vbNewLine & "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" & vbNewLine & "設定範囲：0 ～ 4" & vbNewLine & "初期値：0：出力なし"
            ' The defaults of 50 for TS1L and 100 for TS1H keep the lower limit below the upper
            ' one before the user changes either.
            Case 11
                ' In absolute mode the lower limit stops at SV-H − 3 and the upper limit starts at
                ' SV-L + 3. With SV-L 0 and SV-H 300, that gives TS1L 0 to 297 and TS1H 3 to 300.
                RichTextBox1.Text = "名称：ステップ6 温度到達信号1 下限設定値（TS1L）" & vbNewLine & "温度到達信号1 の動作値の下限を設定します。" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            ' Deviation example with SV-L 0 and SV-H 300: both TS1L and TS1H may run from 0 to
            ' (300 − 0) × 0.5 = 150. The absolute-mode bounds of row 11 do not apply then.
            Case 12
                RichTextBox1.Text = "名称：ステップ6 温度到達信号1 上限設定値（TS1H）" & vbNewLine & "温度到達信号1 の動作値の上限を設定します。" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：100" & vbNewLine & "単位：℃"
            ' T1HY uses the same 0 to (SV-H − SV-L) × 0.5 limit as the alarm hysteresis in row 6,
            ' with the same default of 3.
            Case 13
                RichTextBox1.Text = "名称：ステップ6 温度到達信号1 ヒステリシス設定（T1HY）" & vbNewLine & "温度到達信号1 のヒステリシスを設定します。" & vbNewLine & "設定範囲：0 ～（SV-H － SV-L）×0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            ' Each sensor-2 row sits ten rows after its sensor-1 twin, so row n + 10 describes the
            ' sensor-2 version of row n for n from 4 to 13.
            Case 14
                ' The sensor-2 alarm type defaults to 0 (no alarm) while sensor 1 defaults to 5.
                ' This is the one default that differs between the two otherwise mirrored blocks.
                RichTextBox1.Text = "名称：ステップ6 温度調節異常2 警報タイプ設定（ALM2）" & vbNewLine & "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" & vbNewLine & "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" & vbNewLine & "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" & vbNewLine & "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" & vbNewLine & "設定範囲：0 ～ 10" & vbNewLine & "初期値：0"
            ' AL2 uses the same two ranges as AL1 in row 5, chosen by the ALM2 type in row 14
            ' rather than by ALM1.
            Case 15
                RichTextBox1.Text = "名称：ステップ6 温度調節異常2 動作値設定（AL2）" & vbNewLine & "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" & vbNewLine & "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" & vbNewLine & "初期値：20" & vbNewLine & "単位：℃"
            ' The limit is the same as A1HY, but this string spells the formula with different
            ' spacing and minus sign from row 6. A text search for the row-6 formula will not
            ' match here.
            Case 16
                RichTextBox1.Text = "名称：ステップ6 温度調節異常2 ヒステリシス設定（A2HY）" & vbNewLine & "温度調節異常2 の異常状態からの復帰温度差を設定します。" & vbNewLine & "設定範囲：0 ～（SV- H−SV-L）× 0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            ' Self-hold for alarm 2 is independent of A1oP, so one sensor can latch its alarm
            ' while the other clears.
            Case 17
                RichTextBox1.Text = "名称：ステップ6 温度調節異常2 自己保持設定（A2oP）" & vbNewLine & "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" & vbNewLine & "on：自己保持あり、off：自己保持なし" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：自己保持あり"
            ' The alarm-2 display shows Err2, where alarm 1 shows Err1. That error code is the
            ' only visible difference between the two display settings.
            Case 18
                RichTextBox1.Text = "名称：ステップ6 温度調節異常2  警報表示（AL2L）" & vbNewLine & "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" & vbNewLine & "on：異常表示する、off：異常表示しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：異常表示する"
            ' Turning AL2S off while AL1S stays on means only sensor-1 alarms reach the ⑭⑰
            ' terminal, going by the two help texts.
            Case 19
                RichTextBox1.Text = "名称：ステップ6 温度調節異常2 出力設定（AL2S）" & vbNewLine & "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" & vbNewLine & "on：出力する、off：出力しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：出力する"
            ' TAS2 uses the same five output types as TAS1 in row 10, and its type decides which
            ' TS2L and TS2H ranges apply.
            Case 20
                RichTextBox1.Text = "名称：ステップ6 温度到達信号2 出力タイプ設定（TAS2）" & vbNewLine & "温度到達信号2 の出力タイプを設定します。" & vbNewLine & "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" & vbNewLine & "設定範囲：0 ～ 4" & vbNewLine & "初期値：0：出力なし"
            ' The TS2L description line has no closing period, unlike TS1L in row 11. Copy
            ' carefully if the texts are ever made uniform.
            Case 21
                RichTextBox1.Text = "名称：ステップ6 温度到達信号2 下限設定値（TS2L）" & vbNewLine & "温度到達信号2 の動作値の下限を設定します" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            ' The TS2H ranges and default of 100 match TS1H in row 12.
            Case 22
                RichTextBox1.Text = "名称：ステップ6 温度到達信号2 上限設定値（TS2H）" & vbNewLine & "温度到達信号2 の動作値の上限を設定します" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：100" & vbNewLine & "単位：℃"
            ' Row 23 is the last case. A grid with more than 24 rows would show no help for the
            ' extra rows and keep the previous text.
            Case 23
                RichTextBox1.Text = "名称：ステップ6 温度到達信号2 ヒステリシス設定（T2HY）" & vbNewLine & "温度到達信号2 のヒステリシスを設定します。" & vbNewLine & "設定範囲：0 ～（SV- H−SV-L）× 0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
        End Select
    End Sub

    '-----ステップ7-----
    Private Sub DataGridView_STP7_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_STP7.CellEnter

        ' The row index comes from the step-7 grid only. Each grid has its own handler, so a row
        ' number never refers to another step's grid.
        Dim row As Int32 = e.RowIndex
        ' Same row order as step 6: rows 4 to 13 are sensor 1, rows 14 to 23 are sensor 2, and
        ' other rows keep the old text.
        Select Case row
            ' Every case here is the step-6 text with 6 replaced by 7. Adding or moving a setting
            ' row means changing the matching case in all three handlers.
            Case 0
                RichTextBox1.Text = "名称：ステップ時間設定（PtM）" & vbNewLine & "ステップ7の時間を設定します。" & vbNewLine & "設定範囲：0 ～ 5999（99時間59分）" & vbNewLine & "初期値：0" & vbNewLine & "単位：分"
            ' A step set to 3 here ends the program at step 7, so steps after it are not reached.
            Case 1
                RichTextBox1.Text = "名称：ステップ7 運転状態設定（Con）" & vbNewLine & "ステップ7の運転状態を設定します。" & vbNewLine & "0：熱風運転　　　1：送風運転　　　2：停止　　　3：プログラム終了（最終ステップを設定します）" & vbNewLine & "設定範囲：0 ～ 3" & vbNewLine & "初期値：0"
            ' The SV default is 50 in every step, the same value as the TS1L default, so a fresh
            ' step starts with its lower reached-limit equal to the target.
            Case 2
                RichTextBox1.Text = "名称：ステップ7 設定温度（SV）" & vbNewLine & "ステップ7の目標温度を設定します。" & vbNewLine & "設定範囲：SV-L～ SV-H" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            Case 3
                RichTextBox1.Text = "名称：ステップ7 周波数設定（Fr）" & vbNewLine & "ステップ7の送風機運転周波数を設定します。" & vbNewLine & "設定範囲：Fr-L～ Fr-H" & vbNewLine & "初期値：60" & vbNewLine & "単位：Hz"
            ' Alarm type 5 is the sensor-1 default in every step's text, so a new step starts with
            ' a deviation-upper alarm on sensor 1.
            Case 4
                RichTextBox1.Text = "名称：ステップ7 温度調節異常1 警報タイプ設定（ALM1）" & vbNewLine & "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" & vbNewLine & "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" & vbNewLine & "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" & vbNewLine & "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" & vbNewLine & "設定範囲：0 ～ 10" & vbNewLine & "初期値：5"
            ' With SV-L 20 and SV-H 200, absolute AL1 runs 20 to 250 and deviation AL1 runs 0 to
            ' 180.
            Case 5
                RichTextBox1.Text = "名称：ステップ7 温度調節異常1 動作値設定（AL1）" & vbNewLine & "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" & vbNewLine & "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" & vbNewLine & "初期値：20" & vbNewLine & "単位：℃"
            Case 6
                RichTextBox1.Text = "名称：ステップ7 温度調節異常1 ヒステリシス設定（A1HY）" & vbNewLine & "温度調節異常1 の異常状態からの復帰温度差を設定します。" & vbNewLine & "設定範囲：0 ～（SV-H － SV-L）×0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            ' The self-hold default is on, so with unchanged settings an alarm stays active after
            ' its condition clears.
            Case 7
                RichTextBox1.Text = "名称：ステップ7 温度調節異常1 自己保持設定（A1oP）" & vbNewLine & "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" & vbNewLine & "on：自己保持あり、off：自己保持なし" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：自己保持あり"
            Case 8
                RichTextBox1.Text = "名称：ステップ7 温度調節異常1 警報表示（AL1L）" & vbNewLine & "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" & vbNewLine & "on：異常表示する、off：異常表示しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：異常表示する"
            Case 9
                RichTextBox1.Text = "名称：ステップ7 温度調節異常1 出力設定（AL1S）" & vbNewLine & "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" & vbNewLine & "on：出力する、off：出力しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：出力する"
            Case 10
                RichTextBox1.Text = "名称：ステップ7 温度到達信号1 出力タイプ設定（TAS1）" & vbNewLine & "温度到達信号1 の出力タイプを設定します。" & vbNewLine & "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" & vbNewLine & "設定範囲：0 ～ 4" & vbNewLine & "初期値：0：出力なし"
            ' With SV-L 20 and SV-H 200, absolute TS1L runs 20 to 197 and TS1H runs 23 to 200. In
            ' deviation mode both run 0 to 90.
            Case 11
                RichTextBox1.Text = "名称：ステップ7 温度到達信号1 下限設定値（TS1L）" & vbNewLine & "温度到達信号1 の動作値の下限を設定します。" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            Case 12
                RichTextBox1.Text = "名称：ステップ7 温度到達信号1 上限設定値（TS1H）" & vbNewLine & "温度到達信号1 の動作値の上限を設定します。" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：100" & vbNewLine & "単位：℃"
            ' The T1HY limit for that same 20 to 200 span is (200 − 20) × 0.5 = 90.
            Case 13
                RichTextBox1.Text = "名称：ステップ7 温度到達信号1 ヒステリシス設定（T1HY）" & vbNewLine & "温度到達信号1 のヒステリシスを設定します。" & vbNewLine & "設定範囲：0 ～（SV-H － SV-L）×0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            Case 14
                ' As in step 6, the sensor-2 alarm type defaults to 0 while sensor 1 defaults to
                ' 5.
                RichTextBox1.Text = "名称：ステップ7 温度調節異常2 警報タイプ設定（ALM2）" & vbNewLine & "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" & vbNewLine & "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" & vbNewLine & "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" & vbNewLine & "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" & vbNewLine & "設定範囲：0 ～ 10" & vbNewLine & "初期値：0"
            Case 15
                RichTextBox1.Text = "名称：ステップ7 温度調節異常2 動作値設定（AL2）" & vbNewLine & "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" & vbNewLine & "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" & vbNewLine & "初期値：20" & vbNewLine & "単位：℃"
            ' Same hysteresis limit as row 6; only the formula's spacing in the string differs.
            Case 16
                RichTextBox1.Text = "名称：ステップ7 温度調節異常2 ヒステリシス設定（A2HY）" & vbNewLine & "温度調節異常2 の異常状態からの復帰温度差を設定します。" & vbNewLine & "設定範囲：0 ～（SV- H−SV-L）× 0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            Case 17
                RichTextBox1.Text = "名称：ステップ7 温度調節異常2 自己保持設定（A2oP）" & vbNewLine & "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" & vbNewLine & "on：自己保持あり、off：自己保持なし" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：自己保持あり"
            Case 18
                RichTextBox1.Text = "名称：ステップ7 温度調節異常2  警報表示（AL2L）" & vbNewLine & "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" & vbNewLine & "on：異常表示する、off：異常表示しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：異常表示する"
            Case 19
                RichTextBox1.Text = "名称：ステップ7 温度調節異常2 出力設定（AL2S）" & vbNewLine & "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" & vbNewLine & "on：出力する、off：出力しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：出力する"
            ' The default for TAS2, like TAS1, is 0, so neither reached signal is output until a
            ' type is chosen.
            Case 20
                RichTextBox1.Text = "名称：ステップ7 温度到達信号2 出力タイプ設定（TAS2）" & vbNewLine & "温度到達信号2 の出力タイプを設定します。" & vbNewLine & "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" & vbNewLine & "設定範囲：0 ～ 4" & vbNewLine & "初期値：0：出力なし"
            Case 21
                RichTextBox1.Text = "名称：ステップ7 温度到達信号2 下限設定値（TS2L）" & vbNewLine & "温度到達信号2 の動作値の下限を設定します" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            Case 22
                RichTextBox1.Text = "名称：ステップ7 温度到達信号2 上限設定値（TS2H）" & vbNewLine & "温度到達信号2 の動作値の上限を設定します" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：100" & vbNewLine & "単位：℃"
            ' Row 23 again closes the list. No Case Else exists, so the help box is not cleared
            ' for other rows.
            Case 23
                RichTextBox1.Text = "名称：ステップ7 温度到達信号2 ヒステリシス設定（T2HY）" & vbNewLine & "温度到達信号2 のヒステリシスを設定します。" & vbNewLine & "設定範囲：0 ～（SV- H−SV-L）× 0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
        End Select
    End Sub

    '-----ステップ8-----
    Private Sub DataGridView_STP8_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_STP8.CellEnter

        ' Grid and help-box roles are as in steps 6 and 7. All three handlers write to the one
        ' shared RichTextBox1, so the last cell entered in any grid decides what it shows.
        Dim row As Int32 = e.RowIndex
        ' Same row order as steps 6 and 7; texts must stay in step with those handlers.
        Select Case row
            ' The name line of row 0 has no step number, unlike the other rows. The step appears
            ' only in the description line, which is true in all three handlers.
            Case 0
                RichTextBox1.Text = "名称：ステップ時間設定（PtM）" & vbNewLine & "ステップ8の時間を設定します。" & vbNewLine & "設定範囲：0 ～ 5999（99時間59分）" & vbNewLine & "初期値：0" & vbNewLine & "単位：分"
            ' The same four Con codes apply. Code 3 in step 8 makes it the final step.
            Case 1
                RichTextBox1.Text = "名称：ステップ8 運転状態設定（Con）" & vbNewLine & "ステップ8の運転状態を設定します。" & vbNewLine & "0：熱風運転　　　1：送風運転　　　2：停止　　　3：プログラム終了（最終ステップを設定します）" & vbNewLine & "設定範囲：0 ～ 3" & vbNewLine & "初期値：0"
            Case 2
                RichTextBox1.Text = "名称：ステップ8 設定温度（SV）" & vbNewLine & "ステップ8の目標温度を設定します。" & vbNewLine & "設定範囲：SV-L～ SV-H" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            Case 3
                RichTextBox1.Text = "名称：ステップ8 周波数設定（Fr）" & vbNewLine & "ステップ8の送風機運転周波数を設定します。" & vbNewLine & "設定範囲：Fr-L～ Fr-H" & vbNewLine & "初期値：60" & vbNewLine & "単位：Hz"
            ' The sensor-1 alarm-type text is identical in all three steps apart from the step
            ' number in the name line.
            Case 4
                RichTextBox1.Text = "名称：ステップ8 温度調節異常1 警報タイプ設定（ALM1）" & vbNewLine & "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" & vbNewLine & "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" & vbNewLine & "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" & vbNewLine & "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" & vbNewLine & "設定範囲：0 ～ 10" & vbNewLine & "初期値：5"
            ' The AL1 default of 20 is smaller than the SV default of 50, so under the absolute
            ' types it also fits any SV-L up to 20.
            Case 5
                RichTextBox1.Text = "名称：ステップ8 温度調節異常1 動作値設定（AL1）" & vbNewLine & "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" & vbNewLine & "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" & vbNewLine & "初期値：20" & vbNewLine & "単位：℃"
            Case 6
                RichTextBox1.Text = "名称：ステップ8 温度調節異常1 ヒステリシス設定（A1HY）" & vbNewLine & "温度調節異常1 の異常状態からの復帰温度差を設定します。" & vbNewLine & "設定範囲：0 ～（SV-H － SV-L）×0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            Case 7
                RichTextBox1.Text = "名称：ステップ8 温度調節異常1 自己保持設定（A1oP）" & vbNewLine & "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" & vbNewLine & "on：自己保持あり、off：自己保持なし" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：自己保持あり"
            Case 8
                RichTextBox1.Text = "名称：ステップ8 温度調節異常1 警報表示（AL1L）" & vbNewLine & "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" & vbNewLine & "on：異常表示する、off：異常表示しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：異常表示する"
            Case 9
                RichTextBox1.Text = "名称：ステップ8 温度調節異常1 出力設定（AL1S）" & vbNewLine & "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" & vbNewLine & "on：出力する、off：出力しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：出力する"
            Case 10
                RichTextBox1.Text = "名称：ステップ8 温度到達信号1 出力タイプ設定（TAS1）" & vbNewLine & "温度到達信号1 の出力タイプを設定します。" & vbNewLine & "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" & vbNewLine & "設定範囲：0 ～ 4" & vbNewLine & "初期値：0：出力なし"
            ' The TS1L text is the same in all steps. The range depends on the TAS1 value set for
            ' that step in row 10.
            Case 11
                RichTextBox1.Text = "名称：ステップ8 温度到達信号1 下限設定値（TS1L）" & vbNewLine & "温度到達信号1 の動作値の下限を設定します。" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            Case 12
                RichTextBox1.Text = "名称：ステップ8 温度到達信号1 上限設定値（TS1H）" & vbNewLine & "温度到達信号1 の動作値の上限を設定します。" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：100" & vbNewLine & "単位：℃"
            Case 13
                RichTextBox1.Text = "名称：ステップ8 温度到達信号1 ヒステリシス設定（T1HY）" & vbNewLine & "温度到達信号1 のヒステリシスを設定します。" & vbNewLine & "設定範囲：0 ～（SV-H － SV-L）×0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            ' This begins the sensor-2 block of step 8, rows 14 to 23, in the same order as rows 4
            ' to 13.
            Case 14
                ' As in steps 6 and 7, the sensor-2 alarm type defaults to 0 while sensor 1
                ' defaults to 5.
                RichTextBox1.Text = "名称：ステップ8 温度調節異常2 警報タイプ設定（ALM2）" & vbNewLine & "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" & vbNewLine & "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" & vbNewLine & "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" & vbNewLine & "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" & vbNewLine & "設定範囲：0 ～ 10" & vbNewLine & "初期値：0"
            Case 15
                RichTextBox1.Text = "名称：ステップ8 温度調節異常2 動作値設定（AL2）" & vbNewLine & "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" & vbNewLine & "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" & vbNewLine & "初期値：20" & vbNewLine & "単位：℃"
            ' A2HY uses the same (SV-H − SV-L) × 0.5 limit, which is 150 ℃ for a 0 to 300 span.
            Case 16
                RichTextBox1.Text = "名称：ステップ8 温度調節異常2 ヒステリシス設定（A2HY）" & vbNewLine & "温度調節異常2 の異常状態からの復帰温度差を設定します。" & vbNewLine & "設定範囲：0 ～（SV- H−SV-L）× 0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
            Case 17
                RichTextBox1.Text = "名称：ステップ8 温度調節異常2 自己保持設定（A2oP）" & vbNewLine & "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" & vbNewLine & "on：自己保持あり、off：自己保持なし" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：自己保持あり"
            Case 18
                RichTextBox1.Text = "名称：ステップ8 温度調節異常2  警報表示（AL2L）" & vbNewLine & "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" & vbNewLine & "on：異常表示する、off：異常表示しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：異常表示する"
            ' The output terminal text matches row 9, so both alarms in step 8 name the same ⑭⑰
            ' output.
            Case 19
                RichTextBox1.Text = "名称：ステップ8 温度調節異常2 出力設定（AL2S）" & vbNewLine & "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" & vbNewLine & "on：出力する、off：出力しない" & vbNewLine & "設定範囲：on/off" & vbNewLine & "初期値：on：出力する"
            Case 20
                RichTextBox1.Text = "名称：ステップ8 温度到達信号2 出力タイプ設定（TAS2）" & vbNewLine & "温度到達信号2 の出力タイプを設定します。" & vbNewLine & "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" & vbNewLine & "設定範囲：0 ～ 4" & vbNewLine & "初期値：0：出力なし"
            Case 21
                RichTextBox1.Text = "名称：ステップ8 温度到達信号2 下限設定値（TS2L）" & vbNewLine & "温度到達信号2 の動作値の下限を設定します" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：50" & vbNewLine & "単位：℃"
            Case 22
                RichTextBox1.Text = "名称：ステップ8 温度到達信号2 上限設定値（TS2H）" & vbNewLine & "温度到達信号2 の動作値の上限を設定します" & vbNewLine & "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" & vbNewLine & "初期値：100" & vbNewLine & "単位：℃"
            ' This is the last row case in the last step handler. A new setting row needs a Case
            ' 24 in all three handlers to get help text.
            Case 23
                RichTextBox1.Text = "名称：ステップ8 温度到達信号2 ヒステリシス設定（T2HY）" & vbNewLine & "温度到達信号2 のヒステリシスを設定します。" & vbNewLine & "設定範囲：0 ～（SV- H−SV-L）× 0.5" & vbNewLine & "初期値：3" & vbNewLine & "単位：℃"
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' Asks for confirmation on close. Only a Yes answer stops the poll timer and closes
    ''' SerialPort1.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' The prompt tells the user the unit keeps running its current operation after this
        ' program exits. Closing only ends monitoring, and nothing is sent to the unit here.
        Dim result As Integer = MsgBox("本ソフトを終了しても実行中の運転動作は継続します。" & vbNewLine & "終了しますか？", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.Question)
        ' The dialog appears on every close, whatever the CloseReason, so a system shutdown also
        ' waits on it.
        If result = MsgBoxResult.Yes Then
            ' Stop polling before closing the port, so no later Tick can use a port that is
            ' already closed; keep this order.
            Timer_getTemp.Enabled = False
            ' Closing the port releases it so another program can open it. Because this runs only
            ' on Yes, the port stays open whenever closing is cancelled.
            SerialPort1.Close()
        ElseIf result = MsgBoxResult.No Then
            ' Cancelling keeps the form open with the timer still running and the port left open.
            e.Cancel = True
        End If
    End Sub

End Class
