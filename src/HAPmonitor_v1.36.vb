' Shows help text for whichever program-setting row the user enters, across four parameter grids.
' Each CellEnter handler reads only the zero-based row index of the entered cell. It writes one
' fixed multi-line description into the shared RichTextBox1, giving the setting's name, its
' meaning, its range, its default and its unit. The column is never looked at, so every cell in a
' row shows the same help. A row index with no matching branch leaves the box as it was, so the
' last entered described row stays on screen. The grids hold a first-setpoint view, program-wide
' settings, step 0, and steps 1 and 2.
Imports System.IO          '追加
Imports System.IO.Ports    'シリアルポートを扱うために必要
Imports System.Threading   '追加
Imports Microsoft.VisualBasic
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

#Region "%% パラメーター設定"


    ''' <summary>
    ''' Handles the operation-display grid, which has two described rows: row 0 is the program's
    ''' first setpoint and row 1 is the step 0 inverter frequency. Any other row leaves RichTextBox1
    ''' unchanged. All four handlers write to the same RichTextBox1, so its content always reflects
    ''' the most recently entered described cell in any of the grids.
    ''' </summary>
    Private Sub DataGridView_opdisp_prg_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_opdisp_prg.CellEnter

        ' Only the row selects the text. RowIndex is zero-based and counts data rows, so index 0
        ' is the first parameter row shown in the grid.
        Dim row As Integer = e.RowIndex '現在のセルの行

        ' Each branch is tied to the grid's row order by position. If a row is inserted or moved
        ' in the grid, every index below it here must shift with it, or the wrong help appears.
        If row = 0 Then
            RichTextBox1.Text = "名称：設定温度（ファーストSV）（SV）" + vbNewLine + "プログラム運転開始時の制御温度目標値を設定します。" + vbNewLine + "設定範囲：SV-L～SV-H" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 1 Then
            ' This step 0 frequency text matches row 2 of the step 0 grid, so wording changes
            ' should be made in both places.
            RichTextBox1.Text = "名称：周波数設定（ステップ0）（Fr）" + vbNewLine + "ステップ0 のインバーター駆動周波数を設定します" + vbNewLine + "設定範囲：Fr-L～Fr-H" + vbNewLine + "初期値：60" + vbNewLine + "単位：Hz"
        End If
    End Sub

    ''' <summary>
    ''' Handles the program-wide settings grid, whose six rows (0–5) are the first setpoint, repeat
    ''' count, end-of-program mode, wait on/off, wait zone and wait time. Each setting is shown
    ''' through the same row-to-text mapping as the other grids.
    ''' </summary>
    Private Sub DataGridView_SETP_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_SETP.CellEnter

        Dim row As Integer = e.RowIndex '現在のセルの行

        If row = 0 Then
            ' This text is identical to row 0 of the operation-display grid, so both show the same
            ' help for the first setpoint.
            RichTextBox1.Text = "名称：設定温度（ファーストSV）（SV）" + vbNewLine + "プログラム運転開始時の制御温度目標値を設定します。" + vbNewLine + "設定範囲：SV-L～SV-H" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 1 Then
            ' The repeat count runs from 0 to 99, and 0 means the program runs once with no
            ' repetition.
            RichTextBox1.Text = "名称：繰り返し回数設定（rUn）" + vbNewLine + "プログラム運転の繰り返し回数を設定します。" + vbNewLine + "0：繰り返し動作なし" + vbNewLine + "設定範囲：0 ～99" + vbNewLine + "初期値：0"
        ElseIf row = 2 Then
            ' The end mode is a two-value choice: 0 stops operation after the program ends, and 1
            ' keeps running in the state of the last step.
            RichTextBox1.Text = "名称：プログラム運転終了時 運転モード選択（PGMd）" + vbNewLine + "プログラム運転終了後の運転モードを設定します。" + vbNewLine + "0：運転停止" + vbNewLine + "1：最終ステップの運転状態で運転を継続" + vbNewLine + "設定範囲：0/1" + vbNewLine + "初期値：0：運転停止"
        ElseIf row = 3 Then
            RichTextBox1.Text = "名称：ウエイト機能設定（Wait）" + vbNewLine + "ウエイト機能の有効/ 無効を設定します。" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：off"
        ElseIf row = 4 Then
            ' The wait zone is a band around the setpoint. For example, SV 50 ℃ with WAW 5 gives a
            ' zone of 45–55 ℃, and the default WAW of 0 collapses it to SV itself.
            RichTextBox1.Text = "名称：ウエイトゾーン設定（WAW）" + vbNewLine + "ウエイトゾーンを設定します。" + vbNewLine + "SV±［ WAW ］の範囲でウエイトゾーンが指定されます。" + vbNewLine + "設定範囲：0 ～ 100" + vbNewLine + "初期値：0" + vbNewLine + "単位：℃"
        ElseIf row = 5 Then
            RichTextBox1.Text = "名称：ウエイト時間設定（Wt）" + vbNewLine + "ウエイト時間を設定します" + vbNewLine + "設定範囲：" + vbNewLine + "初期値：0" + vbNewLine + "単位：分"
        End If

    End Sub

    ''' <summary>
    ''' Handles the step 0 grid, which has three rows: step time, operating state and frequency.
    ''' Unlike steps 1 and 2, step 0 has no temperature or alarm rows, and its state allows only 1
    ''' (blower) or 2 (stop).
    ''' </summary>
    Private Sub DataGridView_STP0_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_STP0.CellEnter

        Dim row As Integer = e.RowIndex '現在のセルの行

        If row = 0 Then
            ' The step time is in minutes, and 5999 is the top of its range because 99 × 60 + 59 =
            ' 5999, shown as 99 h 59 min. A time of 0 means step 0 is skipped.
            RichTextBox1.Text = "名称：ステップ時間設定（PtM）" + vbNewLine + "ステップ0の時間を設定します。" + vbNewLine + "00.00に設定した場合、ステップ0は実行されません。" + vbNewLine + "設定範囲：0 ～ 5999（99時間59分）" + vbNewLine + "初期値：0" + vbNewLine + "単位：分"
        ElseIf row = 1 Then
            RichTextBox1.Text = "名称：運転状態設定（Con）" + vbNewLine + "ステップ0 の運転状態を設定します。" + vbNewLine + "1：送風運転　　　　2：停止" + vbNewLine + "設定範囲：1/2" + vbNewLine + "初期値：1"
        ElseIf row = 2 Then
            RichTextBox1.Text = "名称：周波数設定（ステップ0）（Fr）" + vbNewLine + "ステップ0 のインバーター駆動周波数を設定します。" + vbNewLine + "設定範囲：Fr-L～Fr-H" + vbNewLine + "初期値：60" + vbNewLine + "単位：Hz"
        End If
    End Sub

    ''' <summary>
    ''' Handles the step 1 grid with 24 rows (0–23). Rows 0–3 are the step's time, state, setpoint
    ''' and frequency. Rows 4–13 cover sensor 1's alarm and temperature-reached signal. Rows 14–23
    ''' repeat that same ten-setting layout for sensor 2, so sensor 2's row for any setting is
    ''' sensor 1's row plus 10.
    ''' </summary>
    Private Sub DataGridView_STP1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_STP1.CellEnter

        Dim row As Integer = e.RowIndex '現在のセルの行

        If row = 0 Then
            RichTextBox1.Text = "名称：ステップ時間設定（PtM）" + vbNewLine + "ステップ1の時間を設定します。" + vbNewLine + "設定範囲：0 ～ 5999（99時間59分）" + vbNewLine + "初期値：0" + vbNewLine + "単位：分"
        ElseIf row = 1 Then
            ' Steps 1 and 2 allow four states, 0–3. State 3 marks this step as the program's final
            ' step.
            RichTextBox1.Text = "名称：ステップ1 運転状態設定（Con）" + vbNewLine + "ステップ1の運転状態を設定します。" + vbNewLine + "0：熱風運転　　　1：送風運転　　　2：停止　　　3：プログラム終了（最終ステップを設定します）" + vbNewLine + "設定範囲：0 ～ 3" + vbNewLine + "初期値：0"
        ElseIf row = 2 Then
            RichTextBox1.Text = "名称：ステップ1 設定温度（SV）" + vbNewLine + "ステップ1の目標温度を設定します。" + vbNewLine + "設定範囲：SV-L～ SV-H" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 3 Then
            RichTextBox1.Text = "名称：ステップ1 周波数設定（Fr）" + vbNewLine + "ステップ1の送風機運転周波数を設定します。" + vbNewLine + "設定範囲：Fr-L～ Fr-H" + vbNewLine + "初期値：60" + vbNewLine + "単位：Hz"
        ElseIf row = 4 Then
            ' The alarm type offers 11 choices, 0–10, with 0 meaning no alarm. The sensor 1
            ' default is 5, while the matching sensor 2 row 14 defaults to 0.
            RichTextBox1.Text = "名称：ステップ1 温度調節異常1 警報タイプ設定（ALM1）" + vbNewLine + "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" + vbNewLine + "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" + vbNewLine + "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" + vbNewLine + "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" + vbNewLine + "設定範囲：0 ～ 10" + vbNewLine + "初期値：5"
        ElseIf row = 5 Then
            ' The allowed range depends on the alarm type chosen in row 4. For example, with SV-L
            ' 20 and SV-H 200, an absolute alarm spans 20–250 ℃ and a deviation alarm spans 0–180
            ' ℃.
            RichTextBox1.Text = "名称：ステップ1 温度調節異常1 動作値設定（AL1）" + vbNewLine + "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" + vbNewLine + "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbNewLine + "初期値：20" + vbNewLine + "単位：℃"
        ElseIf row = 6 Then
            ' The hysteresis limit is half the setpoint span. With the same example, (200 − 20) ×
            ' 0.5 gives a range of 0–90 ℃.
            RichTextBox1.Text = "名称：ステップ1 温度調節異常1 ヒステリシス設定（A1HY）" + vbNewLine + "温度調節異常1 の異常状態からの復帰温度差を設定します。" + vbNewLine + "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        ElseIf row = 7 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常1 自己保持設定（A1oP）" + vbNewLine + "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbNewLine + "on：自己保持あり、off：自己保持なし" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：自己保持あり"
        ElseIf row = 8 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常1 警報表示（AL1L）" + vbNewLine + "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" + vbNewLine + "on：異常表示する、off：異常表示しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：異常表示する"
        ElseIf row = 9 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常1 出力設定（AL1S）" + vbNewLine + "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbNewLine + "on：出力する、off：出力しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：出力する"
        ElseIf row = 10 Then
            ' The reached-signal type selects how rows 11–13 are read: types 1–2 are absolute
            ' values and types 3–4 are deviations.
            RichTextBox1.Text = "名称：ステップ1 温度到達信号1 出力タイプ設定（TAS1）" + vbNewLine + "温度到達信号1 の出力タイプを設定します。" + vbNewLine + "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" + vbNewLine + "設定範囲：0 ～ 4" + vbNewLine + "初期値：0：出力なし"
        ElseIf row = 11 Then
            ' For absolute output, the lower limit stops 3 ℃ short of SV-H and the upper limit in
            ' row 12 starts 3 ℃ above SV-L, so a lower bound below the upper bound always fits.
            ' With the example values, the lower limit is 20–197 and the upper limit is 23–200.
            RichTextBox1.Text = "名称：ステップ1 温度到達信号1 下限設定値（TS1L）" + vbNewLine + "温度到達信号1 の動作値の下限を設定します。" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 12 Then
            RichTextBox1.Text = "名称：ステップ1 温度到達信号1 上限設定値（TS1H）" + vbNewLine + "温度到達信号1 の動作値の上限を設定します。" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：100" + vbNewLine + "単位：℃"
        ElseIf row = 13 Then
            RichTextBox1.Text = "名称：ステップ1 温度到達信号1 ヒステリシス設定（T1HY）" + vbNewLine + "温度到達信号1 のヒステリシスを設定します。" + vbNewLine + "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        ElseIf row = 14 Then
            ' This starts the sensor 2 block, which mirrors rows 4–13 setting for setting with the
            ' 2-suffixed codes.
            RichTextBox1.Text = "名称：ステップ1 温度調節異常2 警報タイプ設定（ALM2）" + vbNewLine + "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" + vbNewLine + "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" + vbNewLine + "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" + vbNewLine + "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" + vbNewLine + "設定範囲：0 ～ 10" + vbNewLine + "初期値：0"
        ElseIf row = 15 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常2 動作値設定（AL2）" + vbNewLine + "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" + vbNewLine + "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbNewLine + "初期値：20" + vbNewLine + "単位：℃"
        ElseIf row = 16 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常2 ヒステリシス設定（A2HY）" + vbNewLine + "温度調節異常2 の異常状態からの復帰温度差を設定します。" + vbNewLine + "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        ElseIf row = 17 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常2 自己保持設定（A2oP）" + vbNewLine + "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbNewLine + "on：自己保持あり、off：自己保持なし" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：自己保持あり"
        ElseIf row = 18 Then
            ' The label has a doubled space before the display setting's name, and the same text
            ' appears in the step 2 grid.
            RichTextBox1.Text = "名称：ステップ1 温度調節異常2  警報表示（AL2L）" + vbNewLine + "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" + vbNewLine + "on：異常表示する、off：異常表示しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：異常表示する"
        ElseIf row = 19 Then
            RichTextBox1.Text = "名称：ステップ1 温度調節異常2 出力設定（AL2S）" + vbNewLine + "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbNewLine + "on：出力する、off：出力しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：出力する"
        ElseIf row = 20 Then
            RichTextBox1.Text = "名称：ステップ1 温度到達信号2 出力タイプ設定（TAS2）" + vbNewLine + "温度到達信号2 の出力タイプを設定します。" + vbNewLine + "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" + vbNewLine + "設定範囲：0 ～ 4" + vbNewLine + "初期値：0：出力なし"
        ElseIf row = 21 Then
            RichTextBox1.Text = "名称：ステップ1 温度到達信号2 下限設定値（TS2L）" + vbNewLine + "温度到達信号2 の動作値の下限を設定します" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 22 Then
            RichTextBox1.Text = "名称：ステップ1 温度到達信号2 上限設定値（TS2H）" + vbNewLine + "温度到達信号2 の動作値の上限を設定します" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：100" + vbNewLine + "単位：℃"
        ElseIf row = 23 Then
            RichTextBox1.Text = "名称：ステップ1 温度到達信号2 ヒステリシス設定（T2HY）" + vbNewLine + "温度到達信号2 のヒステリシスを設定します。" + vbNewLine + "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        End If
    End Sub

    ''' <summary>
    ''' Handles the step 2 grid with the same 24-row layout as step 1; only the step number in each
    ''' text differs. Any change to the row order or texts in one step grid should be repeated in
    ''' the other so the help stays matched to the same rows.
    ''' </summary>
    Private Sub DataGridView_STP2_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_STP2.CellEnter

        Dim row As Integer = e.RowIndex '現在のセルの行

        If row = 0 Then
            RichTextBox1.Text = "名称：ステップ時間設定（PtM）" + vbNewLine + "ステップ2の時間を設定します。" + vbNewLine + "設定範囲：0 ～ 5999（99時間59分）" + vbNewLine + "初期値：0" + vbNewLine + "単位：分"
        ElseIf row = 1 Then
            ' State 3 here makes step 2 the final step of the program.
            RichTextBox1.Text = "名称：ステップ2 運転状態設定（Con）" + vbNewLine + "ステップ2の運転状態を設定します。" + vbNewLine + "0：熱風運転　　　1：送風運転　　　2：停止　　　3：プログラム終了（最終ステップを設定します）" + vbNewLine + "設定範囲：0 ～ 3" + vbNewLine + "初期値：0"
        ElseIf row = 2 Then
            RichTextBox1.Text = "名称：ステップ2 設定温度（SV）" + vbNewLine + "ステップ2の目標温度を設定します。" + vbNewLine + "設定範囲：SV-L～ SV-H" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 3 Then
            RichTextBox1.Text = "名称：ステップ2 周波数設定（Fr）" + vbNewLine + "ステップ2の送風機運転周波数を設定します。" + vbNewLine + "設定範囲：Fr-L～ Fr-H" + vbNewLine + "初期値：60" + vbNewLine + "単位：Hz"
        ElseIf row = 4 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常1 警報タイプ設定（ALM1）" + vbNewLine + "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" + vbNewLine + "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" + vbNewLine + "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" + vbNewLine + "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" + vbNewLine + "設定範囲：0 ～ 10" + vbNewLine + "初期値：5"
        ElseIf row = 5 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常1 動作値設定（AL1）" + vbNewLine + "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" + vbNewLine + "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbNewLine + "初期値：20" + vbNewLine + "単位：℃"
        ElseIf row = 6 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常1 ヒステリシス設定（A1HY）" + vbNewLine + "温度調節異常1 の異常状態からの復帰温度差を設定します。" + vbNewLine + "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        ElseIf row = 7 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常1 自己保持設定（A1oP）" + vbNewLine + "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbNewLine + "on：自己保持あり、off：自己保持なし" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：自己保持あり"
        ElseIf row = 8 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常1 警報表示（AL1L）" + vbNewLine + "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" + vbNewLine + "on：異常表示する、off：異常表示しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：異常表示する"
        ElseIf row = 9 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常1 出力設定（AL1S）" + vbNewLine + "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbNewLine + "on：出力する、off：出力しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：出力する"
        ElseIf row = 10 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号1 出力タイプ設定（TAS1）" + vbNewLine + "温度到達信号1 の出力タイプを設定します。" + vbNewLine + "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" + vbNewLine + "設定範囲：0 ～ 4" + vbNewLine + "初期値：0：出力なし"
        ElseIf row = 11 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号1 下限設定値（TS1L）" + vbNewLine + "温度到達信号1 の動作値の下限を設定します。" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 12 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号1 上限設定値（TS1H）" + vbNewLine + "温度到達信号1 の動作値の上限を設定します。" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：100" + vbNewLine + "単位：℃"
        ElseIf row = 13 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号1 ヒステリシス設定（T1HY）" + vbNewLine + "温度到達信号1 のヒステリシスを設定します。" + vbNewLine + "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        ElseIf row = 14 Then
            ' Sensor 2's alarm type defaults to 0 (no alarm) here as well, matching step 1's row
            ' 14.
            RichTextBox1.Text = "名称：ステップ2 温度調節異常2 警報タイプ設定（ALM2）" + vbNewLine + "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" + vbNewLine + "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" + vbNewLine + "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" + vbNewLine + "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" + vbNewLine + "設定範囲：0 ～ 10" + vbNewLine + "初期値：0"
        ElseIf row = 15 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常2 動作値設定（AL2）" + vbNewLine + "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" + vbNewLine + "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbNewLine + "初期値：20" + vbNewLine + "単位：℃"
        ElseIf row = 16 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常2 ヒステリシス設定（A2HY）" + vbNewLine + "温度調節異常2 の異常状態からの復帰温度差を設定します。" + vbNewLine + "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        ElseIf row = 17 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常2 自己保持設定（A2oP）" + vbNewLine + "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbNewLine + "on：自己保持あり、off：自己保持なし" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：自己保持あり"
        ElseIf row = 18 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常2  警報表示（AL2L）" + vbNewLine + "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" + vbNewLine + "on：異常表示する、off：異常表示しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：異常表示する"
        ElseIf row = 19 Then
            RichTextBox1.Text = "名称：ステップ2 温度調節異常2 出力設定（AL2S）" + vbNewLine + "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbNewLine + "on：出力する、off：出力しない" + vbNewLine + "設定範囲：on/off" + vbNewLine + "初期値：on：出力する"
        ElseIf row = 20 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号2 出力タイプ設定（TAS2）" + vbNewLine + "温度到達信号2 の出力タイプを設定します。" + vbNewLine + "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" + vbNewLine + "設定範囲：0 ～ 4" + vbNewLine + "初期値：0：出力なし"
        ElseIf row = 21 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号2 下限設定値（TS2L）" + vbNewLine + "温度到達信号2 の動作値の下限を設定します" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：50" + vbNewLine + "単位：℃"
        ElseIf row = 22 Then
            RichTextBox1.Text = "名称：ステップ2 温度到達信号2 上限設定値（TS2H）" + vbNewLine + "温度到達信号2 の動作値の上限を設定します" + vbNewLine + "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbNewLine + "初期値：100" + vbNewLine + "単位：℃"
        ElseIf row = 23 Then
            ' Row 23 is the last described row. Any higher index leaves the previous help text in
            ' RichTextBox1.
            RichTextBox1.Text = "名称：ステップ2 温度到達信号2 ヒステリシス設定（T2HY）" + vbNewLine + "温度到達信号2 のヒステリシスを設定します。" + vbNewLine + "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbNewLine + "初期値：3" + vbNewLine + "単位：℃"
        End If
    End Sub


#End Region

End Class
