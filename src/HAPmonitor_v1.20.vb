' Fills the STP3 grid with readings from the controller when the manual read button is clicked,
' but only if SerialPort1 is open; otherwise it shows a message box and reads nothing. Before
' reading, it disables Timer_getTemp. It then calls getPV or getPVdecimal once per row, keyed by a
' four-character code, and writes each result into column 3 of rows 0 to 23 in order. Numeric
' readings are stored as returned. State, alarm, flag and output-mode readings are compared with
' fixed digit strings and replaced by labelled text. Rows 14 to 23 repeat the layout of rows 4 to
' 13 for a second block of codes.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The click handler writes column 3 of rows 0 through 23 by direct index, so this grid needs
    ''' at least 24 rows and 4 columns or the row and cell indexers throw.
    ''' </summary>
    Friend WithEvents DataGridView_STP3 As System.Windows.Forms.DataGridView

    '手動取込　ボタンが押された場合、制御機器からデータを取り込み
    Private Sub Button_read_STP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_read_STP3.Click

        'USB通信ポートが接続された場合　の処理　↓↓↓
        If SerialPort1.IsOpen Then

            'タイマーを停止（なんらかのキャンセル中にタイマー通信が干渉しないために必要）
            Timer_getTemp.Enabled = False

            'STP3　PXV
            DataGridView_STP3.Rows(0).Cells(3).Value = getPV("1400")      'ＰＶ値	Ａ
            ' The state is read once and every branch tests that one result. When no branch
            ' matches, row 1 keeps whatever it showed before.
            Dim mode1402 As String = getPV("1402")
            ' The comparison is an exact string match, so "0" matches but "00" or "0 " falls
            ' through to no branch.
            If mode1402 = "0" Then                                        '動作状態	Ａ
                DataGridView_STP3.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1402 = "1" Then                                    '動作状態	Ａ
                DataGridView_STP3.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1402 = "2" Then                                    '動作状態	Ａ
                DataGridView_STP3.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1402 = "3" Then                                    '動作状態	Ａ
                DataGridView_STP3.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' Rows 2, 5, 6, 11 to 13, 15, 16 and 21 to 23 take getPVdecimal's result directly,
            ' while rows 0 and 3 take getPV's text.
            DataGridView_STP3.Rows(2).Cells(3).Value = getPVdecimal("1404")  	'ＳＶ値-1	Ａ
            ' Row 3 stores getPV's result as it comes back, with no label mapping, unlike every
            ' other row filled from getPV.
            DataGridView_STP3.Rows(3).Cells(3).Value = getPV("1406")      	'自己診断	Ａ

            '警報
            If getPV("1408") = "0" Then
                ' Alarm codes 0 to 10 map to labels. Each ElseIf calls getPV("1408") again, so a
                ' reading of 10 is matched only on the eleventh call. A value outside 0 to 10
                ' leaves row 4 showing its previous text.
                DataGridView_STP3.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1408") = "1" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1408") = "2" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1408") = "3" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1408") = "4" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1408") = "5" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1408") = "6" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1408") = "7" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1408") = "8" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1408") = "9" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1408") = "10" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' The codes step by two in hexadecimal from row to row, so 1408 is followed by 140A
            ' and then 140C.
            DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A")
            DataGridView_STP3.Rows(6).Cells(3).Value = getPVdecimal("140C")
            ' Rows 7, 8 and 9 accept only "0" or "1", with up to two device reads each. Any other
            ' reading leaves the earlier cell text in place.
            If getPV("140E") = "0" Then
                DataGridView_STP3.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("140E") = "1" Then
                DataGridView_STP3.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If

            If getPV("1410") = "0" Then
                DataGridView_STP3.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1410") = "1" Then
                DataGridView_STP3.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1412") = "0" Then
                DataGridView_STP3.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1412") = "1" Then
                DataGridView_STP3.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            ' The output mode accepts codes 0 to 4. As with the alarm rows, each test reads the
            ' device again, and an unmatched code keeps row 10's old text.
            If getPV("1414") = "0" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1414") = "1" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1414") = "2" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1414") = "3" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1414") = "4" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416")
            DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418")
            DataGridView_STP3.Rows(13).Cells(3).Value = getPVdecimal("141A")

            '警報
            If getPV("141C") = "0" Then
                ' Rows 14 to 23 repeat rows 4 to 13 with every code raised by 14 hexadecimal. For
                ' example, row 4 reads 1408 and row 14 reads 141C, and row 13 reads 141A and row
                ' 23 reads 142E. A label change in one block therefore needs the same change in
                ' the other.
                DataGridView_STP3.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("141C") = "1" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("141C") = "2" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("141C") = "3" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("141C") = "4" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("141C") = "5" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("141C") = "6" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("141C") = "7" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("141C") = "8" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("141C") = "9" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("141C") = "10" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' These two values follow the second alarm type just as 140A and 140C follow the
            ' first: 141C, then 141E, then 1420.
            DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E")
            DataGridView_STP3.Rows(16).Cells(3).Value = getPVdecimal("1420")
            If getPV("1422") = "0" Then
                DataGridView_STP3.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1422") = "1" Then
                DataGridView_STP3.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If

            If getPV("1424") = "0" Then
                DataGridView_STP3.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1424") = "1" Then
                DataGridView_STP3.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1426") = "0" Then
                DataGridView_STP3.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1426") = "1" Then
                DataGridView_STP3.Rows(19).Cells(3).Value = "ON：出力する"
            End If

            ' This is the second output-mode row, mirroring row 10 with the same five labels for
            ' codes 0 to 4.
            If getPV("1428") = "0" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1428") = "1" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1428") = "2" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1428") = "3" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1428") = "4" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A")
            DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C")
            ' Row 23 is the last row written. After it the handler leaves the If block without
            ' touching the grid or the serial port again.
            DataGridView_STP3.Rows(23).Cells(3).Value = getPVdecimal("142E")

        Else
            'USB通信ポートが接続されていない場合　の処理　↓↓↓

            MsgBox("USB通信ポート接続されていません。")

        End If

    End Sub

End Class
