' Shows context help for the step 3, 4 and 5 program-step setting grids. Each grid's CellEnter
' handler reads the row the cursor has moved into and writes a fixed Japanese description of that
' row's setting into the shared RichTextBox1. The three handlers share nothing but that text box,
' so whichever grid was entered last decides what it shows. A row with no matching Case leaves the
' previous text in place. Each handler maps the same 24 row indexes, 0 through 23, to the same
' sequence of settings and changes only the step number inside the text, so the three grids need
' identical row layouts.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the Japanese help text for the selected step 3 setting, on the step 3 grid's
    ''' CellEnter. RowIndex alone picks the text, so the step 3 grid's rows must stay in the same
    ''' order as the Case numbers here.
    ''' </summary>
    Private Sub DataGridView_STP3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_STP3.CellEnter

        ' Only the row index is tested. e.RowIndex is the same for every column of a row, so
        ' entering any cell of a row shows the same text. There is no Case Else, so an index
        ' outside 0 to 23 matches nothing. The box then keeps whatever text was written last,
        ' whether it came from this grid or from the step 4 or step 5 grid.
        Select Case e.RowIndex

            ' Row 0 is the step's duration, counted in minutes.
            Case 0 'ステップ時間設定（PtM）
                ' Each help text is five lines joined with vbCrLf: name, purpose, allowed range,
                ' default and unit. + and & are mixed, but every operand is a String, so both
                ' simply concatenate. The upper bound 5999 equals 99 × 60 + 59, which is why the
                ' text pairs it with 99 hours 59 minutes.
                RichTextBox1.Text = "名称：ステップ時間設定（PtM）" + vbCrLf &
                                    "ステップ3の時間を設定します。" + vbCrLf &
                                    "設定範囲：0 ～ 5999（99時間59分）" + vbCrLf &
                                    "初期値：0" + vbCrLf &
                                    "単位：分"

            ' Row 1 selects the step's run mode from four codes, 0 to 3. Code 3 marks this step as
            ' the program's last.
            Case 1 'ステップ3 運転状態設定（Con）
                ' The four codes share one line. Each gap is three full-width spaces, built from a
                ' two-space piece and a one-space piece, so the codes read as columns in the text
                ' box.
                RichTextBox1.Text = "名称：ステップ3 運転状態設定（Con）" + vbCrLf &
                                    "ステップ3の運転状態を設定します。" + vbCrLf &
                                    "0：熱風運転" + "　　" + "　" + "1：送風運転" + "　　" + "　" + "2：停止" + "　　" + "　" + "3：プログラム終了（最終ステップを設定します）" + vbCrLf &
                                    "設定範囲：0 ～ 3" + vbCrLf &
                                    "初期値：0"

            ' Row 2 is the target temperature. Its range is stated only symbolically as SV-L to
            ' SV-H, with no fixed numbers written into the text.
            Case 2 'ステップ3 設定温度（SV）
                ' SV-L and SV-H bound this row, and the alarm and reach-signal rows further down
                ' build their own ranges from the same two names.
                RichTextBox1.Text = "名称：ステップ3 設定温度（SV）" + vbCrLf &
                                    "ステップ3の目標温度を設定します。" + vbCrLf &
                                    "設定範囲：SV-L～ SV-H" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' Row 3 is the blower frequency in Hz, bounded by the Fr-L and Fr-H names rather than
            ' by fixed numbers. Its default is 60.
            Case 3 'ステップ3 周波数設定（Fr）
                RichTextBox1.Text = "名称：ステップ3 周波数設定（Fr）" + vbCrLf &
                                    "ステップ3の送風機運転周波数を設定します。" + vbCrLf &
                                    "設定範囲：Fr-L～ Fr-H" + vbCrLf &
                                    "初期値：60" + vbCrLf &
                                    "単位：Hz"

            ' Row 4 picks the alarm type for sensor 1 from eleven codes, 0 to 10. The default
            ' written here is 5, while the matching sensor 2 row (14) states 0, so the two rows
            ' are not interchangeable copies.
            Case 4 'ステップ3 温度調節異常1 警報タイプ設定（ALM1）
                ' The eleven codes are spread over three lines holding four, four and three
                ' entries, padded with full-width spaces for alignment. Adding or renaming a code
                ' means rebalancing this padding by hand.
                RichTextBox1.Text = "名称：ステップ3 温度調節異常1 警報タイプ設定（ALM1）" + vbCrLf &
                                    "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" + vbCrLf &
                                    "０：警報なし" + "　　　　" + "１：絶対値上限" + "　　　　" + "２：絶対値下限" + "　　　３：待機シーケンス付き絶対値上限" + vbCrLf &
                                    "４：待機シーケンス付き絶対値下限" + "　　　　" + "５：偏差上限" + "　　　　" + "６：偏差下限" + "　　　７：偏差上下限" + vbCrLf &
                                    "８：待機シーケンス付き偏差上限" + "　　　　　 ９：待機シーケンス付き偏差下限" + "　　 　" + "10：待機シーケンス付き偏差上下限" + vbCrLf &
                                    "設定範囲：0 ～ 10" + vbCrLf &
                                    "初期値：5"

            ' Row 5 is the sensor 1 alarm trigger value. Its range depends on whether row 4 chose
            ' an absolute or a deviation type.
            Case 5 'ステップ3 温度調節異常1 動作値設定（AL1）
                ' Worked example with SV-L = 0 and SV-H = 200: an absolute-type alarm accepts 0 to
                ' 250 (SV-H + 50), and a deviation-type alarm accepts 0 to 200 (SV-H − SV-L).
                RichTextBox1.Text = "名称：ステップ3 温度調節異常1 動作値設定（AL1）" + vbCrLf &
                                    "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" + vbCrLf &
                                    "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf &
                                    "初期値：20" + vbCrLf &
                                    "単位：℃"

            ' Row 6 sets how far the temperature must move back before alarm 1 clears.
            Case 6 '温度調節異常1 ヒステリシス設定（A1HY）
                ' With SV-L = 0 and SV-H = 200, the cap (SV-H − SV-L) × 0.5 gives 0 to 100 ℃. The
                ' same half-span cap appears in rows 11 to 13, 16 and 21 to 23.
                RichTextBox1.Text = "名称：ステップ3 温度調節異常1 ヒステリシス設定（A1HY）" + vbCrLf &
                                    "温度調節異常1 の異常状態からの復帰温度差を設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Rows 7, 8 and 9 are on/off switches for alarm 1, and the text gives on as the
            ' default for each.
            Case 7 '温度調節異常1 自己保持設定（A1oP）
                ' With latching on, alarm 1 stays raised even after its clearing condition is met.
                ' With latching off, it clears at that point.
                RichTextBox1.Text = "名称：ステップ3 温度調節異常1 自己保持設定（A1oP）" + vbCrLf &
                                    "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf &
                                    "on：自己保持あり、off：自己保持なし" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：自己保持あり"

            ' Row 8 decides whether alarm 1 lights the fault lamp and shows the code Err1. Row 18
            ' is the alarm 2 counterpart, with Err2.
            Case 8 '温度調節異常1 警報表示（AL1L）
                RichTextBox1.Text = "名称：ステップ3 温度調節異常1 警報表示（AL1L）" + vbCrLf &
                                    "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" + vbCrLf &
                                    "on：異常表示する、off：異常表示しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：異常表示する"

            ' Row 9 decides whether alarm 1 drives the temperature-fault output on the external
            ' control terminal block.
            Case 9 '温度調節異常1 出力設定（AL1S）
                ' Row 19 describes the same terminal output for alarm 2, so both alarms feed one
                ' output.
                RichTextBox1.Text = "名称：ステップ3 温度調節異常1 出力設定（AL1S）" + vbCrLf &
                                    "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf &
                                    "on：出力する、off：出力しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：出力する"

            ' Row 10 picks the output type of reach signal 1 from five codes, 0 to 4. The default
            ' is 0, meaning no output.
            Case 10 '温度到達信号1 出力タイプ設定（TAS1）
                ' All five codes fit on one line, separated by two full-width spaces each, unlike
                ' the three-line layout of the alarm-type rows.
                RichTextBox1.Text = "名称：ステップ3 温度到達信号1 出力タイプ設定（TAS1）" + vbCrLf &
                                    "温度到達信号1 の出力タイプを設定します。" + vbCrLf &
                                    "0：出力なし" + "　　" + "1：絶対値出力" + "　　" + "2：待機シーケンス付き絶対値出力" + "　　" + "3：偏差出力" + "　　" + "4：待機シーケンス付き偏差出力" + vbCrLf &
                                    "設定範囲：0 ～ 4" + vbCrLf &
                                    "初期値：0：出力なし"

            ' Rows 11 and 12 bound reach signal 1 from below and from above. In absolute mode
            ' their ranges are each pulled in by 3 ℃ from the far end.
            Case 11 '温度到達信号1 下限設定値（TS1L）
                ' Example with SV-L = 0 and SV-H = 200: in absolute mode this lower limit accepts
                ' 0 to 197 (SV-H − 3), and in deviation mode it accepts 0 to 100.
                RichTextBox1.Text = "名称：ステップ3 温度到達信号1 下限設定値（TS1L）" + vbCrLf &
                                    "温度到達信号1 の動作値の下限を設定します。" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' With the same SV-L = 0 and SV-H = 200, this upper limit accepts 3 to 200 (SV-L + 3)
            ' in absolute mode. Its default of 100 sits above row 11's default of 50.
            Case 12 '温度到達信号1 上限設定値（TS1H）
                RichTextBox1.Text = "名称：ステップ3 温度到達信号1 上限設定値（TS1H）" + vbCrLf &
                                    "温度到達信号1 の動作値の上限を設定します。" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：100" + vbCrLf &
                                    "単位：℃"

            ' Row 13 is the hysteresis of reach signal 1, capped at half the SV span in the same
            ' way as row 6.
            Case 13 '温度到達信号1 ヒステリシス設定（T1HY）
                RichTextBox1.Text = "名称：ステップ3 温度到達信号1 ヒステリシス設定（T1HY）" + vbCrLf &
                                    "温度到達信号1 のヒステリシスを設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Rows 14 to 23 repeat rows 4 to 13 for sensor 2 and reach signal 2, offset by exactly
            ' 10. Keep the two blocks in step when editing either one.
            Case 14 '温度調節異常2 警報タイプ設定（ALM2）
                ' Sensor 2 is described as the external sensor wired to the control terminal
                ' block, whereas row 4 describes the sensor at the unit's outlet. The default
                ' stated here is 0, no alarm.
                RichTextBox1.Text = "名称：ステップ3 温度調節異常2 警報タイプ設定（ALM2）" + vbCrLf &
                                    "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" + vbCrLf &
                                    "０：警報なし" + "　　　　" + "１：絶対値上限" + "　　　　" + "２：絶対値下限" + "　　　３：待機シーケンス付き絶対値上限" + vbCrLf &
                                    "４：待機シーケンス付き絶対値下限" + "　　　　" + "５：偏差上限" + "　　　　" + "６：偏差下限" + "　　　７：偏差上下限" + vbCrLf &
                                    "８：待機シーケンス付き偏差上限" + "　　　　　 ９：待機シーケンス付き偏差下限" + "　　 　" + "10：待機シーケンス付き偏差上下限" + vbCrLf &
                                    "設定範囲：0 ～ 10" + vbCrLf &
                                    "初期値：0"

            ' Row 15 uses the same absolute and deviation ranges as row 5, applied to alarm 2.
            Case 15 'ステップ3 温度調節異常2 動作値設定（AL2）
                RichTextBox1.Text = "名称：ステップ3 温度調節異常2 動作値設定（AL2）" + vbCrLf &
                                    "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" + vbCrLf &
                                    "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf &
                                    "初期値：20" + vbCrLf &
                                    "単位：℃"

            ' Row 16 is the clearing hysteresis of alarm 2, with the same half-span cap as row 6.
            Case 16 '温度調節異常2 ヒステリシス設定（A2HY）
                RichTextBox1.Text = "名称：ステップ3 温度調節異常2 ヒステリシス設定（A2HY）" + vbCrLf &
                                    "温度調節異常2 の異常状態からの復帰温度差を設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Row 17 is the latch switch for alarm 2, defaulting to on like row 7.
            Case 17 '温度調節異常2 自己保持設定（A2oP）
                RichTextBox1.Text = "名称：ステップ3 温度調節異常2 自己保持設定（A2oP）" + vbCrLf &
                                    "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf &
                                    "on：自己保持あり、off：自己保持なし" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：自己保持あり"

            ' Row 18 controls the lamp and the Err2 display for alarm 2, mirroring row 8.
            Case 18 '温度調節異常2  警報表示（AL2L）
                RichTextBox1.Text = "名称：ステップ3 温度調節異常2  警報表示（AL2L）" + vbCrLf &
                                    "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" + vbCrLf &
                                    "on：異常表示する、off：異常表示しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：異常表示する"

            ' Row 19 sends alarm 2 to the same terminal output that row 9 uses for alarm 1.
            Case 19 '温度調節異常2 出力設定（AL2S）
                RichTextBox1.Text = "名称：ステップ3 温度調節異常2 出力設定（AL2S）" + vbCrLf &
                                    "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf &
                                    "on：出力する、off：出力しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：出力する"

            ' Row 20 offers the same five output-type codes as row 10, for reach signal 2.
            Case 20 '温度到達信号2 出力タイプ設定（TAS2）
                RichTextBox1.Text = "名称：ステップ3 温度到達信号2 出力タイプ設定（TAS2）" + vbCrLf &
                                    "温度到達信号2 の出力タイプを設定します。" + vbCrLf &
                                    "0：出力なし" + "　　" + "1：絶対値出力" + "　　" + "2：待機シーケンス付き絶対値出力" + "　　" + "3：偏差出力" + "　　" + "4：待機シーケンス付き偏差出力" + vbCrLf &
                                    "設定範囲：0 ～ 4" + vbCrLf &
                                    "初期値：0：出力なし"

            ' Row 21 gives reach signal 2 the same lower-limit ranges as row 11. For example, SV-L
            ' = 0 and SV-H = 200 give 0 to 197 in absolute mode.
            Case 21 '温度到達信号2 下限設定値（TS2L）
                RichTextBox1.Text = "名称：ステップ3 温度到達信号2 下限設定値（TS2L）" + vbCrLf &
                                    "温度到達信号2 の動作値の下限を設定します" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' Row 22 is the upper limit of reach signal 2. Its default of 100 matches row 12.
            Case 22 '温度到達信号2 上限設定値（TS2H）
                RichTextBox1.Text = "名称：ステップ3 温度到達信号2 上限設定値（TS2H）" + vbCrLf &
                                    "温度到達信号2 の動作値の上限を設定します" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：100" + vbCrLf &
                                    "単位：℃"

            ' Row 23 is the last row handled. A row added to the grid below it needs its own Case
            ' here, or entering it will leave the help box unchanged.
            Case 23 '温度到達信号2 ヒステリシス設定（T2HY）
                RichTextBox1.Text = "名称：ステップ3 温度到達信号2 ヒステリシス設定（T2HY）" + vbCrLf &
                                    "温度到達信号2 のヒステリシスを設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

        End Select

    End Sub

    ''' <summary>
    ''' Gives the step 4 grid the same row-to-text table as the step 3 handler, with each step
    ''' number in the text changed to 4, so its rows must keep the same 0 to 23 order. Both handlers
    ''' write to RichTextBox1, so the box shows help for whichever grid was entered most recently.
    ''' </summary>
    Private Sub DataGridView_STP4_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_STP4.CellEnter

        ' As for step 3, only RowIndex selects the text, and an index outside 0 to 23 leaves the
        ' box as it was.
        Select Case e.RowIndex

            ' Row 0's name line carries no step number. The step is named only in the second line
            ' of the text.
            Case 0 'ステップ時間設定（PtM）
                RichTextBox1.Text = "名称：ステップ時間設定（PtM）" + vbCrLf &
                                    "ステップ4の時間を設定します。" + vbCrLf &
                                    "設定範囲：0 ～ 5999（99時間59分）" + vbCrLf &
                                    "初期値：0" + vbCrLf &
                                    "単位：分"

            ' Run-mode codes 0 to 3 are as in step 3. Here, code 3 would make step 4 the program's
            ' final step.
            Case 1 'ステップ4 運転状態設定（Con）
                RichTextBox1.Text = "名称：ステップ4 運転状態設定（Con）" + vbCrLf &
                                    "ステップ4の運転状態を設定します。" + vbCrLf &
                                    "0：熱風運転" + "　　" + "　" + "1：送風運転" + "　　" + "　" + "2：停止" + "　　" + "　" + "3：プログラム終了（最終ステップを設定します）" + vbCrLf &
                                    "設定範囲：0 ～ 3" + vbCrLf &
                                    "初期値：0"

            ' Row 2 gives the step 4 target temperature, bounded by SV-L and SV-H.
            Case 2 'ステップ4 設定温度（SV）
                RichTextBox1.Text = "名称：ステップ4 設定温度（SV）" + vbCrLf &
                                    "ステップ4の目標温度を設定します。" + vbCrLf &
                                    "設定範囲：SV-L～ SV-H" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' Row 3 gives the step 4 blower frequency, bounded by Fr-L and Fr-H.
            Case 3 'ステップ4 周波数設定（Fr）
                RichTextBox1.Text = "名称：ステップ4 周波数設定（Fr）" + vbCrLf &
                                    "ステップ4の送風機運転周波数を設定します。" + vbCrLf &
                                    "設定範囲：Fr-L～ Fr-H" + vbCrLf &
                                    "初期値：60" + vbCrLf &
                                    "単位：Hz"

            ' Row 4 is the sensor 1 alarm type for step 4. Its default of 5 matches step 3.
            Case 4 'ステップ4 温度調節異常1 警報タイプ設定（ALM1）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常1 警報タイプ設定（ALM1）" + vbCrLf &
                                    "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" + vbCrLf &
                                    "０：警報なし" + "　　　　" + "１：絶対値上限" + "　　　　" + "２：絶対値下限" + "　　　３：待機シーケンス付き絶対値上限" + vbCrLf &
                                    "４：待機シーケンス付き絶対値下限" + "　　　　" + "５：偏差上限" + "　　　　" + "６：偏差下限" + "　　　７：偏差上下限" + vbCrLf &
                                    "８：待機シーケンス付き偏差上限" + "　　　　　 ９：待機シーケンス付き偏差下限" + "　　 　" + "10：待機シーケンス付き偏差上下限" + vbCrLf &
                                    "設定範囲：0 ～ 10" + vbCrLf &
                                    "初期値：5"

            ' Example with SV-L = 20 and SV-H = 120: the range is 20 to 170 for absolute alarms
            ' and 0 to 100 for deviation alarms.
            Case 5 'ステップ4 温度調節異常1 動作値設定（AL1）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常1 動作値設定（AL1）" + vbCrLf &
                                    "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" + vbCrLf &
                                    "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf &
                                    "初期値：20" + vbCrLf &
                                    "単位：℃"

            ' With SV-L = 20 and SV-H = 120, the cap is (120 − 20) × 0.5 = 50 ℃.
            Case 6 '温度調節異常1 ヒステリシス設定（A1HY）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常1 ヒステリシス設定（A1HY）" + vbCrLf &
                                    "温度調節異常1 の異常状態からの復帰温度差を設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Rows 7 to 9 are alarm 1's latch, display and output switches for step 4, each
            ' defaulting to on.
            Case 7 '温度調節異常1 自己保持設定（A1oP）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常1 自己保持設定（A1oP）" + vbCrLf &
                                    "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf &
                                    "on：自己保持あり、off：自己保持なし" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：自己保持あり"

            Case 8 '温度調節異常1 警報表示（AL1L）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常1 警報表示（AL1L）" + vbCrLf &
                                    "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" + vbCrLf &
                                    "on：異常表示する、off：異常表示しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：異常表示する"

            Case 9 '温度調節異常1 出力設定（AL1S）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常1 出力設定（AL1S）" + vbCrLf &
                                    "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf &
                                    "on：出力する、off：出力しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：出力する"

            ' Row 10 is the output type of reach signal 1 for step 4, codes 0 to 4.
            Case 10 '温度到達信号1 出力タイプ設定（TAS1）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号1 出力タイプ設定（TAS1）" + vbCrLf &
                                    "温度到達信号1 の出力タイプを設定します。" + vbCrLf &
                                    "0：出力なし" + "　　" + "1：絶対値出力" + "　　" + "2：待機シーケンス付き絶対値出力" + "　　" + "3：偏差出力" + "　　" + "4：待機シーケンス付き偏差出力" + vbCrLf &
                                    "設定範囲：0 ～ 4" + vbCrLf &
                                    "初期値：0：出力なし"

            ' With SV-L = 20 and SV-H = 120, this lower limit accepts 20 to 117 in absolute mode
            ' and 0 to 50 in deviation mode.
            Case 11 '温度到達信号1 下限設定値（TS1L）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号1 下限設定値（TS1L）" + vbCrLf &
                                    "温度到達信号1 の動作値の下限を設定します。" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' With the same limits, this upper limit accepts 23 to 120 in absolute mode and 0 to
            ' 50 in deviation mode.
            Case 12 '温度到達信号1 上限設定値（TS1H）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号1 上限設定値（TS1H）" + vbCrLf &
                                    "温度到達信号1 の動作値の上限を設定します。" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：100" + vbCrLf &
                                    "単位：℃"

            ' Row 13 is the reach-signal 1 hysteresis, capped at 50 ℃ for the example span above.
            Case 13 '温度到達信号1 ヒステリシス設定（T1HY）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号1 ヒステリシス設定（T1HY）" + vbCrLf &
                                    "温度到達信号1 のヒステリシスを設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' This starts the sensor 2 block, rows 14 to 23, which mirrors rows 4 to 13 shifted by
            ' 10. The default alarm type stated here is 0.
            Case 14 '温度調節異常2 警報タイプ設定（ALM2）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常2 警報タイプ設定（ALM2）" + vbCrLf &
                                    "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" + vbCrLf &
                                    "０：警報なし" + "　　　　" + "１：絶対値上限" + "　　　　" + "２：絶対値下限" + "　　　３：待機シーケンス付き絶対値上限" + vbCrLf &
                                    "４：待機シーケンス付き絶対値下限" + "　　　　" + "５：偏差上限" + "　　　　" + "６：偏差下限" + "　　　７：偏差上下限" + vbCrLf &
                                    "８：待機シーケンス付き偏差上限" + "　　　　　 ９：待機シーケンス付き偏差下限" + "　　 　" + "10：待機シーケンス付き偏差上下限" + vbCrLf &
                                    "設定範囲：0 ～ 10" + vbCrLf &
                                    "初期値：0"

            ' Row 15 is the alarm 2 trigger value. Absolute and deviation ranges follow the same
            ' rule as row 5.
            Case 15 'ステップ4 温度調節異常2 動作値設定（AL2）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常2 動作値設定（AL2）" + vbCrLf &
                                    "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" + vbCrLf &
                                    "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf &
                                    "初期値：20" + vbCrLf &
                                    "単位：℃"

            Case 16 '温度調節異常2 ヒステリシス設定（A2HY）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常2 ヒステリシス設定（A2HY）" + vbCrLf &
                                    "温度調節異常2 の異常状態からの復帰温度差を設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Rows 17 to 19 are alarm 2's latch, display (Err2) and terminal-output switches, each
            ' defaulting to on.
            Case 17 '温度調節異常2 自己保持設定（A2oP）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常2 自己保持設定（A2oP）" + vbCrLf &
                                    "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf &
                                    "on：自己保持あり、off：自己保持なし" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：自己保持あり"

            Case 18 '温度調節異常2  警報表示（AL2L）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常2  警報表示（AL2L）" + vbCrLf &
                                    "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" + vbCrLf &
                                    "on：異常表示する、off：異常表示しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：異常表示する"

            Case 19 '温度調節異常2 出力設定（AL2S）
                RichTextBox1.Text = "名称：ステップ4 温度調節異常2 出力設定（AL2S）" + vbCrLf &
                                    "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf &
                                    "on：出力する、off：出力しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：出力する"

            ' Row 20 is the output type of reach signal 2, with the same five codes as row 10.
            Case 20 '温度到達信号2 出力タイプ設定（TAS2）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号2 出力タイプ設定（TAS2）" + vbCrLf &
                                    "温度到達信号2 の出力タイプを設定します。" + vbCrLf &
                                    "0：出力なし" + "　　" + "1：絶対値出力" + "　　" + "2：待機シーケンス付き絶対値出力" + "　　" + "3：偏差出力" + "　　" + "4：待機シーケンス付き偏差出力" + vbCrLf &
                                    "設定範囲：0 ～ 4" + vbCrLf &
                                    "初期値：0：出力なし"

            ' Row 21 is the reach-signal 2 lower limit, using the same SV-H − 3 and half-span
            ' ranges as row 11.
            Case 21 '温度到達信号2 下限設定値（TS2L）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号2 下限設定値（TS2L）" + vbCrLf &
                                    "温度到達信号2 の動作値の下限を設定します" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            Case 22 '温度到達信号2 上限設定値（TS2H）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号2 上限設定値（TS2H）" + vbCrLf &
                                    "温度到達信号2 の動作値の上限を設定します" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：100" + vbCrLf &
                                    "単位：℃"

            ' Row 23 is the last row handled for the step 4 grid.
            Case 23 '温度到達信号2 ヒステリシス設定（T2HY）
                RichTextBox1.Text = "名称：ステップ4 温度到達信号2 ヒステリシス設定（T2HY）" + vbCrLf &
                                    "温度到達信号2 のヒステリシスを設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

        End Select

    End Sub

    ''' <summary>
    ''' Gives the step 5 grid its own copy of the same table, with step 5 written into the text.
    ''' Each handler holds its own literal strings, so a wording change made in one step handler has
    ''' to be repeated by hand in the other two.
    ''' </summary>
    Private Sub DataGridView_STP5_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView_STP5.CellEnter

        ' Again only RowIndex is used, so entering any column of a row shows the same text.
        ' Indexes outside 0 to 23 leave the box unchanged.
        Select Case e.RowIndex

            ' Row 0's duration range, 0 to 5999 minutes, is the same for every step.
            Case 0 'ステップ時間設定（PtM）
                RichTextBox1.Text = "名称：ステップ時間設定（PtM）" + vbCrLf &
                                    "ステップ5の時間を設定します。" + vbCrLf &
                                    "設定範囲：0 ～ 5999（99時間59分）" + vbCrLf &
                                    "初期値：0" + vbCrLf &
                                    "単位：分"

            ' A code of 3 here ends the program at step 5.
            Case 1 'ステップ5 運転状態設定（Con）
                RichTextBox1.Text = "名称：ステップ5 運転状態設定（Con）" + vbCrLf &
                                    "ステップ5の運転状態を設定します。" + vbCrLf &
                                    "0：熱風運転" + "　　" + "　" + "1：送風運転" + "　　" + "　" + "2：停止" + "　　" + "　" + "3：プログラム終了（最終ステップを設定します）" + vbCrLf &
                                    "設定範囲：0 ～ 3" + vbCrLf &
                                    "初期値：0"

            Case 2 'ステップ5 設定温度（SV）
                RichTextBox1.Text = "名称：ステップ5 設定温度（SV）" + vbCrLf &
                                    "ステップ5の目標温度を設定します。" + vbCrLf &
                                    "設定範囲：SV-L～ SV-H" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            Case 3 'ステップ5 周波数設定（Fr）
                RichTextBox1.Text = "名称：ステップ5 周波数設定（Fr）" + vbCrLf &
                                    "ステップ5の送風機運転周波数を設定します。" + vbCrLf &
                                    "設定範囲：Fr-L～ Fr-H" + vbCrLf &
                                    "初期値：60" + vbCrLf &
                                    "単位：Hz"

            ' The sensor 1 alarm-type text is identical to steps 3 and 4 apart from the step
            ' number, including the default of 5.
            Case 4 'ステップ5 温度調節異常1 警報タイプ設定（ALM1）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常1 警報タイプ設定（ALM1）" + vbCrLf &
                                    "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の種類を設定します。" + vbCrLf &
                                    "０：警報なし" + "　　　　" + "１：絶対値上限" + "　　　　" + "２：絶対値下限" + "　　　３：待機シーケンス付き絶対値上限" + vbCrLf &
                                    "４：待機シーケンス付き絶対値下限" + "　　　　" + "５：偏差上限" + "　　　　" + "６：偏差下限" + "　　　７：偏差上下限" + vbCrLf &
                                    "８：待機シーケンス付き偏差上限" + "　　　　　 ９：待機シーケンス付き偏差下限" + "　　 　" + "10：待機シーケンス付き偏差上下限" + vbCrLf &
                                    "設定範囲：0 ～ 10" + vbCrLf &
                                    "初期値：5"

            ' Example with SV-L = 40 and SV-H = 80: the range is 40 to 130 for absolute alarms and
            ' 0 to 40 for deviation alarms.
            Case 5 'ステップ5 温度調節異常1 動作値設定（AL1）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常1 動作値設定（AL1）" + vbCrLf &
                                    "センサー1（本体吐出口の温度センサー）による警報（温度調節異常1）の動作値を設定します。" + vbCrLf &
                                    "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf &
                                    "初期値：20" + vbCrLf &
                                    "単位：℃"

            ' With SV-L = 40 and SV-H = 80, the cap is (80 − 40) × 0.5 = 20 ℃.
            Case 6 '温度調節異常1 ヒステリシス設定（A1HY）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常1 ヒステリシス設定（A1HY）" + vbCrLf &
                                    "温度調節異常1 の異常状態からの復帰温度差を設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Rows 7 to 9 are alarm 1's switches for step 5, each defaulting to on.
            Case 7 '温度調節異常1 自己保持設定（A1oP）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常1 自己保持設定（A1oP）" + vbCrLf &
                                    "温度調節異常1 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf &
                                    "on：自己保持あり、off：自己保持なし" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：自己保持あり"

            Case 8 '温度調節異常1 警報表示（AL1L）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常1 警報表示（AL1L）" + vbCrLf &
                                    "温度調節異常1 が発生した場合に、異常ランプ点灯＋エラーコード（Err1）の表示を行うかどうかの設定をします。" + vbCrLf &
                                    "on：異常表示する、off：異常表示しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：異常表示する"

            Case 9 '温度調節異常1 出力設定（AL1S）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常1 出力設定（AL1S）" + vbCrLf &
                                    "温度調節異常1 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf &
                                    "on：出力する、off：出力しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：出力する"

            ' Row 10 is the reach-signal 1 output type for step 5, codes 0 to 4, default 0.
            Case 10 '温度到達信号1 出力タイプ設定（TAS1）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号1 出力タイプ設定（TAS1）" + vbCrLf &
                                    "温度到達信号1 の出力タイプを設定します。" + vbCrLf &
                                    "0：出力なし" + "　　" + "1：絶対値出力" + "　　" + "2：待機シーケンス付き絶対値出力" + "　　" + "3：偏差出力" + "　　" + "4：待機シーケンス付き偏差出力" + vbCrLf &
                                    "設定範囲：0 ～ 4" + vbCrLf &
                                    "初期値：0：出力なし"

            ' With SV-L = 40 and SV-H = 80, this lower limit accepts 40 to 77 in absolute mode and
            ' 0 to 20 in deviation mode.
            Case 11 '温度到達信号1 下限設定値（TS1L）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号1 下限設定値（TS1L）" + vbCrLf &
                                    "温度到達信号1 の動作値の下限を設定します。" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' With the same limits, this upper limit accepts 43 to 80 in absolute mode and 0 to 20
            ' in deviation mode.
            Case 12 '温度到達信号1 上限設定値（TS1H）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号1 上限設定値（TS1H）" + vbCrLf &
                                    "温度到達信号1 の動作値の上限を設定します。" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：100" + vbCrLf &
                                    "単位：℃"

            ' Row 13 is the reach-signal 1 hysteresis, capped at 20 ℃ for the span above.
            Case 13 '温度到達信号1 ヒステリシス設定（T1HY）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号1 ヒステリシス設定（T1HY）" + vbCrLf &
                                    "温度到達信号1 のヒステリシスを設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV-H － SV-L）×0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' This is the start of step 5's sensor 2 block, mirroring rows 4 to 13. Its stated
            ' default alarm type is 0.
            Case 14 '温度調節異常2 警報タイプ設定（ALM2）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常2 警報タイプ設定（ALM2）" + vbCrLf &
                                    "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の種類を設定します。" + vbCrLf &
                                    "０：警報なし" + "　　　　" + "１：絶対値上限" + "　　　　" + "２：絶対値下限" + "　　　３：待機シーケンス付き絶対値上限" + vbCrLf &
                                    "４：待機シーケンス付き絶対値下限" + "　　　　" + "５：偏差上限" + "　　　　" + "６：偏差下限" + "　　　７：偏差上下限" + vbCrLf &
                                    "８：待機シーケンス付き偏差上限" + "　　　　　 ９：待機シーケンス付き偏差下限" + "　　 　" + "10：待機シーケンス付き偏差上下限" + vbCrLf &
                                    "設定範囲：0 ～ 10" + vbCrLf &
                                    "初期値：0"

            ' Row 15 is the alarm 2 trigger value. For SV-L = 40 and SV-H = 80 it accepts 40 to
            ' 130 in absolute mode and 0 to 40 in deviation mode.
            Case 15 'ステップ5 温度調節異常2 動作値設定（AL2）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常2 動作値設定（AL2）" + vbCrLf &
                                    "センサー2（外部制御端子台の外部温度センサー）による警報（温度調節異常2）の動作値を設定します。" + vbCrLf &
                                    "設定範囲：警報タイプ設定が絶対値警報の場合：SV-L～SV-H ＋ 50、偏差警報の場合：0～(SV-H － SV-L)" + vbCrLf &
                                    "初期値：20" + vbCrLf &
                                    "単位：℃"

            ' Row 16 is the alarm 2 hysteresis, capped at 20 ℃ for the span above.
            Case 16 '温度調節異常2 ヒステリシス設定（A2HY）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常2 ヒステリシス設定（A2HY）" + vbCrLf &
                                    "温度調節異常2 の異常状態からの復帰温度差を設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

            ' Rows 17 to 19 are alarm 2's latch, Err2 display and terminal-output switches, each
            ' defaulting to on.
            Case 17 '温度調節異常2 自己保持設定（A2oP）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常2 自己保持設定（A2oP）" + vbCrLf &
                                    "温度調節異常2 が発生し、その後異常状態を解除する条件になった場合に、異常を保持するか、解除するかを設定します。" + vbCrLf &
                                    "on：自己保持あり、off：自己保持なし" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：自己保持あり"

            Case 18 '温度調節異常2  警報表示（AL2L）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常2  警報表示（AL2L）" + vbCrLf &
                                    "温度調節異常2が発生した場合に、異常ランプ点灯＋エラーコード（Err2）の表示を行うかどうかの設定をします。" + vbCrLf &
                                    "on：異常表示する、off：異常表示しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：異常表示する"

            Case 19 '温度調節異常2 出力設定（AL2S）
                RichTextBox1.Text = "名称：ステップ5 温度調節異常2 出力設定（AL2S）" + vbCrLf &
                                    "温度調節異常2 が発生した場合に、外部制御端子台の［⑭⑰温度調節異常出力］を出力するか、しないかの設定をします。" + vbCrLf &
                                    "on：出力する、off：出力しない" + vbCrLf &
                                    "設定範囲：on/off" + vbCrLf &
                                    "初期値：on：出力する"

            ' Row 20 is the reach-signal 2 output type, codes 0 to 4, default 0.
            Case 20 '温度到達信号2 出力タイプ設定（TAS2）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号2 出力タイプ設定（TAS2）" + vbCrLf &
                                    "温度到達信号2 の出力タイプを設定します。" + vbCrLf &
                                    "0：出力なし" + "　　" + "1：絶対値出力" + "　　" + "2：待機シーケンス付き絶対値出力" + "　　" + "3：偏差出力" + "　　" + "4：待機シーケンス付き偏差出力" + vbCrLf &
                                    "設定範囲：0 ～ 4" + vbCrLf &
                                    "初期値：0：出力なし"

            ' Row 21 is the reach-signal 2 lower limit. With SV-L = 40 and SV-H = 80 it accepts 40
            ' to 77 in absolute mode.
            Case 21 '温度到達信号2 下限設定値（TS2L）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号2 下限設定値（TS2L）" + vbCrLf &
                                    "温度到達信号2 の動作値の下限を設定します" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L～SV-H-3、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：50" + vbCrLf &
                                    "単位：℃"

            ' Row 22 is the reach-signal 2 upper limit. With the same limits it accepts 43 to 80
            ' in absolute mode.
            Case 22 '温度到達信号2 上限設定値（TS2H）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号2 上限設定値（TS2H）" + vbCrLf &
                                    "温度到達信号2 の動作値の上限を設定します" + vbCrLf &
                                    "設定範囲：出力タイプが絶対値出力の場合：SV-L＋3～SV-H、偏差出力の場合：0～（SV-H-SV-L）× 0.5" + vbCrLf &
                                    "初期値：100" + vbCrLf &
                                    "単位：℃"

            ' Row 23 is the last row handled for the step 5 grid. Anything further down falls
            ' through the Select and leaves the help text as it was.
            Case 23 '温度到達信号2 ヒステリシス設定（T2HY）
                RichTextBox1.Text = "名称：ステップ5 温度到達信号2 ヒステリシス設定（T2HY）" + vbCrLf &
                                    "温度到達信号2 のヒステリシスを設定します。" + vbCrLf &
                                    "設定範囲：0 ～（SV- H−SV-L）× 0.5" + vbCrLf &
                                    "初期値：3" + vbCrLf &
                                    "単位：℃"

        End Select

    End Sub

End Class
