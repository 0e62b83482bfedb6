' Reads a block of device settings over SerialPort1 when the STP8 read button is clicked, and
' writes each one into column 3 of DataGridView_STP8, one row per register. Addresses run from
' 1900 to 192E in hex steps of two, and row n holds address 1900 + 2n, so 191C lands in row 14
' (0x1C = 28, halved). Numeric settings are shown as getPV or getPVdecimal returns them. Coded
' settings are matched against fixed strings and shown as labelled text. If the port is closed,
' nothing is read and only a message box appears.
Option Strict Off

Imports Microsoft.VisualBasic.FileIO
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each cell is written right after its own read. If a read throws, rows already filled keep
    ''' their new values and later rows keep their old ones, because nothing here catches the
    ''' exception.
    ''' </summary>
    Private Sub Button_read_STP8_Click(sender As Object, e As EventArgs) Handles Button_read_STP8.Click

        If SerialPort1.IsOpen = True Then
            ' Polling is switched off before the first read. This handler never switches it back
            ' on, so periodic temperature reads stay stopped after a click.
            Timer_getTemp.Enabled = False

            ' Row 0 gets address 1900 exactly as getPV returns it, with no decoding.
            DataGridView_STP8.Rows(0).Cells(3).Value = getPV("1900")

            ' 1902 is read once and every branch compares that one reply. An unlisted code leaves
            ' the cell showing whatever it held before.
            Dim mode1902 As String = getPV("1902")
            If mode1902 = "0" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1902 = "1" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1902 = "2" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1902 = "3" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If

            ' Each numeric address uses either getPVdecimal or getPV, and that helper decides how
            ' the reply appears. Keep each address paired with its helper when moving or adding
            ' rows.
            DataGridView_STP8.Rows(2).Cells(3).Value = getPVdecimal("1904")

            DataGridView_STP8.Rows(3).Cells(3).Value = getPV("1906")

            ' Unlike 1902, each ElseIf here issues a fresh getPV("1908") call. A reply of "10"
            ' therefore costs eleven reads before the cell is set, and a value outside 0 to 10
            ' leaves the cell unchanged.
            If getPV("1908") = "0" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1908") = "1" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1908") = "2" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1908") = "3" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1908") = "4" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1908") = "5" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1908") = "6" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1908") = "7" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1908") = "8" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1908") = "9" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1908") = "10" Then
                DataGridView_STP8.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' 190A and 190C fill rows 5 and 6 (0x0A = 10 and 0x0C = 12, halved).
            DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A")

            DataGridView_STP8.Rows(6).Cells(3).Value = getPVdecimal("190C")

            ' 190E, 1910 and 1912 are on/off flags. Only "0" and "1" produce text, and a "1" costs
            ' two reads because the ElseIf reads again.
            If getPV("190E") = "0" Then
                DataGridView_STP8.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("190E") = "1" Then
                DataGridView_STP8.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If

            If getPV("1910") = "0" Then
                DataGridView_STP8.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1910") = "1" Then
                DataGridView_STP8.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If

            If getPV("1912") = "0" Then
                DataGridView_STP8.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1912") = "1" Then
                DataGridView_STP8.Rows(9).Cells(3).Value = "ON：出力する"
            End If

            ' 1914 accepts codes 0 to 4 only. Any other reply leaves row 10 as it was.
            If getPV("1914") = "0" Then
                DataGridView_STP8.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1914") = "1" Then
                DataGridView_STP8.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1914") = "2" Then
                DataGridView_STP8.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1914") = "3" Then
                DataGridView_STP8.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1914") = "4" Then
                DataGridView_STP8.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916")

            DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918")

            DataGridView_STP8.Rows(13).Cells(3).Value = getPVdecimal("191A")

            ' 191C through 1928 repeat the layout of 1908 through 1914 at an offset of 0x14, which
            ' is ten rows further down (row 4 becomes 14, row 10 becomes 20). A change to one
            ' block's labels usually has to be mirrored in the other.
            If getPV("191C") = "0" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("191C") = "1" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("191C") = "2" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("191C") = "3" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("191C") = "4" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("191C") = "5" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("191C") = "6" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("191C") = "7" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("191C") = "8" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("191C") = "9" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("191C") = "10" Then
                DataGridView_STP8.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E")

            DataGridView_STP8.Rows(16).Cells(3).Value = getPVdecimal("1920")

            If getPV("1922") = "0" Then
                DataGridView_STP8.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1922") = "1" Then
                DataGridView_STP8.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If

            If getPV("1924") = "0" Then
                DataGridView_STP8.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1924") = "1" Then
                DataGridView_STP8.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If

            If getPV("1926") = "0" Then
                DataGridView_STP8.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1926") = "1" Then
                DataGridView_STP8.Rows(19).Cells(3).Value = "ON：出力する"
            End If

            If getPV("1928") = "0" Then
                DataGridView_STP8.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1928") = "1" Then
                DataGridView_STP8.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1928") = "2" Then
                DataGridView_STP8.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1928") = "3" Then
                DataGridView_STP8.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1928") = "4" Then
                DataGridView_STP8.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' 192A to 192E fill the last rows, 21 to 23. 192E maps to row 23 (0x2E = 46, halved),
            ' so the grid must already hold at least 24 rows, or the Rows(23) access throws.
            DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A")

            DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C")

            DataGridView_STP8.Rows(23).Cells(3).Value = getPVdecimal("192E")

        Else
            ' This branch only runs when the port is closed. The timer and the grid are both left
            ' exactly as they were.
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

End Class
