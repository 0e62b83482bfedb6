' Reads the controller's parameters one address at a time through getPV and getPVdecimal, and
' writes them into six DataGridViews (opdisp and SET1 to SET5) from a single button handler. Each
' parameter row gets its value in column 3, usually turned from a numeric code into a label. It
' gets its display flag in column 5 as ON or OFF text, read from a matching address in the 3xxx
' range. Reads happen only while SerialPort1 is open, and Timer_getTemp is disabled first and left
' disabled. Every comparison calls the reader again, so one flag can be fetched twice and one code
' list up to eleven times.
Imports System.IO.Ports

Partial Public Class HAPmonitor_v1
    Inherits Form

#Region "SET2(SV1 入力・SV1 警報)"
    ''' <summary>
    ''' Handler for Button_read_all. It fills grid rows in a fixed order and the row indices are
    ''' hard-coded, so adding or reordering rows in a grid means editing the matching Rows.Item
    ''' index here. When the port is closed, nothing is read and only a message box appears.
    ''' </summary>
    Private Sub Button_read_all_Click(sender As Object, e As EventArgs) Handles Button_read_all.Click
        ''すべてのパラメータを表示する

        If SerialPort1.IsOpen = True Then
            ' Disabled before any read, and this handler never sets it back to True, so it stays
            ' stopped after a full read until other code enables it.
            Timer_getTemp.Enabled = False

            ' Row 0 of opdisp has no display flag, so only column 3 is filled. It goes through
            ' getPVdecimal, while the status rows 1 to 3 use getPV, so one grid mixes values from
            ' both readers.
            DataGridView_opdisp.Rows.Item(0).Cells(3).Value = getPVdecimal("0002")  ''希望SV
            DataGridView_opdisp.Rows.Item(1).Cells(3).Value = getPV("0004") ''信号入出力ステータス1
            ' This is the flag pattern used for nearly every row below: "0" gives the OFF label
            ' and "1" gives ON. Any other reading leaves column 5 holding whatever it had before.
            ' getPV runs once in the If and again in the ElseIf, so a "1" costs two reads of 3000.
            If getPV("3000") = "0" Then
                DataGridView_opdisp.Rows.Item(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3000") = "1" Then
                DataGridView_opdisp.Rows.Item(1).Cells(5).Value = "ON：表示"
            End If

            ' Status 2 reads 0006 with flag 3002, and status 3 jumps to data 0010 with flag 3004.
            ' Data and flag addresses in opdisp are therefore listed pair by pair rather than kept
            ' at a fixed offset.
            DataGridView_opdisp.Rows.Item(2).Cells(3).Value = getPV("0006") ''信号入出力ステータス2
            If getPV("3002") = "0" Then
                DataGridView_opdisp.Rows.Item(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3002") = "1" Then
                DataGridView_opdisp.Rows.Item(2).Cells(5).Value = "ON：表示"
            End If

            DataGridView_opdisp.Rows.Item(3).Cells(3).Value = getPV("0010") ''信号入出力ステータス3
            If getPV("3004") = "0" Then
                DataGridView_opdisp.Rows.Item(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3004") = "1" Then
                DataGridView_opdisp.Rows.Item(3).Cells(5).Value = "ON：表示"
            End If

            ' The setting at 040E, labeled in SET4 row 7, picks the reader for opdisp rows 4 to 6:
            ' 0 uses getPV and 1 uses getPVdecimal. Any other reading writes nothing, so the old
            ' value stays. This test compares with the number 0, not the string "0" used in the
            ' flag checks.
            If getPV("040E") = 0 Then
                DataGridView_opdisp.Rows.Item(4).Cells(3).Value = getPV("0008") ''SV1入力&SV1警報1
            ElseIf getPV("040E") = 1 Then
                DataGridView_opdisp.Rows.Item(4).Cells(3).Value = getPVdecimal("0008") ''SV1入力&SV1警報１
            End If
            If getPV("3006") = "0" Then
                DataGridView_opdisp.Rows.Item(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3006") = "1" Then
                DataGridView_opdisp.Rows.Item(4).Cells(5).Value = "ON：表示"
            End If

            ' Same 040E switch as row 4. The setting is read again from the device, not reused
            ' from the earlier call.
            If getPV("040E") = 0 Then
                DataGridView_opdisp.Rows.Item(5).Cells(3).Value = getPV("000A") ''SV1入力&SV2警報1
            ElseIf getPV("040E") = 1 Then
                DataGridView_opdisp.Rows.Item(5).Cells(3).Value = getPVdecimal("000A") ''SV1入力&SV2警報1
            End If
            If getPV("3008") = "0" Then
                DataGridView_opdisp.Rows.Item(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3008") = "1" Then
                DataGridView_opdisp.Rows.Item(5).Cells(5).Value = "ON：表示"
            End If

            ' Row 6 follows the same switch, so 040E is read up to six times across rows 4 to 6
            ' before SET4 reads it again.
            If getPV("040E") = 0 Then
                DataGridView_opdisp.Rows.Item(6).Cells(3).Value = getPV("000C") ''SV1入力&SV3警報1
            ElseIf getPV("040E") = 1 Then
                DataGridView_opdisp.Rows.Item(6).Cells(3).Value = getPVdecimal("000C") ''SV1入力&SV3警報1
            End If
            If getPV("300A") = "0" Then
                DataGridView_opdisp.Rows.Item(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("300A") = "1" Then
                DataGridView_opdisp.Rows.Item(6).Cells(5).Value = "ON：表示"
            End If

            ' Row 7 always goes through getPVdecimal, whatever 040E holds.
            DataGridView_opdisp.Rows.Item(7).Cells(3).Value = getPVdecimal("000E") ''SV4
            If getPV("300C") = "0" Then
                DataGridView_opdisp.Rows.Item(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("300C") = "1" Then
                DataGridView_opdisp.Rows.Item(7).Cells(5).Value = "ON：表示"
            End If

            ' SET1 starts here. Data addresses run 0100 to 010C in steps of 2, and display flags
            ' run 3102 to 310E, one pair per row from 0 to 6.
            If getPV("0100") = "0" Then
                DataGridView_SET1.Rows.Item(0).Cells(3).Value = "OFF：無効"
            ElseIf getPV("0100") = "1" Then
                DataGridView_SET1.Rows.Item(0).Cells(3).Value = "ON：有効"
            End If
            If getPV("3102") = "0" Then
                DataGridView_SET1.Rows.Item(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3102") = "1" Then
                DataGridView_SET1.Rows.Item(0).Cells(5).Value = "ON：表示"
            End If

            ' The application ID is written as read, with no label translation.
            DataGridView_SET1.Rows.Item(1).Cells(3).Value = getPV("0102") ''アプリケーションID
            If getPV("3104") = "0" Then
                DataGridView_SET1.Rows.Item(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3104") = "1" Then
                DataGridView_SET1.Rows.Item(1).Cells(5).Value = "ON：表示"
            End If


            If getPV("0104") = "0" Then
                DataGridView_SET1.Rows.Item(2).Cells(3).Value = "OFF：無効"
            ElseIf getPV("0104") = "1" Then
                DataGridView_SET1.Rows.Item(2).Cells(3).Value = "ON：有効"
            End If
            If getPV("3106") = "0" Then
                DataGridView_SET1.Rows.Item(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3106") = "1" Then
                DataGridView_SET1.Rows.Item(2).Cells(5).Value = "ON：表示"
            End If


            If getPV("0106") = "0" Then
                DataGridView_SET1.Rows.Item(3).Cells(3).Value = "OFF：無効"
            ElseIf getPV("0106") = "1" Then
                DataGridView_SET1.Rows.Item(3).Cells(3).Value = "ON：有効"
            End If
            If getPV("3108") = "0" Then
                DataGridView_SET1.Rows.Item(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3108") = "1" Then
                DataGridView_SET1.Rows.Item(3).Cells(5).Value = "ON：表示"
            End If

            ' Rows 0, 2, 3 and 4 of SET1 are switches that share the labels 0 = OFF：無効 and 1 =
            ' ON：有効.
            If getPV("0108") = "0" Then
                DataGridView_SET1.Rows.Item(4).Cells(3).Value = "OFF：無効"
            ElseIf getPV("0108") = "1" Then
                DataGridView_SET1.Rows.Item(4).Cells(3).Value = "ON：有効"
            End If
            If getPV("310A") = "0" Then
                DataGridView_SET1.Rows.Item(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("310A") = "1" Then
                DataGridView_SET1.Rows.Item(4).Cells(5).Value = "ON：表示"
            End If


            ' The raw reading is written first and then overwritten with a label for 0 or 1, so
            ' any other code stays visible as the bare number. Here 0 is labeled as output and 1
            ' as no output, the reverse order of the labels used for 020A and 030A.
            DataGridView_SET1.Rows.Item(5).Cells(3).Value = getPV("010A") ''数値出力
            If getPV("010A") = "0" Then
                DataGridView_SET1.Rows.Item(5).Cells(3).Value = "0：出力する"
            ElseIf getPV("010A") = "1" Then
                DataGridView_SET1.Rows.Item(5).Cells(3).Value = "1：出力しない"
            End If

            If getPV("310C") = "0" Then
                DataGridView_SET1.Rows.Item(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("310C") = "1" Then
                DataGridView_SET1.Rows.Item(5).Cells(5).Value = "ON：表示"
            End If

            ' Declared without a value. If 010C reads as anything outside 0 to 3, the variable
            ' stays Nothing and the assignment below writes Nothing into the cell. The other Text_
            ' variables in this handler behave the same way.
            Dim Text_locksetting1 As String

            If getPV("010C") = "0" Then
                Text_locksetting1 = "0：(キーロックなし)"
            ElseIf getPV("010C") = "1" Then
                Text_locksetting1 = "1：(SVのみ設定可)"
            ElseIf getPV("010C") = "2" Then
                Text_locksetting1 = "2：(運転モード画面のみ設定可)"
            ElseIf getPV("010C") = "3" Then
                Text_locksetting1 = "3：(全パラメータ設定不可)"

            End If
            DataGridView_SET1.Rows.Item(6).Cells(3).Value = Text_locksetting1

            If getPV("310E") = "0" Then
                DataGridView_SET1.Rows.Item(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("310E") = "1" Then
                DataGridView_SET1.Rows.Item(6).Cells(5).Value = "ON：表示"
            End If

            ' Alarm type for SET2 row 0, with codes 0 to 10; the labels match the 0300 list used
            ' for SET3. A reading of "10" reaches its branch only after getPV("0200") has been
            ' called eleven times.
            Dim Text_alarm1 As String

            If getPV("0200") = "0" Then
                Text_alarm1 = "0：(警報なし)"
            ElseIf getPV("0200") = "1" Then
                Text_alarm1 = "1：(絶対値上限警報)"
            ElseIf getPV("0200") = "2" Then
                Text_alarm1 = "2：(絶対値下限警報)"
            ElseIf getPV("0200") = "3" Then
                Text_alarm1 = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("0200") = "4" Then
                Text_alarm1 = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("0200") = "5" Then
                Text_alarm1 = "5：(偏差上限警報)"
            ElseIf getPV("0200") = "6" Then
                Text_alarm1 = "6：(偏差下限警報)"
            ElseIf getPV("0200") = "7" Then
                Text_alarm1 = "7：(偏差上下限警報)"
            ElseIf getPV("0200") = "8" Then
                Text_alarm1 = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("0200") = "9" Then
                Text_alarm1 = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("0200") = "10" Then
                Text_alarm1 = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' SET2 holds alarm 1. Data runs from 0200 to 0212 and flags from 3202 to 3214, each
            ' rising by 2 per row from row 0 to row 9.
            DataGridView_SET2.Rows.Item(0).Cells(3).Value = Text_alarm1

            If getPV("3202") = "0" Then
                DataGridView_SET2.Rows.Item(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3202") = "1" Then
                DataGridView_SET2.Rows.Item(0).Cells(5).Value = "ON：表示"
            End If

            ' The set values in rows 1, 2, 7, 8 and 9 always go through getPVdecimal. The mode and
            ' switch rows use getPV with labels instead.
            DataGridView_SET2.Rows.Item(1).Cells(3).Value = getPVdecimal("0202") ''SV1警報１設定値
            If getPV("3204") = "0" Then
                DataGridView_SET2.Rows.Item(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3204") = "1" Then
                DataGridView_SET2.Rows.Item(1).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET2.Rows.Item(2).Cells(3).Value = getPVdecimal("0204") ''SV1警報２設定値
            If getPV("3206") = "0" Then
                DataGridView_SET2.Rows.Item(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3206") = "1" Then
                DataGridView_SET2.Rows.Item(2).Cells(5).Value = "ON：表示"
            End If

            ' Self-hold switch: 0 maps to the no-hold label and 1 to the hold label. Other codes
            ' leave column 3 unchanged.
            If getPV("0206") = "0" Then
                DataGridView_SET2.Rows.Item(3).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("0206") = "1" Then
                DataGridView_SET2.Rows.Item(3).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("3208") = "0" Then
                DataGridView_SET2.Rows.Item(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3208") = "1" Then
                DataGridView_SET2.Rows.Item(3).Cells(5).Value = "ON：表示"
            End If

            ' Alarm display switch. This is the parameter's own value in column 3, separate from
            ' the column 5 flag that follows it.
            If getPV("0208") = "0" Then
                DataGridView_SET2.Rows.Item(4).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("0208") = "1" Then
                DataGridView_SET2.Rows.Item(4).Cells(3).Value = "ON：警報表示する"
            End If

            If getPV("320A") = "0" Then
                DataGridView_SET2.Rows.Item(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("320A") = "1" Then
                DataGridView_SET2.Rows.Item(4).Cells(5).Value = "ON：表示"
            End If

            ' Output switch where 0 means no output and 1 means output.
            If getPV("020A") = "0" Then
                DataGridView_SET2.Rows.Item(5).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("020A") = "1" Then
                DataGridView_SET2.Rows.Item(5).Cells(3).Value = "ON：出力する"
            End If
            If getPV("320C") = "0" Then
                DataGridView_SET2.Rows.Item(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("320C") = "1" Then
                DataGridView_SET2.Rows.Item(5).Cells(5).Value = "ON：表示"
            End If

            ' Output kind, with codes 0 to 4. A code outside that range clears the cell through
            ' Nothing, as with Text_locksetting1.
            Dim Text_alarm1_output1 As String
            If getPV("020C") = "0" Then
                Text_alarm1_output1 = "0：(出力なし)"
            ElseIf getPV("020C") = "1" Then
                Text_alarm1_output1 = "1：(絶対値出力)"
            ElseIf getPV("020C") = "2" Then
                Text_alarm1_output1 = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("020C") = "3" Then
                Text_alarm1_output1 = "3：(偏差出力)"
            ElseIf getPV("020C") = "4" Then
                Text_alarm1_output1 = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_SET2.Rows.Item(6).Cells(3).Value = Text_alarm1_output1

            If getPV("320E") = "0" Then
                DataGridView_SET2.Rows.Item(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("320E") = "1" Then
                DataGridView_SET2.Rows.Item(6).Cells(5).Value = "ON：表示"
            End If

            ' Row 7 is the output value, and rows 8 and 9 are the upper and lower limits from 0210
            ' and 0212. All three are read through getPVdecimal.
            DataGridView_SET2.Rows.Item(7).Cells(3).Value = getPVdecimal("020E") ''出力値
            If getPV("3210") = "0" Then
                DataGridView_SET2.Rows.Item(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3210") = "1" Then
                DataGridView_SET2.Rows.Item(7).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET2.Rows.Item(8).Cells(3).Value = getPVdecimal("0210") ''上限設定値
            If getPV("3212") = "0" Then
                DataGridView_SET2.Rows.Item(8).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3212") = "1" Then
                DataGridView_SET2.Rows.Item(8).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET2.Rows.Item(9).Cells(3).Value = getPVdecimal("0212") ''下限設定値
            If getPV("3214") = "0" Then
                DataGridView_SET2.Rows.Item(9).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3214") = "1" Then
                DataGridView_SET2.Rows.Item(9).Cells(5).Value = "ON：表示"
            End If


            ' SET3 mirrors SET2 with every address 0100 higher: data 0300 to 0312 and flags 3302
            ' to 3314. Rows and labels line up one to one with the SET2 block.
            Dim Text_alarm2 As String

            If getPV("0300") = "0" Then
                Text_alarm2 = "0：(警報なし)"
            ElseIf getPV("0300") = "1" Then
                Text_alarm2 = "1：(絶対値上限警報)"
            ElseIf getPV("0300") = "2" Then
                Text_alarm2 = "2：(絶対値下限警報)"
            ElseIf getPV("0300") = "3" Then
                Text_alarm2 = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("0300") = "4" Then
                Text_alarm2 = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("0300") = "5" Then
                Text_alarm2 = "5：(偏差上限警報)"
            ElseIf getPV("0300") = "6" Then
                Text_alarm2 = "6：(偏差下限警報)"
            ElseIf getPV("0300") = "7" Then
                Text_alarm2 = "7：(偏差上下限警報)"
            ElseIf getPV("0300") = "8" Then
                Text_alarm2 = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("0300") = "9" Then
                Text_alarm2 = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("0300") = "10" Then
                Text_alarm2 = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_SET3.Rows.Item(0).Cells(3).Value = Text_alarm2

            If getPV("3302") = "0" Then
                DataGridView_SET3.Rows.Item(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3302") = "1" Then
                DataGridView_SET3.Rows.Item(0).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET3.Rows.Item(1).Cells(3).Value = getPVdecimal("0302") ''SV1警報１設定値
            ' Column 4 is blanked only on rows 1 and 7 of SET3 and rows 3 to 5 of SET5. Every
            ' other row keeps whatever column 4 already held.
            DataGridView_SET3.Rows.Item(1).Cells(4).Value = ""
            If getPV("3304") = "0" Then
                DataGridView_SET3.Rows.Item(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3304") = "1" Then
                DataGridView_SET3.Rows.Item(1).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET3.Rows.Item(2).Cells(3).Value = getPVdecimal("0304") ''SV1警報２設定値
            If getPV("3306") = "0" Then
                DataGridView_SET3.Rows.Item(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3306") = "1" Then
                DataGridView_SET3.Rows.Item(2).Cells(5).Value = "ON：表示"
            End If

            If getPV("0306") = "0" Then
                DataGridView_SET3.Rows.Item(3).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("0306") = "1" Then
                DataGridView_SET3.Rows.Item(3).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("3308") = "0" Then
                DataGridView_SET3.Rows.Item(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3308") = "1" Then
                DataGridView_SET3.Rows.Item(3).Cells(5).Value = "ON：表示"
            End If

            If getPV("0308") = "0" Then
                DataGridView_SET3.Rows.Item(4).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("0308") = "1" Then
                DataGridView_SET3.Rows.Item(4).Cells(3).Value = "ON：警報表示する"
            End If

            If getPV("330A") = "0" Then
                DataGridView_SET3.Rows.Item(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("330A") = "1" Then
                DataGridView_SET3.Rows.Item(4).Cells(5).Value = "ON：表示"
            End If

            ' Same output switch labels as 020A: 0 means no output and 1 means output.
            If getPV("030A") = "0" Then
                DataGridView_SET3.Rows.Item(5).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("030A") = "1" Then
                DataGridView_SET3.Rows.Item(5).Cells(3).Value = "ON：出力する"
            End If
            If getPV("330C") = "0" Then
                DataGridView_SET3.Rows.Item(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("330C") = "1" Then
                DataGridView_SET3.Rows.Item(5).Cells(5).Value = "ON：表示"
            End If

            Dim Text_alarm2_output2 As String
            If getPV("030C") = "0" Then
                Text_alarm2_output2 = "0：(出力なし)"
            ElseIf getPV("030C") = "1" Then
                Text_alarm2_output2 = "1：(絶対値出力)"
            ElseIf getPV("030C") = "2" Then
                Text_alarm2_output2 = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("030C") = "3" Then
                Text_alarm2_output2 = "3：(偏差出力)"
            ElseIf getPV("030C") = "4" Then
                Text_alarm2_output2 = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_SET3.Rows.Item(6).Cells(3).Value = Text_alarm2_output2

            If getPV("330E") = "0" Then
                DataGridView_SET3.Rows.Item(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("330E") = "1" Then
                DataGridView_SET3.Rows.Item(6).Cells(5).Value = "ON：表示"
            End If

            ' The output value at 030E is read through getPVdecimal, matching 020E in SET2.
            DataGridView_SET3.Rows.Item(7).Cells(3).Value = getPVdecimal("030E") ''出力設定値＄
            DataGridView_SET3.Rows.Item(7).Cells(4).Value = ""
            If getPV("3310") = "0" Then
                DataGridView_SET3.Rows.Item(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3310") = "1" Then
                DataGridView_SET3.Rows.Item(7).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET3.Rows.Item(8).Cells(3).Value = getPVdecimal("0310") ''上限設定値
            If getPV("3312") = "0" Then
                DataGridView_SET3.Rows.Item(8).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3312") = "1" Then
                DataGridView_SET3.Rows.Item(8).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET3.Rows.Item(9).Cells(3).Value = getPVdecimal("0312") ''下限設定値
            If getPV("3314") = "0" Then
                DataGridView_SET3.Rows.Item(9).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3314") = "1" Then
                DataGridView_SET3.Rows.Item(9).Cells(5).Value = "ON：表示"
            End If

            ' Only codes 1 and 2 get labels. There is no fallback branch, so 0 or any other code
            ' leaves the cell unchanged.
            If getPV("0400") = "1" Then
                DataGridView_SET4.Rows.Item(0).Cells(3).Value = "1：吐出口センサー"
            ElseIf getPV("0400") = "2" Then
                DataGridView_SET4.Rows.Item(0).Cells(3).Value = "2：外部温度センサー"
            End If
            If getPV("3402") = "0" Then
                DataGridView_SET4.Rows.Item(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3402") = "1" Then
                DataGridView_SET4.Rows.Item(0).Cells(5).Value = "ON：表示"
            End If

            ' Sensor type 10 accepts codes 0 to 5, all thermocouples. Any other code clears the
            ' cell through Nothing.
            Dim Text_sensor10 As String
            If getPV("0402") = "0" Then
                Text_sensor10 = "0：K熱電対"
            ElseIf getPV("0402") = "1" Then
                Text_sensor10 = "1：J熱電対"
            ElseIf getPV("0402") = "2" Then
                Text_sensor10 = "2：T熱電対"
            ElseIf getPV("0402") = "3" Then
                Text_sensor10 = "3：E熱電対"
            ElseIf getPV("0402") = "4" Then
                Text_sensor10 = "4：R熱電対"
            ElseIf getPV("0402") = "5" Then
                Text_sensor10 = "5：N熱電対"
            End If
            DataGridView_SET4.Rows.Item(1).Cells(3).Value = Text_sensor10 ''センサ種類10
            If getPV("3404") = "0" Then
                DataGridView_SET4.Rows.Item(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3404") = "1" Then
                DataGridView_SET4.Rows.Item(1).Cells(5).Value = "ON：表示"
            End If


            ' Sensor type 20 takes the same six thermocouple codes plus 6 and 7 for resistance
            ' thermometers. A code above 7 clears the cell.
            Dim Text_sensor20 As String
            If getPV("0404") = "0" Then
                Text_sensor20 = "0：K熱電対"
            ElseIf getPV("0404") = "1" Then
                Text_sensor20 = "1：J熱電対"
            ElseIf getPV("0404") = "2" Then
                Text_sensor20 = "2：T熱電対"
            ElseIf getPV("0404") = "3" Then
                Text_sensor20 = "3：E熱電対"
            ElseIf getPV("0404") = "4" Then
                Text_sensor20 = "4：R熱電対"
            ElseIf getPV("0404") = "5" Then
                Text_sensor20 = "5：N熱電対"
            ElseIf getPV("0404") = "6" Then
                Text_sensor20 = "6：Pt100測温抵抗体"
            ElseIf getPV("0404") = "7" Then
                Text_sensor20 = "7：jPt100測温抵抗体"
            End If
            DataGridView_SET4.Rows.Item(2).Cells(3).Value = Text_sensor20 ''センサ種類20
            If getPV("3406") = "0" Then
                DataGridView_SET4.Rows.Item(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3406") = "1" Then
                DataGridView_SET4.Rows.Item(2).Cells(5).Value = "ON：表示"
            End If

            ' Rows 3 and 4 use getPVdecimal, while rows 5 and 6 (040A and 040C) are written raw
            ' through getPV.
            DataGridView_SET4.Rows.Item(3).Cells(3).Value = getPVdecimal("0406") ''アナログ入力vs
            If getPV("3408") = "0" Then
                DataGridView_SET4.Rows.Item(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3408") = "1" Then
                DataGridView_SET4.Rows.Item(3).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET4.Rows.Item(4).Cells(3).Value = getPVdecimal("0408") ''補正アナログ入力
            If getPV("340A") = "0" Then
                DataGridView_SET4.Rows.Item(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("340A") = "1" Then
                DataGridView_SET4.Rows.Item(4).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET4.Rows.Item(5).Cells(3).Value = getPV("040A") ''アナログ入力vu
            If getPV("340C") = "0" Then
                DataGridView_SET4.Rows.Item(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("340C") = "1" Then
                DataGridView_SET4.Rows.Item(5).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET4.Rows.Item(6).Cells(3).Value = getPV("040C") ''アナログ入力vw
            If getPV("340E") = "0" Then
                DataGridView_SET4.Rows.Item(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("340E") = "1" Then
                DataGridView_SET4.Rows.Item(6).Cells(5).Value = "ON：表示"
            End If
            ' The 040E setting that chose between getPV and getPVdecimal for opdisp rows 4 to 6 is
            ' labeled here from a fresh read.
            If getPV("040E") = "0" Then
                DataGridView_SET4.Rows.Item(7).Cells(3).Value = "0：小数点以下表示なし"
            ElseIf getPV("040E") = "1" Then
                DataGridView_SET4.Rows.Item(7).Cells(3).Value = "1：小数点以下1桁表示"
            End If
            If getPV("3410") = "0" Then
                DataGridView_SET4.Rows.Item(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3410") = "1" Then
                DataGridView_SET4.Rows.Item(7).Cells(5).Value = "ON：表示"
            End If

            ' SET5 row 0 at 0500 also chooses the source address for row 7 further down.
            If getPV("0500") = "0" Then
                DataGridView_SET5.Rows.Item(0).Cells(3).Value = "0：無効"
            ElseIf getPV("0500") = "1" Then
                DataGridView_SET5.Rows.Item(0).Cells(3).Value = "1：有効"
            End If
            If getPV("3502") = "0" Then
                DataGridView_SET5.Rows.Item(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3502") = "1" Then
                DataGridView_SET5.Rows.Item(0).Cells(5).Value = "ON：表示"
            End If

            ' PID mode takes 0 or 1, and row 2 holds the suppression strength code 0 to 2 from
            ' 0504. Codes outside these sets leave column 3 unchanged.
            If getPV("0502") = "0" Then
                DataGridView_SET5.Rows.Item(1).Cells(3).Value = "0：ノーマルPID"
            ElseIf getPV("0502") = "1" Then
                DataGridView_SET5.Rows.Item(1).Cells(3).Value = "1：ｵｰﾊﾞｰｼｭｰﾄ抑制"
            End If
            If getPV("3504") = "0" Then
                DataGridView_SET5.Rows.Item(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3504") = "1" Then
                DataGridView_SET5.Rows.Item(1).Cells(5).Value = "ON：表示"
            End If

            If getPV("0504") = "0" Then
                DataGridView_SET5.Rows.Item(2).Cells(3).Value = "0（抑制：弱）"
            ElseIf getPV("0504") = "1" Then
                DataGridView_SET5.Rows.Item(2).Cells(3).Value = "1（抑制：中）"
            ElseIf getPV("0504") = "2" Then
                DataGridView_SET5.Rows.Item(2).Cells(3).Value = "2（抑制：強）"
            End If
            If getPV("3506") = "0" Then
                DataGridView_SET5.Rows.Item(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3506") = "1" Then
                DataGridView_SET5.Rows.Item(2).Cells(5).Value = "ON：表示"
            End If

            ' The PID constants in rows 3 to 5 go through getPVdecimal and have column 4 blanked.
            DataGridView_SET5.Rows.Item(3).Cells(3).Value = getPVdecimal("0506") ''定数比例帯
            DataGridView_SET5.Rows.Item(3).Cells(4).Value = ""
            If getPV("3508") = "0" Then
                DataGridView_SET5.Rows.Item(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3508") = "1" Then
                DataGridView_SET5.Rows.Item(3).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(4).Cells(3).Value = getPVdecimal("0508") ''積分時間
            DataGridView_SET5.Rows.Item(4).Cells(4).Value = ""
            If getPV("350A") = "0" Then
                DataGridView_SET5.Rows.Item(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("350A") = "1" Then
                DataGridView_SET5.Rows.Item(4).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(5).Cells(3).Value = getPVdecimal("050A") ''微分時間
            DataGridView_SET5.Rows.Item(5).Cells(4).Value = ""
            If getPV("350C") = "0" Then
                DataGridView_SET5.Rows.Item(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("350C") = "1" Then
                DataGridView_SET5.Rows.Item(5).Cells(5).Value = "ON：表示"
            End If

            ' Row 6 at 050C uses getPVdecimal with no column 4 blanking.
            DataGridView_SET5.Rows.Item(6).Cells(3).Value = getPVdecimal("050C") ''上昇勾配制御
            If getPV("350E") = "0" Then
                DataGridView_SET5.Rows.Item(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("350E") = "1" Then
                DataGridView_SET5.Rows.Item(6).Cells(5).Value = "ON：表示"
            End If
            ' Row 7 takes its value from 0002 when 0500 reads "0" and from 050E when it reads "1";
            ' other readings leave the cell unchanged. 0002 is the same address shown in opdisp
            ' row 0.
            If getPV("0500") = "0" Then
                DataGridView_SET5.Rows.Item(7).Cells(3).Value = getPVdecimal("0002") ''自己診断機能の検出時間
            ElseIf getPV("0500") = "1" Then
                DataGridView_SET5.Rows.Item(7).Cells(3).Value = getPVdecimal("050E")
            End If
            If getPV("3510") = "0" Then
                DataGridView_SET5.Rows.Item(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3510") = "1" Then
                DataGridView_SET5.Rows.Item(7).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(8).Cells(3).Value = getPVdecimal("0512") ''自己診断機能の上昇率吐出口
            If getPV("3512") = "0" Then
                DataGridView_SET5.Rows.Item(8).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3512") = "1" Then
                DataGridView_SET5.Rows.Item(8).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(9).Cells(3).Value = getPVdecimal("0516") ''自己診断機能の下降率吐出口
            If getPV("3514") = "0" Then
                DataGridView_SET5.Rows.Item(9).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3514") = "1" Then
                DataGridView_SET5.Rows.Item(9).Cells(5).Value = "ON：表示"
            End If

            ' From here the flag addresses step differently from the data addresses. Row 8 pairs
            ' 0512 with 3512, row 9 pairs 0516 with 3514, and row 10 pairs 051C with 3518, so each
            ' pair is written out explicitly.
            DataGridView_SET5.Rows.Item(10).Cells(3).Value = getPVdecimal("051C") ''ヒータ断線の検出遅れ時間
            If getPV("3518") = "0" Then
                DataGridView_SET5.Rows.Item(10).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3518") = "1" Then
                DataGridView_SET5.Rows.Item(10).Cells(5).Value = "ON：表示"
            End If

            ' Rows 11, 12, 14, 15, 17 and 18 are written raw through getPV. The other numeric rows
            ' in SET5 use getPVdecimal.
            DataGridView_SET5.Rows.Item(11).Cells(3).Value = getPV("051E") ''SV1感度補正0
            If getPV("351A") = "0" Then
                DataGridView_SET5.Rows.Item(11).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("351A") = "1" Then
                DataGridView_SET5.Rows.Item(11).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(12).Cells(3).Value = getPV("0520") ''SV1感度補正
            If getPV("351C") = "0" Then
                DataGridView_SET5.Rows.Item(12).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("351C") = "1" Then
                DataGridView_SET5.Rows.Item(12).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(13).Cells(3).Value = getPVdecimal("0522") ''アナログ入力オフセット
            If getPV("351E") = "0" Then
                DataGridView_SET5.Rows.Item(13).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("351E") = "1" Then
                DataGridView_SET5.Rows.Item(13).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(14).Cells(3).Value = getPV("0524") ''制御出力の抑制動作モード
            If getPV("3520") = "0" Then
                DataGridView_SET5.Rows.Item(14).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3520") = "1" Then
                DataGridView_SET5.Rows.Item(14).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(15).Cells(3).Value = getPV("0526") ''制御出力の抑制傾き時間
            If getPV("3522") = "0" Then
                DataGridView_SET5.Rows.Item(15).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3522") = "1" Then
                DataGridView_SET5.Rows.Item(15).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(16).Cells(3).Value = getPVdecimal("0528") ''V相出力
            If getPV("3524") = "0" Then
                DataGridView_SET5.Rows.Item(16).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3524") = "1" Then
                DataGridView_SET5.Rows.Item(16).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(17).Cells(3).Value = getPV("052A") ''W相出力
            If getPV("3526") = "0" Then
                DataGridView_SET5.Rows.Item(17).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3526") = "1" Then
                DataGridView_SET5.Rows.Item(17).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(18).Cells(3).Value = getPV("052C") ''警報時のＭＶ（W相）
            If getPV("3528") = "0" Then
                DataGridView_SET5.Rows.Item(18).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3528") = "1" Then
                DataGridView_SET5.Rows.Item(18).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(19).Cells(3).Value = getPVdecimal("052E") ''警報時のＭＶ（W相）保持動作モード
            If getPV("352A") = "0" Then
                DataGridView_SET5.Rows.Item(19).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("352A") = "1" Then
                DataGridView_SET5.Rows.Item(19).Cells(5).Value = "ON：表示"
            End If


            DataGridView_SET5.Rows.Item(20).Cells(3).Value = getPVdecimal("0530") ''キー解除コマンド#1時のＭＶ（W相）
            If getPV("352C") = "0" Then
                DataGridView_SET5.Rows.Item(20).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("352C") = "1" Then
                DataGridView_SET5.Rows.Item(20).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(21).Cells(3).Value = getPVdecimal("0532") ''キー解除コマンド#2時のＭＶ（W相）
            If getPV("352E") = "0" Then
                DataGridView_SET5.Rows.Item(21).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("352E") = "1" Then
                DataGridView_SET5.Rows.Item(21).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(22).Cells(3).Value = getPVdecimal("0534") ''スタートアッフ部による数値出力
            If getPV("3530") = "0" Then
                DataGridView_SET5.Rows.Item(22).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3530") = "1" Then
                DataGridView_SET5.Rows.Item(22).Cells(5).Value = "ON：表示"
            End If

            ' Rows 23 and 24 get only their display flags (3532 and 3534). This handler never
            ' writes their column 3.
            If getPV("3532") = "0" Then
                DataGridView_SET5.Rows.Item(23).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3532") = "1" Then
                DataGridView_SET5.Rows.Item(23).Cells(5).Value = "ON：表示"
            End If

            If getPV("3534") = "0" Then
                DataGridView_SET5.Rows.Item(24).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3534") = "1" Then
                DataGridView_SET5.Rows.Item(24).Cells(5).Value = "ON：表示"
            End If


            ' Row 25 reads data 053A and pairs it with flag 3536.
            DataGridView_SET5.Rows.Item(25).Cells(3).Value = getPVdecimal("053A") ''遅れタイマ
            If getPV("3536") = "0" Then
                DataGridView_SET5.Rows.Item(25).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3536") = "1" Then
                DataGridView_SET5.Rows.Item(25).Cells(5).Value = "ON：表示"
            End If

            ' The getPVdecimal result is divided by 100 again, for this row only. For example, a
            ' result of 250 is shown as 2.5.
            DataGridView_SET5.Rows.Item(26).Cells(3).Value = getPVdecimal("053C") / 100 ''アナログ入力信号断線検出ＭＶ
            If getPV("3538") = "0" Then
                DataGridView_SET5.Rows.Item(26).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3538") = "1" Then
                DataGridView_SET5.Rows.Item(26).Cells(5).Value = "ON：表示"
            End If


            DataGridView_SET5.Rows.Item(27).Cells(3).Value = getPVdecimal("053E") ''信号断線検出遅れ時間
            If getPV("353A") = "0" Then
                DataGridView_SET5.Rows.Item(27).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("353A") = "1" Then
                DataGridView_SET5.Rows.Item(27).Cells(5).Value = "ON：表示"
            End If

            ' Rows 27 to 29 read 053E, 0540 and 0542 through getPVdecimal, with flags 353A, 353C
            ' and 353E.
            DataGridView_SET5.Rows.Item(28).Cells(3).Value = getPVdecimal("0540") '' バックアップ起動時の未加熱検出時間
            If getPV("353C") = "0" Then
                DataGridView_SET5.Rows.Item(28).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("353C") = "1" Then
                DataGridView_SET5.Rows.Item(28).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows.Item(29).Cells(3).Value = getPVdecimal("0542") ''　吐出口用温度範囲
            If getPV("353E") = "0" Then
                DataGridView_SET5.Rows.Item(29).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("353E") = "1" Then
                DataGridView_SET5.Rows.Item(29).Cells(5).Value = "ON：表示"
            End If

            ' Row 30 is the last row filled. Its switch uses the same OFF：無効 and ON：有効 labels as
            ' SET1.
            If getPV("0544") = "0" Then
                DataGridView_SET5.Rows.Item(30).Cells(3).Value = "OFF：無効"
            ElseIf getPV("0544") = "1" Then
                DataGridView_SET5.Rows.Item(30).Cells(3).Value = "ON：有効"
            End If
            If getPV("3540") = "0" Then
                DataGridView_SET5.Rows.Item(30).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3540") = "1" Then
                DataGridView_SET5.Rows.Item(30).Cells(5).Value = "ON：表示"
            End If


        Else
            ' Shown when the port is closed. No grid is touched and the timer keeps its current
            ' state.
            MsgBox("USB通信ポート接続されていません。")

        End If

    End Sub
#End Region


End Class
