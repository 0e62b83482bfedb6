' Refreshes the DataGridView_SET3 grid when Button_read_SET3 is clicked, but only while
' SerialPort1 is open; otherwise it shows a message box and changes nothing else. Timer_getTemp is
' switched off before the reads and is not switched back on here, so it stays stopped after a
' read. Rows 0 to 9 each get a setting in column 3, either a decimal from getPVdecimal or a code
' from getPV turned into a fixed label, plus a display flag in column 5.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    Private Sub Button_read_SET3_Click(sender As Object, e As EventArgs) Handles Button_read_SET3.Click
        If (SerialPort1.IsOpen) Then
            Timer_getTemp.Enabled = False
            Dim rtn As String
            Dim rtn2 As String
            ' Each ElseIf calls getPV("0300") again rather than reusing one result, so a result of
            ' "10" takes eleven calls. If no branch matches, rtn is still Nothing and the
            ' assignment below clears row 0, column 3.
            If (getPV("0300") = "0") Then
                rtn = "0：(警報なし)"
            ElseIf (getPV("0300") = "1") Then
                rtn = "1：(絶対値上限警報)"
            ElseIf (getPV("0300") = "2") Then
                rtn = "2：(絶対値下限警報)"
            ElseIf (getPV("0300") = "3") Then
                rtn = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf (getPV("0300") = "4") Then
                rtn = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf (getPV("0300") = "5") Then
                rtn = "5：(偏差上限警報)"
            ElseIf (getPV("0300") = "6") Then
                rtn = "6：(偏差下限警報)"
            ElseIf (getPV("0300") = "7") Then
                rtn = "7：(偏差上下限警報)"
            ElseIf (getPV("0300") = "8") Then
                rtn = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf (getPV("0300") = "9") Then
                rtn = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf (getPV("0300") = "10") Then
                rtn = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_SET3.Rows(0).Cells(3).Value = rtn

            ' This is the pattern for every display flag in column 5: only "0" or "1" writes a
            ' label, and any other result leaves the cell with its earlier value.
            If (getPV("3302") = "0") Then
                DataGridView_SET3.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3302") = "1") Then
                DataGridView_SET3.Rows(0).Cells(5).Value = "ON：表示"
            End If

            ' The getPVdecimal result goes into the cell unchanged. Column 4 is emptied only for
            ' rows 1 and 7.
            DataGridView_SET3.Rows(1).Cells(3).Value = getPVdecimal("0302")
            DataGridView_SET3.Rows(1).Cells(4).Value = ""
            If (getPV("3304") = "0") Then
                DataGridView_SET3.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3304") = "1") Then
                DataGridView_SET3.Rows(1).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET3.Rows(2).Cells(3).Value = getPVdecimal("0304")
            If (getPV("3306") = "0") Then
                DataGridView_SET3.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3306") = "1") Then
                DataGridView_SET3.Rows(2).Cells(5).Value = "ON：表示"
            End If

            ' Row 3, column 3 is an ON/OFF setting read from "0306". Like the flags, it keeps its
            ' earlier text when the result is neither "0" nor "1".
            If (getPV("0306") = "0") Then
                DataGridView_SET3.Rows(3).Cells(3).Value = "OFF：自己保持なし"
            ElseIf (getPV("0306") = "1") Then
                DataGridView_SET3.Rows(3).Cells(3).Value = "ON：自己保持あり"
            End If
            If (getPV("3308") = "0") Then
                DataGridView_SET3.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3308") = "1") Then
                DataGridView_SET3.Rows(3).Cells(5).Value = "ON：表示"
            End If

            If (getPV("0308") = "0") Then
                DataGridView_SET3.Rows(4).Cells(3).Value = "OFF：警報表示しない"
            ElseIf (getPV("0308") = "1") Then
                DataGridView_SET3.Rows(4).Cells(3).Value = "ON：警報表示する"
            End If

            If (getPV("330A") = "0") Then
                DataGridView_SET3.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("330A") = "1") Then
                DataGridView_SET3.Rows(4).Cells(5).Value = "ON：表示"
            End If

            If (getPV("030A") = "0") Then
                DataGridView_SET3.Rows(5).Cells(3).Value = "OFF：出力しない"
            ElseIf (getPV("030A") = "1") Then
                DataGridView_SET3.Rows(5).Cells(3).Value = "ON：出力する"
            End If

            If (getPV("330C") = "0") Then
                DataGridView_SET3.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("330C") = "1") Then
                DataGridView_SET3.Rows(5).Cells(5).Value = "ON：表示"
            End If

            ' This works like the rtn chain above, but with five codes, 0 to 4. Any other result
            ' leaves rtn2 as Nothing, which blanks row 6, column 3.
            If (getPV("030C") = "0") Then
                rtn2 = "0：(出力なし)"
            ElseIf (getPV("030C") = "1") Then
                rtn2 = "1：(絶対値出力)"
            ElseIf (getPV("030C") = "2") Then
                rtn2 = "2：(待機シーケンス付き絶対値出力)"
            ElseIf (getPV("030C") = "3") Then
                rtn2 = "3：(偏差出力)"
            ElseIf (getPV("030C") = "4") Then
                rtn2 = "4：(待機シーケンス付き偏差出力)"
            End If

            DataGridView_SET3.Rows(6).Cells(3).Value = rtn2
            If (getPV("330E") = "0") Then
                DataGridView_SET3.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("330E") = "1") Then
                DataGridView_SET3.Rows(6).Cells(5).Value = "ON：表示"
            End If

            ' Row 7 repeats the row 1 layout: a decimal in column 3, an emptied column 4, and a
            ' flag from "3310".
            DataGridView_SET3.Rows(7).Cells(3).Value = getPVdecimal("030E")
            DataGridView_SET3.Rows(7).Cells(4).Value = ""
            If (getPV("3310") = "0") Then
                DataGridView_SET3.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3310") = "1") Then
                DataGridView_SET3.Rows(7).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET3.Rows(8).Cells(3).Value = getPVdecimal("0310")
            If (getPV("3312") = "0") Then
                DataGridView_SET3.Rows(8).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3312") = "1") Then
                DataGridView_SET3.Rows(8).Cells(5).Value = "ON：表示"
            End If
            ' Row 9 is the last row filled. Rows 8 and 9 write only columns 3 and 5, so column 4
            ' keeps whatever it held.
            DataGridView_SET3.Rows(9).Cells(3).Value = getPVdecimal("0312")
            If (getPV("3314") = "0") Then
                DataGridView_SET3.Rows(9).Cells(5).Value = "OFF：非表示"
            ElseIf (getPV("3314") = "1") Then
                DataGridView_SET3.Rows(9).Cells(5).Value = "ON：表示"
            End If
        Else
            ' This is reached only when the port is closed. No reads are made, and both the grid
            ' and Timer_getTemp stay as they were.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
End Class
