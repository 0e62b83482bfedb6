' Shows context help for the form's parameter grids. Whenever the user enters a cell in the
' operation-display grid or one of the five settings grids, that grid's handler reads the row
' index and writes a Japanese description of the row's parameter into RichTextBox1. The handlers
' share nothing except that one text box, so what it shows comes from the last row entry that
' matched a branch. Each description is chosen by row position alone, so the row order of every
' grid must stay aligned with the branch indices here. Only the operation-display handler builds
' part of its text at run time, by calling getPVdecimal and getPV to fill in the range limits.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Help for the operation-display grid, rows 0 to 7. Only e.RowIndex is read and the column is
    ''' ignored, so every cell in a row gives the same text. A row index that matches no branch
    ''' leaves RichTextBox1 holding whatever text was written before.
    ''' </summary>
    Private Sub DataGridView_opdisp_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_opdisp.CellEnter
        Dim y As Integer
        ' The row index is copied once into y, and each branch below compares it against a fixed
        ' position, in order.
        y = e.RowIndex
        If (y = 0) Then
            ' The setting range is not literal text. getPVdecimal is called with "0406" for the
            ' lower bound and "0408" for the upper bound, and the returned strings are joined
            ' between the range label and the SV-L～SV-H note. Both calls run every time row 0 is
            ' entered, so the text reflects what they return at that moment. If either call
            ' throws, the assignment never happens and the previous help text stays.
            RichTextBox1.Text = "名称：温度設定（SV）" + vbCrLf + "温度設定を行います。" + vbCrLf + "設定範囲：" + getPVdecimal("0406") + "～" + getPVdecimal("0408") + "（SV-L～SV-H）" + vbCrLf + "初期値：50" + vbCrLf + "単位：℃"
        ElseIf (y = 1) Then
            ' Built the same way as the temperature row, but it calls getPV with "040A" and "040C"
            ' for the two frequency bounds, not getPVdecimal. As with row 0, any failure in either
            ' call leaves the text box unchanged.
            RichTextBox1.Text = "名称：周波数設定（Fr）" + vbCrLf + "送風機の運転周波数を変更します。（インバーター付き機種のみ有効 ）" + vbCrLf + "設定範囲：" + getPV("040A") + "～" + getPV("040C") + "（Fr-L～Fr-H）" + vbCrLf + "初期値：60" + vbCrLf + "単位：Hz" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 2) Then
            ' From here to the end of this handler the text is entirely literal. In this grid,
            ' only rows 0 and 1 depend on values fetched while the help is displayed.
            RichTextBox1.Text = "名称：タイマー設定（tM）" + vbCrLf + "タイマー運転およびタイマー停止の時間を設定します。" + vbCrLf + "0分に設定するとタイマーは動作しません。" + vbCrLf + "設定範囲：0～14399分（9日23時間59分）" + vbCrLf + "初期値：1分" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 3) Then
            RichTextBox1.Text = "名称：タイマー残時間表示（tM-M）" + vbCrLf + "タイマー運転モードおよびタイマー停止モードにおいて、タイマーカウント中にタイマー残時間を表示します。" + vbCrLf + "表示範囲：0～14399分（9日23時間59分）" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 4) Then
            RichTextBox1.Text = "名称：警報用センサーモニター（ALPV）" + vbCrLf + "警報用センサーの警報タイプを設定した場合に、警報用センサーの温度を表示します。" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 5) Then
            ' Rows 5 and 6 differ only in which sensor's cold-junction value they describe. If the
            ' wording changes, both rows usually need the same edit.
            RichTextBox1.Text = "名称：温度入力1 冷接点補償温度（CjC1）" + vbCrLf + "センサー1（本体吐出口の熱電対）の冷接点補償温度を表示します。" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 6) Then
            RichTextBox1.Text = "名称：温度入力2 冷接点補償温度（CjC2）" + vbCrLf + "外部制御端子台の外部温度センサー（熱電対のみ）の冷接点補償温度を表示します。" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 7) Then
            RichTextBox1.Text = "名称：制御出力値表示（MV）" + vbCrLf + "制御出力の操作量（単位時間当たりのヒーターへ通電された割合）を表示します。" + vbCrLf + "表示範囲：0.0～100.0%" + vbCrLf + "ブラインド設定（初期値）：表示"
        End If


    End Sub


    ''' <summary>
    ''' Help for the SET1 grid, rows 0 to 6, chosen by row index alone. Every string here is a
    ''' literal, so entering a cell never calls other code and cannot fail partway. A row outside 0
    ''' to 6 leaves the previous text in place.
    ''' </summary>
    Private Sub DataGridView_SET1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_SET1.CellEnter
        Dim y As Integer
        y = e.RowIndex
        If (y = 0) Then
            RichTextBox1.Text = "名称：遅延タイマー有効設定（TMd）" + vbCrLf + "遅延タイマー有効（カウント有り）／無効（カウント無し）を設定します。" + vbCrLf + "on：カウント有り、off：カウント無し" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 1) Then
            RichTextBox1.Text = "名称：遅延タイマー設定（TMdY）" + vbCrLf + "遅延タイマーの動作時間を設定します。" + vbCrLf + "設定範囲：1～5999分（99時間59分）" + vbCrLf + "初期値：1分" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 2) Then
            ' This text describes a limit on running the unit from the software while the
            ' parameter is on. This handler only displays that description; it does not check or
            ' enforce the limit.
            RichTextBox1.Text = "名称：外部制御有効設定（diC）" + vbCrLf + "外部制御送風入力および熱風入力の有効／無効設定を行います。" + vbCrLf + "このパラメータが有効：onの場合、本ソフトからの運転操作はできません。" + vbCrLf + "また、外部制御端子台から外部制御運転が有効になっている場合、本ソフトからの運転操作はできません。" + vbCrLf + "on：有効、off：無効" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：off" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 3) Then
            RichTextBox1.Text = "名称：外部温調有効設定（diCt）" + vbCrLf + "外部温調入力の有効／無効設定を行います。" + vbCrLf + "on：有効、off：無効" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：off" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 4) Then
            RichTextBox1.Text = "名称：外部過昇異常 自己保持設定（dioP）" + vbCrLf + "外部過昇異常が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf + "on：自己保持あり、off：自己保持なし" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 5) Then
            RichTextBox1.Text = "名称：温度到達信号 異常時出力設定（tSoF）" + vbCrLf + "各種異常発生中、温度到達信号の出力条件になった場合、温度到達信号を出力する／しないを設定します。" + vbCrLf + "0: 出力する、1: 出力しない" + vbCrLf + "設定範囲：0/1" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 6) Then
            RichTextBox1.Text = "名称：キーロック設定（Loc）" + vbCrLf + "操作パネルからの、パラメータの設定変更の可否を設定します。" + vbCrLf + "0：全パラメータ変更可能（キーロックOFF）" + vbCrLf + "1：温度設定のみ変更可能" + vbCrLf + "2： 運転モード画面のパラメータのみ変更可能" + vbCrLf + "3：全パラメータ設定変更不可" + vbCrLf + "設定範囲：0～3" + vbCrLf + "初期値：" + vbCrLf + "ブラインド設定（初期値）：非表示"
        End If
    End Sub
    ''' <summary>
    ''' Help for the SET2 grid, rows 0 to 9, covering the first alarm and the first
    ''' temperature-reached signal. Limits such as SV-L and SV-H appear only as names inside the
    ''' text, not as live values, unlike the operation-display handler. These descriptions therefore
    ''' do not follow changes to those parameters.
    ''' </summary>
    Private Sub DataGridView_SET2_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_SET2.CellEnter
        Dim y As Integer
        y = e.RowIndex
        If (y = 0) Then
            RichTextBox1.Text = "名称：温度調節異常1 警報タイプ設定（ALM1）" + vbCrLf + "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1 ）の種類を設定します。" + vbCrLf + "設定範囲：0～10" + vbCrLf + "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" + vbCrLf + "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" + vbCrLf + "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" + vbCrLf + "初期値：５：偏差上限" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 1) Then
            ' The stated range depends on the alarm type set in row 0. The text gives both the
            ' absolute and the deviation case instead of reading the current type. Example: with
            ' SV-L 0 and SV-H 350, the absolute range is 0 to 400 and the deviation range is 0 to
            ' 350.
            RichTextBox1.Text = "名称：温度調節異常1 動作値設定（AL1）" + vbCrLf + "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" + vbCrLf + "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf + "初期値：20" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 2) Then
            ' Example of the stated hysteresis limit: with SV-L 0 and SV-H 350, the upper bound is
            ' (350 − 0) × 0.5 = 175.
            RichTextBox1.Text = "名称：温度調節異常1 ヒステリシス設定（A1hY）" + vbCrLf + "温度調節異常1 の異常状態からの復帰温度差を設定します。" + vbCrLf + "設定範囲：0 ～（SV-H − SV-L）× 0.5" + vbCrLf + "初期値：3" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 3) Then
            RichTextBox1.Text = "名称：温度調節異常1 自己保持設定（A1oP）" + vbCrLf + "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf + "on：自己保持あり、off：自己保持なし" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on：自己保持あり" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 4) Then
            RichTextBox1.Text = "名称：温度調節異常1 警報設定（AL1L）" + vbCrLf + "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" + vbCrLf + "on：異常表示する、off：異常表示しない" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on：異常表示する" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 5) Then
            RichTextBox1.Text = "名称：温度調節異常1 温度調節異常出力設定（AL1S）" + vbCrLf + "温度調節異常1が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf + "on：出力する、off：出力しない" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on：出力する" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 6) Then
            RichTextBox1.Text = "名称：温度到達信号1 出力タイプ設定（TAS1）" + vbCrLf + "温度到達信号1の出力タイプを設定します。" + vbCrLf + "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" + vbCrLf + "設定範囲：0 ～ 4" + vbCrLf + "初期値：0：出力なし" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 7) Then
            ' The lower and upper limits in rows 7 and 8 keep a stated gap of 3 in the absolute
            ' case. Example: SV-H 350 caps the lower limit at 347, and SV-L 0 puts the upper
            ' limit's minimum at 3.
            RichTextBox1.Text = "名称：温度到達信号1 下限設定値（TS1L）" + vbCrLf + "温度到達信号1の動作値の下限を設定します" + vbCrLf + "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf + "初期値：50" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 8) Then
            RichTextBox1.Text = "名称：温度到達信号1 上限設定値（TS1H）" + vbCrLf + "温度到達信号1の動作値の上限を設定します" + vbCrLf + "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf + "初期値：100" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 9) Then
            RichTextBox1.Text = "名称：温度到達信号1 ヒステリシス設定（T1Hy）" + vbCrLf + "温度到達信号1のヒステリシスを設定します。" + vbCrLf + "設定範囲：0～（SV-H − SV-L）× 0.5" + vbCrLf + "初期値：3" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        End If
    End Sub

    ''' <summary>
    ''' Help for the SET3 grid. Its ten rows match SET2 one for one, with sensor 2 (the external
    ''' sensor) in place of sensor 1 and the second alarm in place of the first. A wording change in
    ''' one handler usually needs the matching change in the other, because nothing shares the
    ''' strings.
    ''' </summary>
    Private Sub DataGridView_SET3_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_SET3.CellEnter
        Dim y As Integer
        y = e.RowIndex
        If (y = 0) Then
            ' Among the rows that otherwise match, this row's stated initial value differs from
            ' SET2: no alarm instead of deviation upper limit.
            RichTextBox1.Text = "名称：温度調節異常2 警報タイプ設定（ALM2）" + vbCrLf + "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2 ）の種類を設定します。" + vbCrLf + "設定範囲：0～10" + vbCrLf + "０：警報なし　　　　１：絶対値上限　　　　２：絶対値下限　　　３：待機シーケンス付き絶対値上限" + vbCrLf + "４：待機シーケンス付き絶対値下限　　　　５：偏差上限　　　　６：偏差下限　　　７：偏差上下限" + vbCrLf + "８：待機シーケンス付き偏差上限　　　　　 ９：待機シーケンス付き偏差下限　　 　10：待機シーケンス付き偏差上下限" + vbCrLf + "初期値：０：警報なし" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 1) Then
            RichTextBox1.Text = "名称：温度調節異常2 動作値設定（AL2）" + vbCrLf + "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" + vbCrLf + "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf + "初期値：20" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 2) Then
            RichTextBox1.Text = "名称：温度調節異常2 ヒステリシス設定（A2hY）" + vbCrLf + "温度調節異常2 の異常状態からの復帰温度差を設定します。" + vbCrLf + "設定範囲：0 ～（SV-H − SV-L）× 0.5" + vbCrLf + "初期値：3" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 3) Then
            RichTextBox1.Text = "名称：温度調節異常2 自己保持設定（A2oP）" + vbCrLf + "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf + "on：自己保持あり、off：自己保持なし" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on：自己保持あり" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 4) Then
            RichTextBox1.Text = "名称：温度調節異常2 警報設定（AL2L）" + vbCrLf + "温度調節異常2 が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" + vbCrLf + "on：異常表示する、off：異常表示しない" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on：異常表示する" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 5) Then
            ' The output terminal named here is the same one named in the matching SET2 row, so
            ' both alarms are described as driving one shared output.
            RichTextBox1.Text = "名称：温度調節異常2 温度調節異常出力設定（AL2S）" + vbCrLf + "温度調節異常2が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf + "on：出力する、off：出力しない" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：on：出力する" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 6) Then
            RichTextBox1.Text = "名称：温度到達信号2 出力タイプ設定（TAS2）" + vbCrLf + "温度到達信号2の出力タイプを設定します。" + vbCrLf + "0：出力なし　　1：絶対値出力　　2：待機シーケンス付き絶対値出力　　3：偏差出力　　4：待機シーケンス付き偏差出力" + vbCrLf + "設定範囲：0 ～ 4" + vbCrLf + "初期値：0：出力なし" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 7) Then
            RichTextBox1.Text = "名称：温度到達信号2 下限設定値（TS2L）" + vbCrLf + "温度到達信号2の動作値の下限を設定します" + vbCrLf + "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf + "初期値：50" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 8) Then
            RichTextBox1.Text = "名称：温度到達信号2 上限設定値（TS2H）" + vbCrLf + "温度到達信号2の動作値の上限を設定します" + vbCrLf + "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf + "初期値：100" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 9) Then
            RichTextBox1.Text = "名称：温度到達信号2 ヒステリシス設定（T2Hy）" + vbCrLf + "温度到達信号2のヒステリシスを設定します。" + vbCrLf + "設定範囲：0～（SV-H − SV-L）× 0.5" + vbCrLf + "初期値：3" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        End If
    End Sub
    ''' <summary>
    ''' Help for the SET4 grid, rows 0 to 7, covering sensor selection and the scaling limits. A row
    ''' outside that range leaves the previous text showing.
    ''' </summary>
    Private Sub DataGridView_SET4_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_SET4.CellEnter
        Dim y As Integer
        y = e.RowIndex
        If (y = 0) Then
            RichTextBox1.Text = "名称：温度調節用センサー指定（iSEL）" + vbCrLf + "本体吐出口の温度センサーまたは外部制御端子台の外部温度センサーのどちらでメインの温度制御を行うかを設定します。" + vbCrLf + "１：センサー1（本体吐出口の温度センサー）、2：センサー2（外部温度センサー）" + vbCrLf + "設定範囲：1/2" + vbCrLf + "初期値：１：センサー1（本体吐出口の温度センサー）" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 1) Then
            ' This row has no range, default or display line, only a caution. Its text is
            ' therefore shorter than the others in this grid.
            RichTextBox1.Text = "名称：センサー1種類選択（InP1）" + vbCrLf + "センサー1（本体吐出口の温度センサー）の種類を設定します。" + vbCrLf + "Kタイプ熱電対が接続・設定されていますので、変更しないでください。"
        ElseIf (y = 2) Then
            RichTextBox1.Text = "名称：センサー2種類選択（InP2）" + vbCrLf + "センサー2（外部温度センサー）の種類を設定します。" + vbCrLf + "0：K 熱電対　　　　1：J 熱電対　　　　2：T 熱電対　　　　3：E 熱電対" + vbCrLf + "4：R 熱電対　　　　5：N 熱電対　　　　6：Pt100　　　　　 7：JPt100" + vbCrLf + "設定範囲：0 ～ 7" + vbCrLf + "初期値： 0：K 熱電対" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 3) Then
            ' SV-L and SV-H limit each other with a stated minimum gap of 5. Example: SV-H at its
            ' stated default of 350 lets SV-L go up to 345. The text only states this rule;
            ' nothing in this handler checks it.
            RichTextBox1.Text = "名称：SVスケール下限（SV-L）" + vbCrLf + "温度設定可能な下限値を設定します。" + vbCrLf + "設定範囲：センサー設定範囲下限～SV-H-5" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 4) Then
            RichTextBox1.Text = "名称：SVスケール上限（SV-H）" + vbCrLf + "温度設定可能な上限値を設定します。" + vbCrLf + "設定範囲：SV-L ＋ 5～センサー設定範囲上限" + vbCrLf + "初期値：350" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 5) Then
            ' Fr-L and Fr-H bound each other, and Fr-H is capped at 60. Example: with Fr-H at 60,
            ' Fr-L may be anything from 0 to 60, and the stated defaults give 30 to 60.
            RichTextBox1.Text = "名称：周波数スケール下限（Fr-L）" + vbCrLf + "送風機運転周波数設定範囲の下限値を設定します" + vbCrLf + "設定範囲：0 ～ Fr −H" + vbCrLf + "初期値：30" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：Hz"
        ElseIf (y = 6) Then
            RichTextBox1.Text = "名称：周波数スケール上限（Fr-H）" + vbCrLf + "送風機運転周波数設定範囲の上限値を設定します" + vbCrLf + "設定範囲：Fr−L～ 60" + vbCrLf + "初期値：60" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：Hz"
        ElseIf (y = 7) Then
            RichTextBox1.Text = "名称：小数点位置設定（dP）" + vbCrLf + "温度表示の小数点位置を設定します。" + vbCrLf + "0：小数点以下表示なし、1：小数点以下1 桁表示" + vbCrLf + "設定範囲：0 ～ 1" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示"

        End If
    End Sub
    ''' <summary>
    ''' Help for the SET5 grid, rows 0 to 31, as one long If/ElseIf chain. The branch index is the
    ''' only link between a grid row and its text. Inserting a row into the grid shifts every later
    ''' description by one unless these indices are renumbered to match.
    ''' </summary>
    Private Sub DataGridView_SET5_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView_SET5.CellEnter
        Dim y As Integer
        y = e.RowIndex
        If (y = 0) Then
            RichTextBox1.Text = "名称：3ゾーンPID 有効/無効 設定（ZonE）" + vbCrLf + "3ゾーンPID制御を行うかどうかの設定をします。" + vbCrLf + "on：有効、off：無効" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：off：無効" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 1) Then
            RichTextBox1.Text = "名称：PID 制御タイプ設定（tyP）" + vbCrLf + "PID 制御タイプを設定します。" + vbCrLf + "0：ノーマルPID 制御、1：オーバーシュート抑制制御" + vbCrLf + "設定範囲：0/1" + vbCrLf + "初期値：0：ノーマルPID 制御" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 2) Then
            RichTextBox1.Text = "名称：オーバーシュート抑制 AT設定（bMd）" + vbCrLf + "オーバーシュート抑制PID制御のオートチューニング動作を設定します。" + vbCrLf + "0：抑制 弱　　　　1：抑制 中　　　　2：抑制 強" + vbCrLf + "設定範囲：0 ～ 2" + vbCrLf + "初期値：1：抑制 中" + vbCrLf + "ブラインド設定（初期値）：表示"
        ElseIf (y = 3) Then
            ' The described zone points form a chain: PM1 runs from SV-L to SV-H−5, and PM2 from
            ' PM1 to SV-H−5. With the SET4 defaults of 0 and 350, both are capped at 345, and PM2
            ' can never fall below PM1.
            RichTextBox1.Text = "名称：3ゾーンPID 中間点1設定（PM1）" + vbCrLf + "3 ゾーンPID の低温ゾーンと、中温ソーンを切替える温度を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：SV-L～SV-H-5" + vbCrLf + "初期値：100" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 4) Then
            RichTextBox1.Text = "名称：3ゾーンPID 中間点2設定（PM2）" + vbCrLf + "3 ゾーンPID の中温ゾーンと、高温ゾーンを切替える温度を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：PM1～SV-H-5" + vbCrLf + "初期値：250" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 5) Then
            RichTextBox1.Text = "名称：AT 係数設定（AtG）" + vbCrLf + "比例帯の値に乗算する係数を設定します。" + vbCrLf + "設定範囲：0.1 ～ 10.0" + vbCrLf + "初期値：1.0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：倍"
        ElseIf (y = 6) Then
            RichTextBox1.Text = "名称：AT 感度設定（AtC）" + vbCrLf + "オートチューニング中のON/OFF 動作の感度を設定します。" + vbCrLf + "設定範囲：0 ～ 99" + vbCrLf + "初期値：2" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 7) Then
            ' The stated range of this row depends on ZonE in row 0. Example: with zones enabled
            ' and PM1 at its default of 100, the auto-tuning point is limited to SV-L through 100.
            ' With zones disabled it spans SV-L through SV-H.
            RichTextBox1.Text = "名称：PID No.1（低温）オートチューニング（At1）" + vbCrLf + "3ゾーンPID制御を無効にした場合、または3ゾーンPID制御の低温域のオートチューニングを行う温度を設定します。" + vbCrLf + "3ゾーンPID制御が" + vbCrLf + "無効の場合：温度設定［SV値］と値が連動します。" + vbCrLf + "有効の場合：ここで設定した温度で低温ゾーンのオートチューニングを実行します。" + vbCrLf + "設定範囲：3ゾーンPIDが有効の場合：SV-L～PM1、無効の場合：SV-L～SV-H" + vbCrLf + "初期値：50" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 8) Then
            RichTextBox1.Text = "名称：PID No.2（中温）オートチューニング（At2）" + vbCrLf + "3 ゾーンPID 制御の中温域のオートチューニングを行う温度を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：PM1 ～PM2" + vbCrLf + "初期値：200" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 9) Then
            RichTextBox1.Text = "名称：PID No.3（高温）オートチューニング（At3）" + vbCrLf + "3 ゾーンPID 制御の高温域のオートチューニングを行う温度を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：PM2 ～ SV-H" + vbCrLf + "初期値：300" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：℃"
        ElseIf (y = 10) Then
            ' Rows 10, 13 and 16 each state that a proportional band of 0.0 switches to ON/OFF
            ' control. That is the mode whose hysteresis row 19 describes.
            RichTextBox1.Text = "名称：PID No.1（低温）比例帯設定（P1）" + vbCrLf + "3 ゾーンPID 制御を無効にした場合、または3 ゾーンPID 制御の低温域の比例帯を設定します。" + vbCrLf + "0.0% 設定時はON/OFF 制御を行います。" + vbCrLf + "設定範囲：0.0 ～ 200.0" + vbCrLf + "初期値：5.0" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：%"
        ElseIf (y = 11) Then
            RichTextBox1.Text = "名称：PID No.1（低温）積分時間設定（I1）" + vbCrLf + "3 ゾーンPID 制御を無効にした場合、または3 ゾーンPID 制御の低温域の積分時間を設定します。" + vbCrLf + "設定範囲：0 ～ 3600" + vbCrLf + "初期値：120" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：秒"
        ElseIf (y = 12) Then
            RichTextBox1.Text = "名称：PID No.1（低温）微分時間設定（d1）" + vbCrLf + "3 ゾーンPID 制御を無効にした場合、または3 ゾーンPID 制御の低温域の微分時間を設定します。" + vbCrLf + "設定範囲：0 ～ 3600" + vbCrLf + "初期値：30" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：秒"
        ElseIf (y = 13) Then
            ' Rows 13 to 18 carry the same note that they stay hidden while ZonE is off. That note
            ' is part of the text only; this handler does not check ZonE.
            RichTextBox1.Text = "名称：PID No.2（中温）比例帯設定（P2）" + vbCrLf + "3 ゾーンPID 制御の中温域の比例帯を設定します。" + vbCrLf + "0.0% 設定時はON/OFF 制御を行います。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：0.0 ～ 200.0" + vbCrLf + "初期値：5.0" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：%"
        ElseIf (y = 14) Then
            RichTextBox1.Text = "名称：PID No.2（中温）積分時間設定（I2）" + vbCrLf + "3 ゾーンPID 制御の中温域の積分時間を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：0 ～ 3600" + vbCrLf + "初期値：120" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：秒"
        ElseIf (y = 15) Then
            RichTextBox1.Text = "名称：PID No.2（中温）微分時間設定（d2）" + vbCrLf + "3 ゾーンPID 制御の中温域の微分時間を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：0 ～ 3600" + vbCrLf + "初期値：30" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：秒"
        ElseIf (y = 16) Then
            RichTextBox1.Text = "名称：PID No.3（高温）比例帯設定（P3）" + vbCrLf + "3 ゾーンPID 制御の高温域の比例帯を設定します。" + vbCrLf + "0.0% 設定時はON/OFF 制御を行います。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：0.0 ～ 200.0" + vbCrLf + "初期値：5.0" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：%"
        ElseIf (y = 17) Then
            RichTextBox1.Text = "名称：PID No.3（高温）積分時間設定（I3）" + vbCrLf + "3 ゾーンPID 制御の高温域の積分時間を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：0 ～ 3600" + vbCrLf + "初期値：120" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：秒"
        ElseIf (y = 18) Then
            RichTextBox1.Text = "名称：PID No.3（高温）微分時間設定（d3）" + vbCrLf + "3 ゾーンPID 制御の高温域の微分時間を設定します。" + vbCrLf + "（ブラインド設定が［表示］となっていても、［3ゾーンPID有効設定：ZonE］が［無効：off］の場合は表示されません。）" + vbCrLf + "設定範囲：0 ～ 3600" + vbCrLf + "初期値：30" + vbCrLf + "ブラインド設定（初期値）：表示" + vbCrLf + "単位：秒"
        ElseIf (y = 19) Then
            ' Example of the stated upper limit: with SV-L 0 and SV-H 350, the ON/OFF hysteresis
            ' may be set from 0 to (350 − 0) × 0.5 = 175.
            RichTextBox1.Text = "名称：二位置動作時 ヒステリシス設定（HYS）" + vbCrLf + "ON/OFF 制御のヒステリシスを設定します。" + vbCrLf + "設定範囲：0 ～（SV- HーSV-L）× 0.5" + vbCrLf + "初期値：2" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 20) Then
            RichTextBox1.Text = "名称：マニュアルリセット（Pbb）" + vbCrLf + "操作量のマニュアルリセット値を設定します" + vbCrLf + "設定範囲：-100.0 ～ 100.0" + vbCrLf + "初期値：0.0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：%"
        ElseIf (y = 21) Then
            ' The stated top value of 110.0 doubles as the off setting, so the stated initial
            ' value means this limit starts disabled.
            RichTextBox1.Text = "名称：アンチリセットワインドアップ（Ar）" + vbCrLf + "積分操作量の最大値を設定します。" + vbCrLf + "110.0% 設定で機能OFF します。" + vbCrLf + "設定範囲：0.0 ～ 110.0" + vbCrLf + "初期値：110.0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：%"
        ElseIf (y = 22) Then
            RichTextBox1.Text = "名称：制御出力比例周期（tC）" + vbCrLf + "温調出力のON/OFF の周期を設定します" + vbCrLf + "設定範囲：0.1 ～ 120.0" + vbCrLf + "初期値：2.0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：秒"
        ElseIf (y = 23) Then
            ' Rows 23 and 24 give no range line, only a caution and a default of 0, matching the
            ' warning style of the sensor-type row in SET4.
            RichTextBox1.Text = "名称：センサー1 制御方向選択（dIr1）" + vbCrLf + "センサー1による温度制御の方向を設定します。" + vbCrLf + "絶対に設定値を変更しないでください。" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 24) Then
            RichTextBox1.Text = "名称：センサー2 制御方向選択（dIr2）" + vbCrLf + "センサー2 による温度制御の方向を設定します。" + vbCrLf + "絶対に設定値を変更しないでください。" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 25) Then
            RichTextBox1.Text = "名称：出力ゲイン設定（MvG）" + vbCrLf + "制御出力の操作量に補正値を乗算します" + vbCrLf + "設定範囲：0.0 ～100.0" + vbCrLf + "初期値：100.0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：%"
        ElseIf (y = 26) Then
            ' Rows 26 to 28 describe corrections in different units. The gain multiplies the PV,
            ' and the two zero shifts add to the PV or the SV. Example: a PV of 100 with gain
            ' 1.050 is shown as 105.
            RichTextBox1.Text = "名称：PV補正ゲイン設定（PvG）" + vbCrLf + "温度測定値（PV 値）に補正値を乗算して表示します" + vbCrLf + "設定範囲：0.500 ～2.000" + vbCrLf + "初期値：1.000" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：倍"
        ElseIf (y = 27) Then
            RichTextBox1.Text = "名称：PV補正ゼロ設定（PVS）" + vbCrLf + "温度測定値（PV 値）に補正値を加算して表示します" + vbCrLf + "設定範囲：-99 ～ 99" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 28) Then
            RichTextBox1.Text = "名称：SV補正設定（SvS）" + vbCrLf + "設定温度（SV 値）に補正値を加算します。表示値は補正前の値を表示します。" + vbCrLf + "設定範囲：-99 ～ 99" + vbCrLf + "初期値：0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：℃"
        ElseIf (y = 29) Then
            RichTextBox1.Text = "名称：PVフィルタ設定（PdF）" + vbCrLf + "測定入力信号のふらつきによる影響を小さくします" + vbCrLf + "設定範囲：0.0 ～ 99.9" + vbCrLf + "初期値：5.0" + vbCrLf + "ブラインド設定（初期値）：非表示" + vbCrLf + "単位：秒"
        ElseIf (y = 30) Then
            RichTextBox1.Text = "名称：プログラム運転有効設定（PrG）" + vbCrLf + "プログラム運転の有効/ 無効を設定します。" + vbCrLf + "運転停止時に設定の変更が可能です。" + vbCrLf + "on：有効、off：無効" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：off：無効" + vbCrLf + "ブラインド設定（初期値）：非表示"
        ElseIf (y = 31) Then
            ' The reset text refers to a button on another tab of this form and to switching the
            ' protocol back after the reset. This handler only displays those instructions and
            ' never starts a reset or changes the connection itself.
            RichTextBox1.Text = "名称：パラメータ初期化（rESE）" + vbCrLf + "パラメータ設定値を出荷状態に戻します。" + vbCrLf + "運転停止時のみ実行可能です。" + vbCrLf + "初期化前の設定値は記録されません。初期化実行の前には、必要に応じて現在の設定値を記録するなどしてください。" + vbCrLf + "コントローラーから初期化を実行する場合は、SET.5の（rESE）を表示し、停止キーを押しながら△キーと▽キーを同時に押すと、表示がOFF → ONに切替わり、キーを離すことで初期化を実行します。" + vbCrLf + "本ソフトウェアから初期化を実行する場合は、［その他］タブ内にある［パラメータ初期化］ボタンを押してください。" + vbCrLf + "初期化を実行した場合は本ソフトウェアとの通信が切断されます。コントローラー側で、通信プロトコル設定を［Modbus ASCII（設定値：1）］に変更し、再度接続を行ってください。" + vbCrLf + "熱風発生機の機種によっては、コントローラーの設定値を変更して出荷している場合があります。該当する熱風発生機でパラメータ初期化を行った際は、ご使用機器の取扱説明書を参照いただき、パラメータを再設定してください。" + vbCrLf + "on：初期化実行、off：初期化待機" + vbCrLf + "設定範囲：on/off" + vbCrLf + "初期値：off" + vbCrLf + "ブラインド設定（初期値）：非表示"
        End If

    End Sub


End Class
