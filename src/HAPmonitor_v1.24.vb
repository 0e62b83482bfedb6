' Reads a block of controller settings over the serial link when a button is pressed and shows
' them, one setting per row, in column 3 of the DataGridView_STP5 grid. Each row's code string
' steps by two from "1600", so row n uses 0x1600 + 2n: row 5 gives "160A" and row 23 gives "162E".
' Numeric settings go through getPVdecimal. The rest go through getPV, and their replies are
' matched against fixed code lists and replaced by a Japanese label. Rows 14–23 repeat the layout
' of rows 4–13, with codes 0x14 higher.
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.VisualBasic.FileIO
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler needs at least 24 rows and four columns here, because it addresses rows 0 to 23
    ''' and column index 3 directly, and the DataGridView indexers throw on a missing row or cell.
    ''' </summary>
    Friend WithEvents DataGridView_STP5 As System.Windows.Forms.DataGridView

#Region " 例外の可能性があるもの "
    ''' <summary>
    ''' Every getPV and getPVdecimal call returns its value directly inside this click handler, so
    ''' the form stays busy until all 24 rows are filled.
    ''' </summary>
    Private Sub Button_read_STP5_Click(sender As Object, e As EventArgs) Handles Button_read_STP5.Click
        ' With the port closed nothing is read, the timer is left as it is, and the grid keeps its
        ' earlier contents.
        If SerialPort1.IsOpen = True Then

            ' The timer is disabled before the first read, so it raises no more Tick events.
            ' Nothing in this handler enables it again, so it stays off after the grid is filled.
            Timer_getTemp.Enabled = False
            ' Row 0 shows the reply to "1600" exactly as returned, with no translation.
            DataGridView_STP5.Rows(0).Cells(3).Value = getPV("1600")
            ' The mode is read once and every test compares that one reply. Matching is by exact
            ' string, so a value outside the listed codes, or one with padding, leaves the cell
            ' with whatever it showed before.
            Dim mode1602 As String = getPV("1602")
            If mode1602 = "0" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1602 = "1" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1602 = "2" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1602 = "3" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' Row 2 ("1604" = 0x1600 + 2·2) is the first setting passed through getPVdecimal
            ' rather than shown raw.
            DataGridView_STP5.Rows(2).Cells(3).Value = getPVdecimal("1604")
            DataGridView_STP5.Rows(3).Cells(3).Value = getPV("1606")
            ' Unlike the mode above, each branch here calls getPV("1608") again. A reply of "10"
            ' is matched only on the eleventh call, and an unlisted reply takes eleven calls and
            ' leaves row 4 unchanged.
            If getPV("1608") = "0" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1608") = "1" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1608") = "2" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1608") = "3" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1608") = "4" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1608") = "5" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1608") = "6" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1608") = "7" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1608") = "8" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1608") = "9" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1608") = "10" Then
                DataGridView_STP5.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' Rows 5 and 6 are the two numeric settings that follow the alarm type of the first
            ' block.
            DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A")
            DataGridView_STP5.Rows(6).Cells(3).Value = getPVdecimal("160C")
            ' Rows 7 to 9 are on/off flags: "0" and "1" map to OFF and ON labels, and any other
            ' reply leaves the row as it was after two reads.
            If getPV("160E") = "0" Then
                DataGridView_STP5.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("160E") = "1" Then
                DataGridView_STP5.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1610") = "0" Then
                DataGridView_STP5.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1610") = "1" Then
                DataGridView_STP5.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1612") = "0" Then
                DataGridView_STP5.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1612") = "1" Then
                DataGridView_STP5.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            ' Row 10 accepts codes 0 to 4, and row 20 uses the same five labels under "1628",
            ' which is "1614" plus 0x14.
            If getPV("1614") = "0" Then
                DataGridView_STP5.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1614") = "1" Then
                DataGridView_STP5.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1614") = "2" Then
                DataGridView_STP5.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1614") = "3" Then
                DataGridView_STP5.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1614") = "4" Then
                DataGridView_STP5.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' Rows 11 to 13 close the first block with three numeric settings before the second
            ' block starts at "161C".
            DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616")
            DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618")
            DataGridView_STP5.Rows(13).Cells(3).Value = getPVdecimal("161A")
            ' "161C" is "1608" plus 0x14 and uses the same eleven alarm-type labels, so rows 4 and
            ' 14 show matching text only while both lists are edited together.
            If getPV("161C") = "0" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("161C") = "1" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("161C") = "2" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("161C") = "3" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("161C") = "4" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("161C") = "5" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("161C") = "6" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("161C") = "7" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("161C") = "8" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("161C") = "9" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("161C") = "10" Then
                DataGridView_STP5.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' Rows 15 and 16 mirror rows 5 and 6, ten rows further down and 0x14 higher in code.
            DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E")
            DataGridView_STP5.Rows(16).Cells(3).Value = getPVdecimal("1620")
            ' Rows 17 to 19 mirror the on/off flags of rows 7 to 9, with the same repeated read in
            ' each ElseIf.
            If getPV("1622") = "0" Then
                DataGridView_STP5.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1622") = "1" Then
                DataGridView_STP5.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1624") = "0" Then
                DataGridView_STP5.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1624") = "1" Then
                DataGridView_STP5.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1626") = "0" Then
                DataGridView_STP5.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1626") = "1" Then
                DataGridView_STP5.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1628") = "0" Then
                DataGridView_STP5.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1628") = "1" Then
                DataGridView_STP5.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1628") = "2" Then
                DataGridView_STP5.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1628") = "3" Then
                DataGridView_STP5.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1628") = "4" Then
                DataGridView_STP5.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' Rows 21 to 23 end the table at "162E", the 24th code in the two-step sequence from
            ' "1600".
            DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A")
            DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C")
            DataGridView_STP5.Rows(23).Cells(3).Value = getPVdecimal("162E")
        Else
            ' Shown only when SerialPort1 is not open, and no read is attempted.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
#End Region
End Class
