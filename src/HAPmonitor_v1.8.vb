' Reads the second block of settings through getPV and getPVdecimal and fills DataGridView_SET2
' when Button_read_SET2 is clicked. Each of rows 0 to 9 gets a setting value in column 3 and a
' matching display flag in column 5. Coded replies become labelled text, and numeric settings are
' written as returned by getPVdecimal. Nothing is read while SerialPort1 is closed; a message box
' appears instead.
Imports System.IO.Ports

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    Private Sub Button_read_SET2_Click(sender As Object, e As EventArgs) Handles Button_read_SET2.Click
        ' Both strings start as Nothing. A code outside the listed cases leaves them Nothing, and
        ' the cell that receives them is then cleared.
        Dim str, str2 As String
        If SerialPort1.IsOpen Then

            ' The timer is switched off before any read and is not switched back on anywhere in
            ' this handler.
            Timer_getTemp.Enabled = False
            '-----セット2-----

            '警報種類  DataGridView_SET2(3,0)
            If getPV("0200") = "0" Then
                ' Every ElseIf calls getPV("0200") again rather than reusing one reply. A reply of
                ' "10" is reached only after eleven calls, and each comparison tests the reply of
                ' its own call.
                str = "0：(警報なし)"
            ElseIf getPV("0200") = "1" Then
                str = "1：(絶対値上限警報)"
            ElseIf getPV("0200") = "2" Then
                str = "2：(絶対値下限警報)"
            ElseIf getPV("0200") = "3" Then
                str = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("0200") = "4" Then
                str = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("0200") = "5" Then
                str = "5：(偏差上限警報)"
            ElseIf getPV("0200") = "6" Then
                str = "6：(偏差下限警報)"
            ElseIf getPV("0200") = "7" Then
                str = "7：(偏差上下限警報)"
            ElseIf getPV("0200") = "8" Then
                str = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("0200") = "9" Then
                str = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("0200") = "10" Then
                str = "10：(待機シーケンス付き偏差上下限警報)"

            End If
            ' The cell gets Nothing when none of "0" to "10" matched, so an unexpected code
            ' empties the cell.
            DataGridView_SET2.Rows(0).Cells(3).Value = str


            'DataGridView_SET2(5,0)  警報動作表示
            If getPV("3202") = "0" Then 'OFF
                ' Display-flag cells are written only for "0" or "1". Any other reply leaves
                ' whatever the cell showed before.
                DataGridView_SET2.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3202") = "1" Then 'ON
                DataGridView_SET2.Rows(0).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,1)  警報値 1
            DataGridView_SET2.Rows(1).Cells(3).Value = getPVdecimal("0202")

            'DataGridView_SET2(5,1)  警報動作表示
            If getPV("3204") = "0" Then 'OFF
                ' The addresses advance in steps of two per row. Row n reads 0200 plus 2n in hex
                ' for column 3 and 3202 plus 2n for column 5. For example, row 4 uses 0208 and
                ' 320A.
                DataGridView_SET2.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3204") = "1" Then 'ON
                DataGridView_SET2.Rows(1).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,2)  警報値 2
            DataGridView_SET2.Rows(2).Cells(3).Value = getPVdecimal("0204")

            'DataGridView_SET2(5,2)  警報動作表示
            If getPV("3206") = "0" Then 'OFF
                DataGridView_SET2.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3206") = "1" Then 'ON
                DataGridView_SET2.Rows(2).Cells(5).Value = "ON：表示"
            End If


            'DataGridView_SET2(3,3)  自己保持
            If getPV("0206") = "0" Then
                ' Like the flag cells, this binary setting updates only on "0" or "1". Otherwise
                ' row 3 keeps its old text.
                DataGridView_SET2.Rows(3).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("0206") = "1" Then
                DataGridView_SET2.Rows(3).Cells(3).Value = "ON：自己保持あり"
            End If
            'DataGridView_SET2(5,3)  自己保持動作表示
            If getPV("3208") = "0" Then 'OFF
                DataGridView_SET2.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3208") = "1" Then 'ON
                DataGridView_SET2.Rows(3).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,4)  温調値表示モード
            If getPV("0208") = "0" Then
                DataGridView_SET2.Rows(4).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("0208") = "1" Then
                DataGridView_SET2.Rows(4).Cells(3).Value = "ON：警報表示する"
            End If
            'DataGridView_SET2(5,4)  温調値表示モード動作表示
            If getPV("320A") = "0" Then 'OFF
                DataGridView_SET2.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("320A") = "1" Then 'ON
                DataGridView_SET2.Rows(4).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,5)  AL出力
            If getPV("020A") = "0" Then
                DataGridView_SET2.Rows(5).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("020A") = "1" Then
                DataGridView_SET2.Rows(5).Cells(3).Value = "ON：出力する"
            End If
            'DataGridView_SET2(5,5)  AL出力動作表示
            If getPV("320C") = "0" Then 'OFF
                DataGridView_SET2.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("320C") = "1" Then 'ON
                DataGridView_SET2.Rows(5).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,6)  AL動作モード
            If getPV("020C") = "0" Then
                str2 = "0：(出力なし)"
            ElseIf getPV("020C") = "1" Then
                str2 = "1：(絶対値出力)"
            ElseIf getPV("020C") = "2" Then
                str2 = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("020C") = "3" Then
                str2 = "3：(偏差出力)"
            ElseIf getPV("020C") = "4" Then
                str2 = "4：(待機シーケンス付き偏差出力)"
            End If
            ' Only codes "0" to "4" are mapped here. Any other reply leaves str2 as Nothing and
            ' clears row 6 column 3.
            DataGridView_SET2.Rows(6).Cells(3).Value = str2

            'DataGridView_SET2(5,6)  AL動作モード
            If getPV("320E") = "0" Then 'OFF
                DataGridView_SET2.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("320E") = "1" Then 'ON
                DataGridView_SET2.Rows(6).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,7)  AL出力値 1
            DataGridView_SET2.Rows(7).Cells(3).Value = getPVdecimal("020E")

            'DataGridView_SET2(5,7)  AL出力値 1動作表示
            If getPV("3210") = "0" Then 'OFF
                DataGridView_SET2.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3210") = "1" Then 'ON
                DataGridView_SET2.Rows(7).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,8)  AL出力値 2
            DataGridView_SET2.Rows(8).Cells(3).Value = getPVdecimal("0210")

            'DataGridView_SET2(5,8)  AL出力値 2動作表示
            If getPV("3212") = "0" Then 'OFF
                DataGridView_SET2.Rows(8).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3212") = "1" Then 'ON
                DataGridView_SET2.Rows(8).Cells(5).Value = "ON：表示"
            End If

            'DataGridView_SET2(3,9)  待機シーケンス
            DataGridView_SET2.Rows(9).Cells(3).Value = getPVdecimal("0212")

            'DataGridView_SET2(5,9)  待機シーケンス
            If getPV("3214") = "0" Then 'OFF
                ' Row 9 is the last pair, reading 0212 and 3214, which completes the ten-row
                ' pattern.
                DataGridView_SET2.Rows(9).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3214") = "1" Then 'ON
                DataGridView_SET2.Rows(9).Cells(5).Value = "ON：表示"
            End If
        Else
            ' This branch touches neither the grid nor Timer_getTemp, so both keep their current
            ' state.
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub
End Class
