' Partial form class holding three button handlers that move settings between a controller and two
' DataGridView tables, DataGridView_opdisp and DataGridView_SET1. Each handler first checks that
' SerialPort1 is open and disables Timer_getTemp, then issues a fixed sequence of
' getPV/getPVdecimal reads or SetSV writes keyed by four-character address strings. In both grids,
' column 3 shows the device's current value, column 4 holds the user's requested value, column 5
' shows the current visibility flag, and column 6 holds the requested visibility flag. Write
' handlers read each value back, or copy the sent choice, into columns 3 and 5 so the grid shows
' the state after the write.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Writes the operation-display grid's rows in a fixed order. Row 0 is SV, row 1 is Fr and row
    ''' 2 is TM; these rows take numeric values. Rows 1 through 7 take ON/OFF visibility flags at
    ''' addresses 3000 through 300C, in steps of 2 per row. Row 0 has no visibility flag.
    ''' </summary>
    Private Sub Button_write_opdisp_Click(sender As Object, e As EventArgs) Handles Button_write_opdisp.Click
        If SerialPort1.IsOpen = True Then
            ' Polling is stopped before the first device call, so timer-driven reads do not run in
            ' the middle of this write sequence.
            Timer_getTemp.Enabled = False

            ' Non-numeric or blank entries skip the SV write entirely, so leaving column 4 empty
            ' keeps the current setpoint.
            If IsNumeric(DataGridView_opdisp.Rows(0).Cells(4).Value) = True Then
                ' Truncation keeps one decimal place, with no rounding. For example, 25.37 becomes
                ' 253.7, which truncates to 253 and is divided back to 25.3.
                Dim cell_SV As Single = Math.Truncate(DataGridView_opdisp.Rows(0).Cells(4).Value * 10) / 10
                ' The allowed range is read from the device on every click, and both ends are
                ' inclusive. A value equal to either bound is accepted.
                If CDbl(getPVdecimal("0406")) <= cell_SV And cell_SV <= CDbl(getPVdecimal("0408")) Then
                    ' The value is sent scaled by 10 as a whole number of tenths, so 25.3 goes out
                    ' as 253. The readback through getPVdecimal returns it in display form.
                    SetSV("0002", cell_SV * 10) 'SV範囲チェック
                    ' Reads the setpoint back, so the grid and TextBox_SV show what the device
                    ' holds rather than what was typed.
                    DataGridView_opdisp.Rows(0).Cells(3).Value = getPVdecimal("0002")
                    TextBox_SV.Text = getPVdecimal("0002")
                Else
                    If DataGridView_opdisp.Rows(0).Cells(4).Value <> "" Then
                        MsgBox("［SV］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If

            If IsNumeric(DataGridView_opdisp.Rows(1).Cells(4).Value) = True Then
                ' Multiplying and dividing by 1 leaves a plain truncation toward zero, so 12.9 is
                ' sent as 12. Fr is sent unscaled, unlike SV.
                Dim cell_FR As Single = Math.Truncate(DataGridView_opdisp.Rows(1).Cells(4).Value * 1) / 1
                ' Fr bounds come from two more device addresses and are read with getPV rather
                ' than getPVdecimal. Both ends are inclusive.
                If CDbl(getPV("040A")) <= cell_FR And cell_FR <= CDbl(getPV("040C")) Then
                    SetSV("0004", cell_FR) 'Fr値範囲チェック
                    DataGridView_opdisp.Rows(1).Cells(3).Value = getPV("0004")
                    TextBox_Fr.Text = getPV("0004")
                Else
                    If DataGridView_opdisp.Rows(1).Cells(4).Value <> "" Then
                        MsgBox("［Fr］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If
            ' Only the two exact combo strings trigger a write. An empty or other value in column
            ' 6 leaves both the device flag and column 5 untouched.
            If DataGridView_opdisp.Rows(1).Cells(6).Value = "OFF：非表示" Then
                SetSV("3000", "0") 'Fr表示/非表示
                DataGridView_opdisp.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(1).Cells(6).Value = "ON：表示" Then
                SetSV("3000", "1") 'Fr表示
                DataGridView_opdisp.Rows(1).Cells(5).Value = "ON：表示"
            End If

            If IsNumeric(DataGridView_opdisp.Rows(2).Cells(4).Value) = True Then
                Dim cell_TM As Single = Math.Truncate(DataGridView_opdisp.Rows(2).Cells(4).Value * 1) / 1
                ' The TM range is fixed in code rather than read from the device: 0 and 14399 are
                ' both accepted, and 14400 is rejected.
                If 0 <= cell_TM And cell_TM <= 14399 Then
                    SetSV("0006", cell_TM) 'TM値範囲チェック
                    DataGridView_opdisp.Rows(2).Cells(3).Value = getPV("0006")
                    TextBox_tM.Text = getPV("0006")
                Else
                    If DataGridView_opdisp.Rows(2).Cells(4).Value <> "" Then
                        MsgBox("［TM］設定範囲外です。正しい値を入力してください。")
                    End If
                End If
            End If
            If DataGridView_opdisp.Rows(2).Cells(6).Value = "OFF：非表示" Then
                SetSV("3002", "0") 'TM表示/非表示
                DataGridView_opdisp.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(2).Cells(6).Value = "ON：表示" Then
                SetSV("3002", "1") 'TM表示
                DataGridView_opdisp.Rows(2).Cells(5).Value = "ON：表示"
            End If
            ' Rows 3 and 4 have only visibility flags here. Their values are not written by this
            ' handler.
            If DataGridView_opdisp.Rows(3).Cells(6).Value = "OFF：非表示" Then
                SetSV("3004", "0") 'TH表示/非表示
                DataGridView_opdisp.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(3).Cells(6).Value = "ON：表示" Then
                SetSV("3004", "1") 'TH表示
                DataGridView_opdisp.Rows(3).Cells(5).Value = "ON：表示"
            End If
            If DataGridView_opdisp.Rows(4).Cells(6).Value = "OFF：非表示" Then
                SetSV("3006", "0") 'TMdY表示/非表示
                DataGridView_opdisp.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(4).Cells(6).Value = "ON：表示" Then
                SetSV("3006", "1") 'TMdY表示
                DataGridView_opdisp.Rows(4).Cells(5).Value = "ON：表示"
            End If
            If DataGridView_opdisp.Rows(5).Cells(6).Value = "OFF：非表示" Then
                SetSV("3008", "0") 'PV表示/非表示
                DataGridView_opdisp.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(5).Cells(6).Value = "ON：表示" Then
                SetSV("3008", "1") 'PV表示
                DataGridView_opdisp.Rows(5).Cells(5).Value = "ON：表示"
            End If
            If DataGridView_opdisp.Rows(6).Cells(6).Value = "OFF：非表示" Then
                SetSV("300A", "0") '温度表示/非表示
                DataGridView_opdisp.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(6).Cells(6).Value = "ON：表示" Then
                SetSV("300A", "1") '温度表示
                DataGridView_opdisp.Rows(6).Cells(5).Value = "ON：表示"
            End If
            If DataGridView_opdisp.Rows(7).Cells(6).Value = "OFF：非表示" Then
                SetSV("300C", "0") '時間表示/非表示
                DataGridView_opdisp.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_opdisp.Rows(7).Cells(6).Value = "ON：表示" Then
                SetSV("300C", "1") '時間表示
                DataGridView_opdisp.Rows(7).Cells(5).Value = "ON：表示"
            End If

        Else
            ' Shown when the port is closed. No grid or device state changes in that case.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub


    ''' <summary>
    ''' Fills column 3 (value) and column 5 (visibility) of the settings-1 grid from the device.
    ''' Each If/ElseIf calls getPV again for the same address, so a value of "1" costs two reads. A
    ''' value that is neither "0" nor "1" leaves the cell as it was.
    ''' </summary>
    Private Sub Button_read_SET1_Click(sender As Object, e As EventArgs) Handles Button_read_SET1.Click 'パラメータ設定１データ読み込み

        If SerialPort1.IsOpen = True Then
            Timer_getTemp.Enabled = False

            ' Rows 0, 2, 3 and 4 map "0"/"1" to the OFF/ON enable labels. The matching visibility
            ' flags sit at 3102 through 310E, one per row.
            If getPV("0100") = "0" Then
                DataGridView_SET1.Rows(0).Cells(3).Value = "OFF：無効" '遅延タイマー有効
            ElseIf getPV("0100") = "1" Then
                DataGridView_SET1.Rows(0).Cells(3).Value = "ON：有効"
            End If
            If getPV("3102") = "0" Then
                DataGridView_SET1.Rows(0).Cells(5).Value = "OFF：非表示" '遅延タイマー有効表示/非表示
            ElseIf getPV("3102") = "1" Then
                DataGridView_SET1.Rows(0).Cells(5).Value = "ON：表示"
            End If
            DataGridView_SET1.Rows(1).Cells(3).Value = getPV("0102") '遅延時TMdY値データ表示
            If getPV("3104") = "0" Then
                DataGridView_SET1.Rows(1).Cells(5).Value = "OFF：非表示" '遅延時TMdY値表示/非表示
            ElseIf getPV("3104") = "1" Then
                DataGridView_SET1.Rows(1).Cells(5).Value = "ON：表示"
            End If
            If getPV("0104") = "0" Then
                DataGridView_SET1.Rows(2).Cells(3).Value = "OFF：無効" '外部制御有効
            ElseIf getPV("0104") = "1" Then
                DataGridView_SET1.Rows(2).Cells(3).Value = "ON：有効"
            End If
            If getPV("3106") = "0" Then
                DataGridView_SET1.Rows(2).Cells(5).Value = "OFF：非表示" '外部制御有効表示/非表示
            ElseIf getPV("3106") = "1" Then
                DataGridView_SET1.Rows(2).Cells(5).Value = "ON：表示"
            End If
            If getPV("0106") = "0" Then
                DataGridView_SET1.Rows(3).Cells(3).Value = "OFF：無効" '外部温調有効
            ElseIf getPV("0106") = "1" Then
                DataGridView_SET1.Rows(3).Cells(3).Value = "ON：有効"
            End If
            If getPV("3108") = "0" Then
                DataGridView_SET1.Rows(3).Cells(5).Value = "OFF：非表示" '外部温調有効表示/非表示
            ElseIf getPV("3108") = "1" Then
                DataGridView_SET1.Rows(3).Cells(5).Value = "ON：表示"
            End If

            If getPV("0108") = "0" Then
                DataGridView_SET1.Rows(4).Cells(3).Value = "OFF：無効" '停電時自動復帰有効
            ElseIf getPV("0108") = "1" Then
                DataGridView_SET1.Rows(4).Cells(3).Value = "ON：有効"
            End If
            If getPV("310A") = "0" Then
                DataGridView_SET1.Rows(4).Cells(5).Value = "OFF：非表示" '停電時自動復帰有効表示/非表示
            ElseIf getPV("310A") = "1" Then
                DataGridView_SET1.Rows(4).Cells(5).Value = "ON：表示"
            End If
            ' The raw reading is stored first and then replaced by a label when it is "0" or "1".
            ' Any other reading stays visible as the raw value instead of leaving the old text.
            DataGridView_SET1.Rows(5).Cells(3).Value = getPV("010A") '接点出力ON/OFF選択
            If getPV("010A") = "0" Then
                DataGridView_SET1.Rows(5).Cells(3).Value = "0：出力する"
            ElseIf getPV("010A") = "1" Then
                DataGridView_SET1.Rows(5).Cells(3).Value = "1：出力しない"
            End If
            If getPV("310C") = "0" Then
                DataGridView_SET1.Rows(5).Cells(5).Value = "OFF：非表示" '接点出力ON/OFF選択表示/非表示
            ElseIf getPV("310C") = "1" Then
                DataGridView_SET1.Rows(5).Cells(5).Value = "ON：表示"
            End If
            ' str1 starts as Nothing. If address 010C reads anything outside "0"–"3", Nothing is
            ' written to the cell, which clears it.
            Dim str1 As String
            If getPV("010C") = "0" Then '操作ロックモード選択
                str1 = "0：(キーロックなし)"
            ElseIf getPV("010C") = "1" Then
                str1 = "1：(SVのみ設定可)"
            ElseIf getPV("010C") = "2" Then
                str1 = "2：(運転モード画面のみ設定可)"
            ElseIf getPV("010C") = "3" Then
                str1 = "3：(全パラメータ設定不可)"
            End If
            DataGridView_SET1.Rows(6).Cells(3).Value = str1
            If getPV("310E") = "0" Then
                DataGridView_SET1.Rows(6).Cells(5).Value = "OFF：非表示" '操作ロックモード選択表示/非表示
            ElseIf getPV("310E") = "1" Then
                DataGridView_SET1.Rows(6).Cells(5).Value = "ON：表示"
            End If

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Writes the settings-1 grid. Rows 0, 2 and 3 may change only while address 500A reads 0,
    ''' which the code comments describe as before and during operation. Rows 1, 4, 5 and 6 and
    ''' every visibility flag are written regardless of that reading.
    ''' </summary>
    Private Sub Button_write_SET1_Click(sender As Object, e As EventArgs) Handles Button_write_SET1.Click 'パラメータ設定１データ書き込み
        If SerialPort1.IsOpen = True Then
            Timer_getTemp.Enabled = False

            ' When the device reads 0 and the column 4 choice matches neither label, nothing is
            ' written and no message appears.
            If getPV("500A") = 0 Then '動作前と動作中の条件チェック
                If DataGridView_SET1.Rows(0).Cells(4).Value = "OFF：無効" Then
                    SetSV("0100", "0") '遅延タイマー有効/無効
                    DataGridView_SET1.Rows(0).Cells(3).Value = "OFF：無効"
                ElseIf DataGridView_SET1.Rows(0).Cells(4).Value = "ON：有効" Then
                    SetSV("0100", "1")
                    DataGridView_SET1.Rows(0).Cells(3).Value = "ON：有効"
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_SET1.Rows(0).Cells(4).Value <> "" Then
                MsgBox("遅延タイマー有効設定は、運転停止中のみ設定変更可能です。")
                DataGridView_SET1.Rows(0).Cells(4).Value = ""
            End If

            If DataGridView_SET1.Rows(0).Cells(6).Value = "OFF：非表示" Then
                SetSV("3102", "0") '遅延タイマー有効表示/非表示
                DataGridView_SET1.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(0).Cells(6).Value = "ON：表示" Then
                SetSV("3102", "1")
                DataGridView_SET1.Rows(0).Cells(5).Value = "ON：表示"
            End If

            If IsNumeric(DataGridView_SET1.Rows(1).Cells(4).Value) = True Then
                ' The value is truncated to a whole number, so 59.9 is sent as 59.
                Dim cell_DYT As Single = Math.Truncate(DataGridView_SET1.Rows(1).Cells(4).Value * 1) / 1
                ' Unlike the other ranges in this form, both ends are exclusive: 0 and 6000 are
                ' rejected, while 1 and 5999 are accepted.
                If 0 < cell_DYT And cell_DYT < 6000 Then
                    SetSV("0102", cell_DYT) '遅延時TMdY値範囲チェック
                    DataGridView_SET1.Rows(1).Cells(3).Value = getPV("0102")
                Else
                    ' There is no empty-cell check here, but IsNumeric has already excluded
                    ' blanks, so this message appears only for out-of-range numbers.
                    MsgBox("［TMdY］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            If DataGridView_SET1.Rows(1).Cells(6).Value = "OFF：非表示" Then
                SetSV("3104", "0") '遅延時TMdY値表示/非表示
                DataGridView_SET1.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(1).Cells(6).Value = "ON：表示" Then
                SetSV("3104", "1")
                DataGridView_SET1.Rows(1).Cells(5).Value = "ON：表示"
            End If

            If getPV("500A") = 0 Then '動作前と動作中の条件チェック
                If DataGridView_SET1.Rows(2).Cells(4).Value = "OFF：無効" Then
                    SetSV("0104", "0") '外部制御有効/無効
                    DataGridView_SET1.Rows(2).Cells(3).Value = "OFF：無効"
                ElseIf DataGridView_SET1.Rows(2).Cells(4).Value = "ON：有効" Then
                    SetSV("0104", "1")
                    DataGridView_SET1.Rows(2).Cells(3).Value = "ON：有効"
                End If
            ElseIf getPV("500A") <> 0 And DataGridView_SET1.Rows(2).Cells(4).Value <> "" Then
                MsgBox("外部制御有効設定は、運転停止中のみ設定変更可能です。")
                DataGridView_SET1.Rows(2).Cells(4).Value = ""
            End If

            If DataGridView_SET1.Rows(2).Cells(6).Value = "OFF：非表示" Then
                SetSV("3106", "0") '外部制御有効表示/非表示
                DataGridView_SET1.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(2).Cells(6).Value = "ON：表示" Then
                SetSV("3106", "1")
                DataGridView_SET1.Rows(2).Cells(5).Value = "ON：表示"
            End If

            ' Row 3 has two gates checked in order: the run state at 500A, then 0544 reading "1".
            ' The code's message ties 0544 to the program-operation enable needing to be OFF. Each
            ' gate warns and clears the request, and the run-state message takes priority when
            ' both apply.
            If getPV("500A") <> 0 And DataGridView_SET1.Rows(3).Cells(4).Value <> "" Then
                MsgBox("外部温調有効設定は、運転停止中のみ設定変更可能です。")
                DataGridView_SET1.Rows(3).Cells(4).Value = ""
            ElseIf getPV("0544") = "1" And DataGridView_SET1.Rows(3).Cells(4).Value <> "" Then
                MsgBox("外部温調有効設定は、プログラム運転有効設定がOFFの場合に設定変更可能です。")
                DataGridView_SET1.Rows(3).Cells(4).Value = ""
            Else
                ' The Else branch is also reached with an empty request while 500A is non-zero, so
                ' the run state is tested again before writing. With a blank request, no label
                ' matches and nothing is sent.
                If getPV("500A") = 0 Then '動作前と動作中の条件チェック
                    If DataGridView_SET1.Rows(3).Cells(4).Value = "OFF：無効" Then
                        SetSV("0106", "0") '外部温調有効/無効
                        DataGridView_SET1.Rows(3).Cells(3).Value = "OFF：無効"
                    ElseIf DataGridView_SET1.Rows(3).Cells(4).Value = "ON：有効" Then
                        SetSV("0106", "1")
                        DataGridView_SET1.Rows(3).Cells(3).Value = "ON：有効"
                    End If
                End If
            End If

            If DataGridView_SET1.Rows(3).Cells(6).Value = "OFF：非表示" Then
                SetSV("3108", "0") '外部温調有効表示/非表示
                DataGridView_SET1.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(3).Cells(6).Value = "ON：表示" Then
                SetSV("3108", "1")
                DataGridView_SET1.Rows(3).Cells(5).Value = "ON：表示"
            End If

            ' This row and those below have no run-state gate. A matching combo choice is written
            ' immediately, and the sent label is copied into column 3 without a readback.
            If DataGridView_SET1.Rows(4).Cells(4).Value = "OFF：無効" Then
                SetSV("0108", "0") '停電時自動復帰有効/無効
                DataGridView_SET1.Rows(4).Cells(3).Value = "OFF：無効"
            ElseIf DataGridView_SET1.Rows(4).Cells(4).Value = "ON：有効" Then
                SetSV("0108", "1")
                DataGridView_SET1.Rows(4).Cells(3).Value = "ON：有効"
            End If

            If DataGridView_SET1.Rows(4).Cells(6).Value = "OFF：非表示" Then
                SetSV("310A", "0") '停電時自動復帰有効表示/非表示
                DataGridView_SET1.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(4).Cells(6).Value = "ON：表示" Then
                SetSV("310A", "1")
                DataGridView_SET1.Rows(4).Cells(5).Value = "ON：表示"
            End If

            ' Contact output uses "0"/"1" labels rather than ON/OFF. "0" is labelled as outputting
            ' and "1" as not outputting, so the labels must stay in step with the read handler's
            ' mapping.
            If DataGridView_SET1.Rows(5).Cells(4).Value = "0：出力する" Then
                SetSV("010A", "0") '接点出力選択
                DataGridView_SET1.Rows(5).Cells(3).Value = "0：出力する"
            ElseIf DataGridView_SET1.Rows(5).Cells(4).Value = "1：出力しない" Then
                SetSV("010A", "1")
                DataGridView_SET1.Rows(5).Cells(3).Value = "1：出力しない"
            End If

            If DataGridView_SET1.Rows(5).Cells(6).Value = "OFF：非表示" Then
                SetSV("310C", "0") '接点出力選択表示/非表示
                DataGridView_SET1.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(5).Cells(6).Value = "ON：表示" Then
                SetSV("310C", "1")
                DataGridView_SET1.Rows(5).Cells(5).Value = "ON：表示"
            End If

            ' The four lock-mode labels must match the read handler's strings exactly. Any text
            ' that differs, even by spacing or punctuation, silently skips the write.
            If DataGridView_SET1.Rows(6).Cells(4).Value = "0：(キーロックなし)" Then
                SetSV("010C", "0") '操作ロックモード選択
                DataGridView_SET1.Rows(6).Cells(3).Value = "0：(キーロックなし)"
            ElseIf DataGridView_SET1.Rows(6).Cells(4).Value = "1：(SVのみ設定可)" Then
                SetSV("010C", "1")
                DataGridView_SET1.Rows(6).Cells(3).Value = "1：(SVのみ設定可)"
            ElseIf DataGridView_SET1.Rows(6).Cells(4).Value = "2：(運転モード画面のみ設定可)" Then
                SetSV("010C", "2")
                DataGridView_SET1.Rows(6).Cells(3).Value = "2：(運転モード画面のみ設定可)"
            ElseIf DataGridView_SET1.Rows(6).Cells(4).Value = "3：(全パラメータ設定不可)" Then
                SetSV("010C", "3")
                DataGridView_SET1.Rows(6).Cells(3).Value = "3：(全パラメータ設定不可)"
            End If

            If DataGridView_SET1.Rows(6).Cells(6).Value = "OFF：非表示" Then
                SetSV("310E", "0") '操作ロックモード選択表示/非表示
                DataGridView_SET1.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf DataGridView_SET1.Rows(6).Cells(6).Value = "ON：表示" Then
                SetSV("310E", "1")
                DataGridView_SET1.Rows(6).Cells(5).Value = "ON：表示"
            End If

        Else
                ' Same closed-port message as the other handlers. Nothing is read or written.
                MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
