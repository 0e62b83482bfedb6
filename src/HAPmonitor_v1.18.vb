' Fills a parameter table on the form from a device reached through SerialPort1 when a button is
' clicked. The click handler checks that the port is open, stops the temperature timer, then reads
' 24 parameters through getPV and getPVdecimal in row order and writes each reply into column 3 of
' the matching grid row. Coded replies are turned into labelled text by If/ElseIf chains, and
' numeric replies are written as returned. Everything runs inside the Click event on the UI
' thread.
Option Explicit On
Option Strict On
Imports System.IO.Ports
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid whose column 3 receives the read values; rows 0 to 23 must already exist, or the
    ''' Rows(n) indexing throws.
    ''' </summary>
    Friend WithEvents DataGridView_STP2 As DataGridView

    '-------- ﾃﾞｰﾀ受信情報取得 (COMﾎﾟｰﾄ開通中)
    Private Sub Button_read_STP2_Click(sender As Object, e As EventArgs) Handles Button_read_STP2.Click
        ' When the port is closed, nothing is read and the grid keeps its old contents; only the
        ' message box in the Else branch appears.
        If SerialPort1.IsOpen = True Then
            '---------- タイマ停止
            Timer_getTemp.Enabled = False
            ' Each row's address is 1300 hex plus twice the row index, so row 0 reads 1300, row 5
            ' reads 130A (1300 + 0A) and row 23 reads 132E (1300 + 2E).
            DataGridView_STP2.Rows(0).Cells(3).Value = getPV("1300")
            ' 1302 is read once and every test compares that one reply. A reply matching no
            ' branch leaves the cell holding its previous text.
            Dim mode1302 As String = getPV("1302")
            If mode1302 = "0" Then : DataGridView_STP2.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1302 = "1" Then : DataGridView_STP2.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1302 = "2" Then : DataGridView_STP2.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1302 = "3" Then : DataGridView_STP2.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' Rows holding plain numbers go through getPVdecimal, while rows whose replies are
            ' matched against code strings go through getPV.
            DataGridView_STP2.Rows(2).Cells(3).Value = getPVdecimal("1304")
            DataGridView_STP2.Rows(3).Cells(3).Value = getPV("1306")
            ' Unlike 1302, each ElseIf calls getPV again, so a device that answers "10" is queried
            ' eleven times, and a reply outside "0" to "10" leaves the cell unchanged.
            If getPV("1308") = "0" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1308") = "1" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1308") = "2" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1308") = "3" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1308") = "4" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1308") = "5" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1308") = "6" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1308") = "7" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1308") = "8" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1308") = "9" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1308") = "10" Then : DataGridView_STP2.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' Rows 5 and 6 are the two numeric values that follow the alarm type in row 4; rows 15
            ' and 16 repeat this layout for the second block.
            DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A")
            DataGridView_STP2.Rows(6).Cells(3).Value = getPVdecimal("130C")
            ' The two-state rows (7 to 9 and 17 to 19) accept only "0" or "1"; any other reply
            ' keeps the previous cell text.
            If getPV("130E") = "0" Then : DataGridView_STP2.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("130E") = "1" Then : DataGridView_STP2.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1310") = "0" Then : DataGridView_STP2.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1310") = "1" Then : DataGridView_STP2.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1312") = "0" Then : DataGridView_STP2.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1312") = "1" Then : DataGridView_STP2.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            ' The output type offers five codes, 0 to 4. The same chain appears for 1328 in row
            ' 20.
            If getPV("1314") = "0" Then : DataGridView_STP2.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1314") = "1" Then : DataGridView_STP2.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1314") = "2" Then : DataGridView_STP2.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1314") = "3" Then : DataGridView_STP2.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1314") = "4" Then : DataGridView_STP2.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' Rows 11 to 13 close the first seven-row block (rows 4 to 10) with three numeric
            ' values; rows 21 to 23 do the same for the second block.
            DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316")
            DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318")
            DataGridView_STP2.Rows(13).Cells(3).Value = getPVdecimal("131A")
            ' This chain and the ones down to row 20 use the same labels as rows 4 to 10, one
            ' address block higher (131C against 1308, a difference of 14 hex, which is 7 rows of
            ' 2).
            If getPV("131C") = "0" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("131C") = "1" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("131C") = "2" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("131C") = "3" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("131C") = "4" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("131C") = "5" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("131C") = "6" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("131C") = "7" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("131C") = "8" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("131C") = "9" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("131C") = "10" Then : DataGridView_STP2.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E")
            DataGridView_STP2.Rows(16).Cells(3).Value = getPVdecimal("1320")
            If getPV("1322") = "0" Then : DataGridView_STP2.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1322") = "1" Then : DataGridView_STP2.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1324") = "0" Then : DataGridView_STP2.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1324") = "1" Then : DataGridView_STP2.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1326") = "0" Then : DataGridView_STP2.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1326") = "1" Then : DataGridView_STP2.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1328") = "0" Then : DataGridView_STP2.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1328") = "1" Then : DataGridView_STP2.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1328") = "2" Then : DataGridView_STP2.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1328") = "3" Then : DataGridView_STP2.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1328") = "4" Then : DataGridView_STP2.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A")
            DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C")
            ' Row 23 is the last read, at address 132E, and the handler ends here with the timer
            ' still disabled.
            DataGridView_STP2.Rows(23).Cells(3).Value = getPVdecimal("132E")
        Else
            ' The grid is left untouched on this path.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub


End Class
