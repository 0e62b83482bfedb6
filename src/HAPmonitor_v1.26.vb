' Fills the value column of the DataGridView_STP6 grid with readings from the device on
' SerialPort1 when the read button is clicked. The handler stops Timer_getTemp and then walks 24
' rows in order. Each row is tied to a fixed four-character hex key that is passed to getPV or
' getPVdecimal. Numeric rows show the returned value as it is, while coded rows compare the reply
' with fixed strings and show a Japanese label in its place. When the port is closed, nothing is
' read and a message box reports that the USB port is not connected.
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting


Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler reads this grid by index, so rows 0 through 23 and column 3 must exist; with
    ''' fewer, it throws partway through and leaves the earlier rows already updated.
    ''' </summary>
    Friend WithEvents DataGridView_STP6 As DataGridView

    ''' <summary>
    ''' The reads run one after another inside the click handler, so the form does not respond until
    ''' the last key has returned.
    ''' </summary>
    Private Sub Button_read_STP6_Click(sender As Object, e As EventArgs) Handles Button_read_STP6.Click
        If SerialPort1.IsOpen Then
            ' Timer_getTemp is switched off before the first read, and this handler does not
            ' switch it back on, so it stays stopped after the grid is filled.
            Timer_getTemp.Enabled = False

            'rev03:get PV
            DataGridView_STP6.Rows(0).Cells(3).Value = getPV("1700")

            ' The mode is read once and every test compares that one reply. A code outside the
            ' listed strings matches no branch and leaves the cell's earlier text in place.
            ' Matching is plain string equality, so "01" would not match "1".
            Dim mode1702 As String = getPV("1702")
            If mode1702 = "0" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1702 = "1" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1702 = "2" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1702 = "3" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If

            ' getPVdecimal fills the rows shown as numbers; rows 0 and 3 take the getPV reply
            ' directly with no label mapping.
            DataGridView_STP6.Rows(2).Cells(3).Value = getPVdecimal("1704")
            DataGridView_STP6.Rows(3).Cells(3).Value = getPV("1706")

            ' Unlike key 1702, each branch here calls getPV("1708") again, so a reply of "10", or
            ' a reply matching nothing, takes eleven calls before the chain ends.
            If getPV("1708") = "0" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1708") = "1" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1708") = "2" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1708") = "3" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1708") = "4" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1708") = "5" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1708") = "6" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1708") = "7" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1708") = "8" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1708") = "9" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1708") = "10" Then
                DataGridView_STP6.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            ' Rows 4 to 13 and rows 14 to 23 share one layout of codes and labels; each key in the
            ' second block is the matching first-block key plus hex 14, e.g. 1708 becomes 171C,
            ' and within a block the key rises by 2 per row.
            DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A")
            DataGridView_STP6.Rows(6).Cells(3).Value = getPVdecimal("170C")

            ' Two-state keys map "0" to OFF and "1" to ON; a reply of "0" needs one getPV call and
            ' any other reply needs two.
            If getPV("170E") = "0" Then
                DataGridView_STP6.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("170E") = "1" Then
                DataGridView_STP6.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If

            If getPV("1710") = "0" Then
                DataGridView_STP6.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1710") = "1" Then
                DataGridView_STP6.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If

            If getPV("1712") = "0" Then
                DataGridView_STP6.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1712") = "1" Then
                DataGridView_STP6.Rows(9).Cells(3).Value = "ON：出力する"
            End If

            ' This output-type table stops at code 4, so it has fewer labels than the alarm table
            ' for row 4.
            If getPV("1714") = "0" Then
                DataGridView_STP6.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1714") = "1" Then
                DataGridView_STP6.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1714") = "2" Then
                DataGridView_STP6.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1714") = "3" Then
                DataGridView_STP6.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1714") = "4" Then
                DataGridView_STP6.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716")
            DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718")
            DataGridView_STP6.Rows(13).Cells(3).Value = getPVdecimal("171A")

            ' The same alarm-code table as row 4, read from key 171C for the second block.
            If getPV("171C") = "0" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("171C") = "1" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("171C") = "2" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("171C") = "3" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("171C") = "4" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("171C") = "5" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("171C") = "6" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("171C") = "7" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("171C") = "8" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("171C") = "9" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("171C") = "10" Then
                DataGridView_STP6.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If

            DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E")
            DataGridView_STP6.Rows(16).Cells(3).Value = getPVdecimal("1720")

            ' This and the next three coded rows mirror rows 7 to 10, with keys shifted by hex 14.
            If getPV("1722") = "0" Then
                DataGridView_STP6.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1722") = "1" Then
                DataGridView_STP6.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If

            If getPV("1724") = "0" Then
                DataGridView_STP6.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1724") = "1" Then
                DataGridView_STP6.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If

            If getPV("1726") = "0" Then
                DataGridView_STP6.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1726") = "1" Then
                DataGridView_STP6.Rows(19).Cells(3).Value = "ON：出力する"
            End If

            If getPV("1728") = "0" Then
                DataGridView_STP6.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1728") = "1" Then
                DataGridView_STP6.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1728") = "2" Then
                DataGridView_STP6.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1728") = "3" Then
                DataGridView_STP6.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1728") = "4" Then
                DataGridView_STP6.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If

            ' The last three numeric rows, 21 to 23, mirror rows 11 to 13 of the first block.
            DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A")
            DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C")
            DataGridView_STP6.Rows(23).Cells(3).Value = getPVdecimal("172E")

        Else
            ' When the port is closed, no cell changes and Timer_getTemp keeps its current state;
            ' the message says the USB communication port is not connected.
            MsgBox("USB通信ポート接続されていません。")

        End If
    End Sub

End Class
