' Handles a button click that reads a run of controller registers, from "1500" to "152E", and
' writes each result into column 3 of DataGridView_STP4, one register per row from 0 to 23. It
' fills the rows with getPV and getPVdecimal, which are called but not shown here. Numeric
' registers are written as they come back. Coded registers are matched against fixed strings and
' shown with a Japanese label for the mode, alarm type, flag or output type. The reads only happen
' when SerialPort1 is open, and the polling timer is switched off before they start.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only column 3 is written here, so rows 0 to 23 must already exist; the DataGridView indexer
    ''' throws for a row that is out of range.
    ''' </summary>
    Friend WithEvents DataGridView_STP4 As DataGridView

    Private Sub Button_read_STP4_Click(sender As Object, e As EventArgs) Handles Button_read_STP4.Click
        ' When the port is closed, a message box is shown and no register is read or changed.
        If SerialPort1.IsOpen() Then
            ' The timer stays off after this handler returns, because nothing in this method turns
            ' it back on.
            Timer_getTemp.Enabled = False
            ' The row index equals the hex offset from 1500 divided by two. For example, 151C is
            ' 0x1C = 28 past 1500, and 28 / 2 = 14, so it goes to row 14.
            DataGridView_STP4.Item(3, 0).Value = getPV("1500")
            ' The register is read once and every test compares that one reply. Matching is exact
            ' string equality. A value outside the listed codes leaves the cell holding whatever
            ' it showed before.
            Dim mode1502 As String = getPV("1502")
            If mode1502 = "0" Then
                DataGridView_STP4.Item(3, 1).Value = "0：熱風運転"
            ElseIf mode1502 = "1" Then
                DataGridView_STP4.Item(3, 1).Value = "1：送風運転"
            ElseIf mode1502 = "2" Then
                DataGridView_STP4.Item(3, 1).Value = "2：停止"
            ElseIf mode1502 = "3" Then
                DataGridView_STP4.Item(3, 1).Value = "3：プログラム終了"
            End If
            ' getPVdecimal is used for the numeric registers, and getPV for the raw code strings
            ' that the If chains compare.
            DataGridView_STP4.Item(3, 2).Value = getPVdecimal("1504")
            DataGridView_STP4.Item(3, 3).Value = getPV("1506")
            ' Each test in this chain calls getPV("1508") again. A reply of "10" is matched only
            ' on the eleventh call, and each test may see a different reply. Matching is exact
            ' string equality, so "01" matches nothing and the cell keeps its old value.
            If getPV("1508") = "0" Then
                DataGridView_STP4.Item(3, 4).Value = "0：(警報なし)"
            ElseIf getPV("1508") = "1" Then
                DataGridView_STP4.Item(3, 4).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1508") = "2" Then
                DataGridView_STP4.Item(3, 4).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1508") = "3" Then
                DataGridView_STP4.Item(3, 4).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1508") = "4" Then
                DataGridView_STP4.Item(3, 4).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1508") = "5" Then
                DataGridView_STP4.Item(3, 4).Value = "5：(偏差上限警報)"
            ElseIf getPV("1508") = "6" Then
                DataGridView_STP4.Item(3, 4).Value = "6：(偏差下限警報)"
            ElseIf getPV("1508") = "7" Then
                DataGridView_STP4.Item(3, 4).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1508") = "8" Then
                DataGridView_STP4.Item(3, 4).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1508") = "9" Then
                DataGridView_STP4.Item(3, 4).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1508") = "10" Then
                DataGridView_STP4.Item(3, 4).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' Rows 5 and 6 are numeric. Rows 7 to 9 are 0/1 flags, row 10 is an output-type code
            ' from 0 to 4, and rows 11 to 13 are numeric again.
            DataGridView_STP4.Item(3, 5).Value = getPVdecimal("150A")
            DataGridView_STP4.Item(3, 6).Value = getPVdecimal("150C")
            ' Two-state flags only match "0" or "1". Any other reply leaves the cell unchanged.
            If getPV("150E") = "0" Then
                DataGridView_STP4.Item(3, 7).Value = "OFF：自己保持なし"
            ElseIf getPV("150E") = "1" Then
                DataGridView_STP4.Item(3, 7).Value = "ON：自己保持あり"
            End If
            If getPV("1510") = "0" Then
                DataGridView_STP4.Item(3, 8).Value = "OFF：警報表示しない"
            ElseIf getPV("1510") = "1" Then
                DataGridView_STP4.Item(3, 8).Value = "ON：警報表示する"
            End If
            If getPV("1512") = "0" Then
                DataGridView_STP4.Item(3, 9).Value = "OFF：出力しない"
            ElseIf getPV("1512") = "1" Then
                DataGridView_STP4.Item(3, 9).Value = "ON：出力する"
            End If
            ' Output type repeats getPV for each test in the same way as the alarm chain, which
            ' takes up to five calls.
            If getPV("1514") = "0" Then
                DataGridView_STP4.Item(3, 10).Value = "0：(出力なし)"
            ElseIf getPV("1514") = "1" Then
                DataGridView_STP4.Item(3, 10).Value = "1：(絶対値出力)"
            ElseIf getPV("1514") = "2" Then
                DataGridView_STP4.Item(3, 10).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1514") = "3" Then
                DataGridView_STP4.Item(3, 10).Value = "3：(偏差出力)"
            ElseIf getPV("1514") = "4" Then
                DataGridView_STP4.Item(3, 10).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP4.Item(3, 11).Value = getPVdecimal("1516")
            DataGridView_STP4.Item(3, 12).Value = getPVdecimal("1518")
            DataGridView_STP4.Item(3, 13).Value = getPVdecimal("151A")
            ' Rows 14 to 23 repeat the layout of rows 4 to 13. The addresses are shifted by 0x14,
            ' and 1508 + 0x14 = 151C, so each field keeps the same kind of label.
            If getPV("151C") = "0" Then
                DataGridView_STP4.Item(3, 14).Value = "0：(警報なし)"
            ElseIf getPV("151C") = "1" Then
                DataGridView_STP4.Item(3, 14).Value = "1：(絶対値上限警報)"
            ElseIf getPV("151C") = "2" Then
                DataGridView_STP4.Item(3, 14).Value = "2：(絶対値下限警報)"
            ElseIf getPV("151C") = "3" Then
                DataGridView_STP4.Item(3, 14).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("151C") = "4" Then
                DataGridView_STP4.Item(3, 14).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("151C") = "5" Then
                DataGridView_STP4.Item(3, 14).Value = "5：(偏差上限警報)"
            ElseIf getPV("151C") = "6" Then
                DataGridView_STP4.Item(3, 14).Value = "6：(偏差下限警報)"
            ElseIf getPV("151C") = "7" Then
                DataGridView_STP4.Item(3, 14).Value = "7：(偏差上下限警報)"
            ElseIf getPV("151C") = "8" Then
                DataGridView_STP4.Item(3, 14).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("151C") = "9" Then
                DataGridView_STP4.Item(3, 14).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("151C") = "10" Then
                DataGridView_STP4.Item(3, 14).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP4.Item(3, 15).Value = getPVdecimal("151E")
            DataGridView_STP4.Item(3, 16).Value = getPVdecimal("1520")
            If getPV("1522") = "0" Then
                DataGridView_STP4.Item(3, 17).Value = "OFF：自己保持なし"
            ElseIf getPV("1522") = "1" Then
                DataGridView_STP4.Item(3, 17).Value = "ON：自己保持あり"
            End If
            If getPV("1524") = "0" Then
                DataGridView_STP4.Item(3, 18).Value = "OFF：警報表示しない"
            ElseIf getPV("1524") = "1" Then
                DataGridView_STP4.Item(3, 18).Value = "ON：警報表示する"
            End If
            If getPV("1526") = "0" Then
                DataGridView_STP4.Item(3, 19).Value = "OFF：出力しない"
            ElseIf getPV("1526") = "1" Then
                DataGridView_STP4.Item(3, 19).Value = "ON：出力する"
            End If
            If getPV("1528") = "0" Then
                DataGridView_STP4.Item(3, 20).Value = "0：(出力なし)"
            ElseIf getPV("1528") = "1" Then
                DataGridView_STP4.Item(3, 20).Value = "1：(絶対値出力)"
            ElseIf getPV("1528") = "2" Then
                DataGridView_STP4.Item(3, 20).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1528") = "3" Then
                DataGridView_STP4.Item(3, 20).Value = "3：(偏差出力)"
            ElseIf getPV("1528") = "4" Then
                DataGridView_STP4.Item(3, 20).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP4.Item(3, 21).Value = getPVdecimal("152A")
            DataGridView_STP4.Item(3, 22).Value = getPVdecimal("152C")
            ' Row 23 (152E) is the last register read, which ends the 1500–152E range.
            DataGridView_STP4.Item(3, 23).Value = getPVdecimal("152E")
        Else
            ' This branch is only taken when SerialPort1 is not open, and the timer is left as it
            ' was.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
