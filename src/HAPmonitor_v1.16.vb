' Handles a button click that reads a block of controller settings through getPV and getPVdecimal
' and writes each one into column 3 of DataGridView_STP1, one grid row per setting. Rows 0 to 23
' line up with addresses "1200" to "122E" in steps of 2 hex. For example, row 5 gets "120A",
' because 0x1200 + 5×2 = 0x120A. Coded settings are turned into labelled Japanese text, and plain
' values are written as returned. Reads happen only while SerialPort1 is open; otherwise a message
' box is shown and the grid is left untouched.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writing to Rows(23) requires the grid to already hold at least 24 rows, otherwise the
    ''' indexer throws. Earlier reads have already filled their cells by then, so a failure part-way
    ''' leaves the grid partly updated.
    ''' </summary>
    Private Sub Button_read_STP1_Click(sender As Object, e As EventArgs) Handles Button_read_STP1.Click

        If SerialPort1.IsOpen() = True Then
            ' The temperature timer is switched off before the reads and is not switched back on
            ' anywhere in this handler. Periodic temperature reading therefore stays stopped after
            ' this click until other code enables it again.
            Timer_getTemp.Enabled = False
            DataGridView_STP1.Rows(0).Cells(3).Value = getPV("1200") '設定値(SP1)
            ' The mode is read once and every test compares that one reply. A value that
            ' matches no branch leaves the cell holding whatever it showed before.
            Dim mode1202 As String = getPV("1202")
            If mode1202 = "0" Then '運転モード
                DataGridView_STP1.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1202 = "1" Then
                DataGridView_STP1.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1202 = "2" Then
                DataGridView_STP1.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1202 = "3" Then
                DataGridView_STP1.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' Numeric settings go straight into the cell from getPV or getPVdecimal with no
            ' mapping. Whatever those calls return, including an empty or unexpected reply, is
            ' shown as is.
            DataGridView_STP1.Rows(2).Cells(3).Value = getPVdecimal("1204") '比例帯
            DataGridView_STP1.Rows(3).Cells(3).Value = getPV("1206") '積分
            ' Unlike the mode above, every ElseIf calls getPV("1208") again. A reply of "7" costs
            ' eight reads, and a reply matching none of "0" to "10" costs eleven and leaves row 4
            ' unchanged. Because each test makes a new read, the branch chosen depends on the
            ' reply returned at that test.
            If getPV("1208") = "0" Then '警報1モード
                DataGridView_STP1.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1208") = "1" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1208") = "2" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1208") = "3" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1208") = "4" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1208") = "5" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1208") = "6" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1208") = "7" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1208") = "8" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1208") = "9" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1208") = "10" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' The alarm 1 block runs from address 1208 to 121A (rows 4 to 13). Modes use codes 0
            ' to 10, and output types use codes 0 to 4.
            DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A") '警報1設定値
            DataGridView_STP1.Rows(6).Cells(3).Value = getPVdecimal("120C") '不感帯
            ' The on/off settings accept only "0" or "1". Any other reply leaves the row showing
            ' its previous text and still costs two reads.
            If getPV("120E") = "0" Then '自己保持
                DataGridView_STP1.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("120E") = "1" Then
                DataGridView_STP1.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1210") = "0" Then '動作中動作表示
                DataGridView_STP1.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1210") = "1" Then
                DataGridView_STP1.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1212") = "0" Then '動作中動作出力
                DataGridView_STP1.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1212") = "1" Then
                DataGridView_STP1.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            ' The output type is mapped from five codes, "0" to "4". A reply outside that set
            ' keeps the old cell content.
            If getPV("1214") = "0" Then '警報1出力
                DataGridView_STP1.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1214") = "1" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1214") = "2" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1214") = "3" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1214") = "4" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216") '警報1出力設定値
            DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218") '警報1復帰値
            DataGridView_STP1.Rows(13).Cells(3).Value = getPVdecimal("121A") '警報1遅延
            ' The alarm 2 block repeats the alarm 1 layout shifted by 0x14 in address and by 10 in
            ' row. For example, 1208 on row 4 becomes 121C on row 14, and 121A on row 13 becomes
            ' 122E on row 23.
            If getPV("121C") = "0" Then '警報2モード
                DataGridView_STP1.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("121C") = "1" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("121C") = "2" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("121C") = "3" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("121C") = "4" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("121C") = "5" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("121C") = "6" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("121C") = "7" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("121C") = "8" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("121C") = "9" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("121C") = "10" Then
                DataGridView_STP1.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E") '警報2設定値
            DataGridView_STP1.Rows(16).Cells(3).Value = getPVdecimal("1220") '警報2不感帯
            If getPV("1222") = "0" Then '警報2自己保持
                DataGridView_STP1.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1222") = "1" Then
                DataGridView_STP1.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1224") = "0" Then '警報2動作中動作表示
                DataGridView_STP1.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1224") = "1" Then
                DataGridView_STP1.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1226") = "0" Then '警報2動作中動作出力
                DataGridView_STP1.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1226") = "1" Then
                DataGridView_STP1.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1228") = "0" Then '警報2出力
                DataGridView_STP1.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1228") = "1" Then
                DataGridView_STP1.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1228") = "2" Then
                DataGridView_STP1.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1228") = "3" Then
                DataGridView_STP1.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1228") = "4" Then
                DataGridView_STP1.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A") '警報2出力設定値
            DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C") '警報2復帰値
            ' This is the last read: row 23 at address 122E. Nothing after it restores the timer
            ' state.
            DataGridView_STP1.Rows(23).Cells(3).Value = getPVdecimal("122E") '警報2遅延


        Else
            ' This branch only shows the message. Timer_getTemp is not touched here, so polling
            ' continues in whatever state it was in before the click.
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub


End Class
