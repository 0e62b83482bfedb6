' Reads a temperature controller's operation settings over an open serial port and shows them in
' column 3 of the DataGridView_STP7 grid, with one register per row. The click handler walks
' addresses 1800 to 182E in steps of 2 and writes address n into row (n − 1800 hex) / 2, so 181C
' (0x1C = 28) lands in row 14. Values come from getPV or getPVdecimal. Coded settings are turned
' into labelled text, and other values are stored as returned. The grid must already hold at least
' 24 rows, because row 23 is indexed directly.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

#Region "Form-Code"

    'データグリッドビュー作成
    Friend WithEvents DataGridView_STP7 As DataGridView

#End Region

#Region "Work-Code"
    'STP型温度調節計動作設定取得ボタン
    Private Sub Button_read_STP7_Click(sender As Object, e As EventArgs) Handles Button_read_STP7.Click
        ' Every read happens only inside this branch. With the port closed nothing is queried, and
        ' the grid keeps its current contents.
        If (SerialPort1.IsOpen() = True) Then
            ' Timer_getTemp is switched off before the first read, and this handler never switches
            ' it back on, so it stays off after the settings are loaded.
            Timer_getTemp.Enabled = False

            '0:0=2,0000:長さ1
            DataGridView_STP7.Rows(0).Cells(3).Value = getPV("1800")
            '0:2=2,0000:長さ1
            Dim mode1802 As String = getPV("1802")
            If (mode1802 = "0") Then
                ' 1802 is read once, and every test in this chain compares that same reply. A reply
                ' outside 0 to 3 matches nothing and leaves row 1 with its previous value.
                DataGridView_STP7.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf (mode1802 = "1") Then
                ' The labels here and in rows 4, 10, 14 and 20 keep the raw code in front of the
                ' colon, so the cell shows both the number read and its meaning.
                DataGridView_STP7.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf (mode1802 = "2") Then
                DataGridView_STP7.Rows(1).Cells(3).Value = "2：停止"
            ElseIf (mode1802 = "3") Then
                DataGridView_STP7.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            '0:4=2,0000:長さ2
            DataGridView_STP7.Rows(2).Cells(3).Value = getPVdecimal("1804")
            '0:6=2,0000:長さ2
            DataGridView_STP7.Rows(3).Cells(3).Value = getPV("1806")
            '0:8=2,0000:長さ3
            If (getPV("1808") = "0") Then
                ' Unlike the 1802 chain, each condition here calls getPV("1808") again, so a reply
                ' of "10" is reached only after eleven reads of the same address, and each test
                ' compares a fresh reply. A value outside 0 to 10 leaves row 4 unchanged.
                DataGridView_STP7.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf (getPV("1808") = "1") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf (getPV("1808") = "2") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf (getPV("1808") = "3") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf (getPV("1808") = "4") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf (getPV("1808") = "5") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf (getPV("1808") = "6") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf (getPV("1808") = "7") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf (getPV("1808") = "8") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf (getPV("1808") = "9") Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf (getPV("1808") = "10") Then
                ' "10" is compared as a whole string, so the branch matches only when getPV
                ' returns exactly "10".
                DataGridView_STP7.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            '0:10=2,0000:長さ2
            DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A")
            '0:12=2,0000:長さ2
            DataGridView_STP7.Rows(6).Cells(3).Value = getPVdecimal("180C")
            '0:14=2,0000:長さ1
            If (getPV("180E") = "0") Then
                ' Rows 7, 8 and 9 are on/off flags: "0" and "1" map to OFF and ON text, and any
                ' other reply leaves the row's earlier value in place.
                DataGridView_STP7.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf (getPV("180E") = "1") Then
                DataGridView_STP7.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            '0:16=2,0000:長さ1
            If (getPV("1810") = "0") Then
                DataGridView_STP7.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf (getPV("1810") = "1") Then
                DataGridView_STP7.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            '0:18=2,0000:長さ1
            If (getPV("1812") = "0") Then
                DataGridView_STP7.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf (getPV("1812") = "1") Then
                DataGridView_STP7.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            '0:20=2,0000:長さ3
            If (getPV("1814") = "0") Then
                ' 1814 takes codes 0 to 4 only. As with 1808, each test repeats the read, so code
                ' 4 costs five getPV calls.
                DataGridView_STP7.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf (getPV("1814") = "1") Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf (getPV("1814") = "2") Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf (getPV("1814") = "3") Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf (getPV("1814") = "4") Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            '0:22=2,0000:長さ2
            DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816")
            '0:24=2,0000:長さ2
            DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818")
            '0:26=2,0000:長さ2
            DataGridView_STP7.Rows(13).Cells(3).Value = getPVdecimal("181A")
            '0:28=2,0000:長さ3
            If (getPV("181C") = "0") Then
                ' Addresses 181C to 182E repeat the layout of 1808 to 181A, 20 hex further on,
                ' which is ten rows down: 181C mirrors 1808 in row 14, 1820 mirrors 180C in row
                ' 16, and 1828 mirrors 1814 in row 20, with the same label text.
                DataGridView_STP7.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf (getPV("181C") = "1") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf (getPV("181C") = "2") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf (getPV("181C") = "3") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf (getPV("181C") = "4") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf (getPV("181C") = "5") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf (getPV("181C") = "6") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf (getPV("181C") = "7") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf (getPV("181C") = "8") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf (getPV("181C") = "9") Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf (getPV("181C") = "10") Then
                ' As in row 4, a reply outside 0 to 10 leaves row 14 holding whatever it showed
                ' before, which may be a value from an earlier click.
                DataGridView_STP7.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            '0:30=2,0000:長さ2
            DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E")
            '0:32=2,0000:長さ2
            DataGridView_STP7.Rows(16).Cells(3).Value = getPVdecimal("1820")
            '0:34=2,0000:長さ1
            If (getPV("1822") = "0") Then
                ' This uses the same OFF/ON mapping as row 7. Rows 17 to 19 use the same strings
                ' as rows 7 to 9.
                DataGridView_STP7.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf (getPV("1822") = "1") Then
                DataGridView_STP7.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            '0:36=2,0000:長さ1
            If (getPV("1824") = "0") Then
                DataGridView_STP7.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf (getPV("1824") = "1") Then
                DataGridView_STP7.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            '0:38=2,0000:長さ1
            If (getPV("1826") = "0") Then
                DataGridView_STP7.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf (getPV("1826") = "1") Then
                DataGridView_STP7.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            '0:40=2,0000:長さ3
            If (getPV("1828") = "0") Then
                ' These are the same five codes as row 10, and an unmatched reply leaves row 20
                ' unchanged.
                DataGridView_STP7.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf (getPV("1828") = "1") Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf (getPV("1828") = "2") Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf (getPV("1828") = "3") Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf (getPV("1828") = "4") Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            '0:42=2,0000:長さ2
            DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A")
            '0:44=2,0000:長さ2
            DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C")
            '0:46=2,0000:長さ2
            DataGridView_STP7.Rows(23).Cells(3).Value = getPVdecimal("182E")

        Else
            ' This is reached only when the port is closed. No read is attempted, Timer_getTemp
            ' keeps its state, and the grid is not touched.
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
#End Region


End Class
