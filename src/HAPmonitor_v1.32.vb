Option Explicit On
Option Strict On

Imports System.Drawing.Drawing2D

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the unit's run state, program settings and every step's parameters from fixed register
    ''' addresses and writes each value into column 3 of the matching grid row. Every grid used here
    ''' must already hold the rows indexed (up to row 23 for the step grids) and at least four
    ''' columns. Otherwise the Rows or Cells indexer throws ArgumentOutOfRangeException partway
    ''' through, and the grids are left partly filled with new values and partly with old ones.
    ''' </summary>
    Private Sub Button_read_all_prg_Click(sender As Object, e As EventArgs) Handles Button_read_all_prg.Click

        'シリアルポートが開かれているか？
        If SerialPort1.IsOpen Then

            'メインワークの温度取得動作中の場合、温度取得タイマを停止する
            Timer_getTemp.Enabled = False

            ' Row 0 here and row 0 of DataGridView_SETP both come from address 1000 through
            ' getPVdecimal. Row 1 here uses address 1104, the same address that fills row 2 of
            ' DataGridView_STP0.
            DataGridView_opdisp_prg.Rows(0).Cells(3).Value = getPVdecimal("1000")      '運転状態
            ' The program number in row 1 is written as the raw getPV reply, while row 0 above
            ' goes through getPVdecimal, so the two rows of this grid can hold values in different
            ' forms. Address 1104 is read again later for row 2 of DataGridView_STP0. The two
            ' reads are separate calls, and each grid shows the reply that its own call received.
            DataGridView_opdisp_prg.Rows(1).Cells(3).Value = getPV("1104")             '現在選択中のプログラム番号

            '設定
            DataGridView_SETP.Rows(0).Cells(3).Value = getPVdecimal("1000")     '運転状態
            ' DataGridView_SETP follows the same rule as the step grids: the row index is the
            ' field's offset from 1000 hex, taken in decimal and divided by two. For example, 1002
            ' (offset 2) lands in row 1, and 100A (offset A, which is 10) lands in row 5. The
            ' start/stop field is written as raw getPV text with no label lookup.
            DataGridView_SETP.Rows(1).Cells(3).Value = getPV("1002")            '起動ストップ

            ' Code fields are compared as text, so a branch matches only if getPV returns exactly
            ' "0", "1" and so on, with no padding, leading zero or spaces. A value that matches no
            ' branch writes nothing, and the cell keeps whatever it showed before this click. This
            ' holds for every If/ElseIf chain in this handler.
            If getPV("1004") = "0" Then
                ' Trace of the chain at 1004. A reply of "0" is matched by the first test and
                ' costs one call. Any other reply makes the ElseIf call getPV("1004") a second
                ' time, and the "1：" label is written only if that second reply is "1". Each label
                ' begins with its code and a full-width colon, so the raw code stays visible
                ' beside its meaning.
                DataGridView_SETP.Rows(2).Cells(3).Value = "0：プログラム運転終了後、運転停止"
            ElseIf getPV("1004") = "1" Then
                ' After this chain, row 2 holds one of the two fixed label strings or keeps its
                ' earlier text. The raw code by itself is never written to this cell.
                DataGridView_SETP.Rows(2).Cells(3).Value = "1：最終ステップの運転状態を継続"
            End If
            ' The wait-function chain at 1006 works like the one at 1004: one call for "0" and two
            ' for any other reply. Its labels begin with lowercase off and on, while the step
            ' flags further down use uppercase OFF and ON. A case-sensitive search of the grid
            ' text for "OFF" therefore never matches this row.
            If getPV("1006") = "0" Then
                DataGridView_SETP.Rows(3).Cells(3).Value = "off：ウエイト機能なし"
            ElseIf getPV("1006") = "1" Then
                ' Row 3 holds offset 6 from 1000 hex, divided by two.
                DataGridView_SETP.Rows(3).Cells(3).Value = "on：ウエイト機能あり"
            End If
            ' The wait time at 1008 goes to row 4 (offset 8 / 2) through getPVdecimal. The step
            ' blocks give their run time at base + 04 the same treatment.
            DataGridView_SETP.Rows(4).Cells(3).Value = getPVdecimal("1008")     'ウエイト時間
            ' 100A is the highest address shown in this grid, so DataGridView_SETP must hold at
            ' least six rows, indices 0 to 5. The current step number is written as raw getPV
            ' text.
            DataGridView_SETP.Rows(5).Cells(3).Value = getPV("100A")            '現在のステップ番号

            '要求
            DataGridView_STP0.Rows(0).Cells(3).Value = getPV("1100")       '運転状態
            ' This block accepts only codes 1 and 2. A 0 matches neither branch and leaves row 1
            ' unchanged, unlike the step blocks below, where 0 means hot-air operation.
            If getPV("1102") = "1" Then
                ' Trace: a reply of "2" fails the "1" test, so getPV("1102") is called a second
                ' time for the ElseIf. If that reply is "2", the "2：" label goes to row 1. Both
                ' labels use the same wording as codes 1 and 2 of the step mode tables, which also
                ' have codes 0 and 3.
                DataGridView_STP0.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf getPV("1102") = "2" Then
                DataGridView_STP0.Rows(1).Cells(3).Value = "2：停止"
            End If
            ' DataGridView_STP0 follows the offset rule as well: 1100 goes to row 0, 1102 to row 1
            ' and 1104 to row 2, so this grid needs at least three rows. Row 0 here is raw getPV
            ' text, while row 0 of DataGridView_SETP shows getPVdecimal output for a different
            ' address.
            DataGridView_STP0.Rows(2).Cells(3).Value = getPV("1104")       '現在のステップ番号

            'STEP0
            DataGridView_STP1.Rows(0).Cells(3).Value = getPV("1200")        '運転状態
            ' The grid suffix is one higher than the step number in the heading comment:
            ' DataGridView_STP1 shows STEP0, whose block starts at address 1200 (hex). Each later
            ' step adds 100 hex, so STEP1 starts at 1300 and STEP7 at 1900. Every field keeps the
            ' same offset inside its block, so an address is the block base plus the offset. For
            ' example, the step run time is base + 04, which is 1204 here and 1904 for STEP7.
            ' Operating-mode codes run from 0 to 3.
            Dim mode1202 As String = getPV("1202")
            ' The mode is read once into mode1202, and all four tests compare that local, so this
            ' chain costs one getPV call whatever the code is. The alarm-type, flag and
            ' output-type chains below call getPV afresh in every test, so their cost depends on
            ' the reply.
            If mode1202 = "0" Then
                ' Code 0, hot-air operation, exists in the step mode table but not in the request
                ' block at 1102, whose table starts at 1.
                DataGridView_STP1.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1202 = "1" Then
                DataGridView_STP1.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1202 = "2" Then
                DataGridView_STP1.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1202 = "3" Then
                ' Code 3 marks the end of the program. A reply such as "4" passes none of the four
                ' tests, so row 1 of this grid keeps the text it had before the click.
                DataGridView_STP1.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' Run time, alarm values, supply temperature and the derivative fields go through
            ' getPVdecimal. Mode and flag fields use getPV so they can be compared against the
            ' text codes.
            DataGridView_STP1.Rows(2).Cells(3).Value = getPVdecimal("1204") 'ステップ運転時間
            ' The jump target is shown exactly as getPV returns it, with no label lookup.
            DataGridView_STP1.Rows(3).Cells(3).Value = getPV("1206")        'ステップジャンプ先
            ' Rows 4 to 13 hold the first alarm/output set, at offsets 08 to 1A. Rows 14 to 23
            ' repeat the same ten fields at offsets 1C to 2E. The two sets are 14 hex apart in
            ' address and 10 apart in row index: alarm type 1208 goes to row 4 and 121C to row 14,
            ' and alarm low 120A goes to row 5 and 121E to row 15. Alarm-type codes run from 0 to
            ' 10.
            If getPV("1208") = "0" Then
                ' Row 4 is offset 08 hex (8) divided by two. The same rule holds for every row of
                ' every step grid: the row index is the field offset in decimal, divided by two.
                ' For example, 1224 has offset 24 hex = 36 and lands in row 18, and 122E has
                ' offset 2E hex = 46 and lands in row 23.
                DataGridView_STP1.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1208") = "1" Then
                ' Each ElseIf calls getPV("1208") again, so the number of calls for this field is
                ' the code value plus one. A reply of "0" costs one call, "1" two, "5" six, and
                ' "10" or an unmatched reply eleven. The same count applies to every alarm-type
                ' chain in the step blocks.
                DataGridView_STP1.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1208") = "2" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1208") = "3" Then
                ' Codes 1 and 2 are the absolute upper and lower alarms, and codes 3 and 4 are the
                ' same two with a standby sequence. Within the absolute group, each standby code
                ' is its plain code plus 2.
                DataGridView_STP1.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1208") = "4" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1208") = "5" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1208") = "6" Then
                ' Codes 5 to 7 are the deviation upper, lower and upper-lower alarms, and codes 8
                ' to 10 are those three with a standby sequence. Within the deviation group, each
                ' standby code is its plain code plus 3: 5 becomes 8 and 7 becomes 10.
                DataGridView_STP1.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1208") = "7" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1208") = "8" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1208") = "9" Then
                DataGridView_STP1.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1208") = "10" Then
                ' Only the exact two-character text "10" matches this test. String equality
                ' compares the whole string, so a reply of "10" does not stop at the earlier "1"
                ' test. A reply of "11" or higher falls through every branch.
                DataGridView_STP1.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' Alarm low and high go through getPVdecimal, so rows 5 and 6 show that function's
            ' text rather than a code label.
            DataGridView_STP1.Rows(5).Cells(3).Value = getPVdecimal("120A") '警報値_L
            ' Row 6 is offset 0C hex (12) divided by two. The low and high values in rows 5 and 6
            ' are written unconditionally, whatever type row 4 shows, including code 0 (no alarm)
            ' or a code that matched no label.
            DataGridView_STP1.Rows(6).Cells(3).Value = getPVdecimal("120C") '警報値_H
            ' Self-hold, alarm display and output enable are each a 0/1 flag shown as OFF/ON text.
            If getPV("120E") = "0" Then
                ' Each of the three flag chains costs one getPV call for "0" and two for any other
                ' reply, because the ElseIf repeats the read. Over the three flags of one alarm
                ' set, that comes to three to six calls.
                DataGridView_STP1.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("120E") = "1" Then
                DataGridView_STP1.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1210") = "0" Then
                ' Row 8 is offset 10 hex (16) divided by two.
                DataGridView_STP1.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1210") = "1" Then
                DataGridView_STP1.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1212") = "0" Then
                ' Row 9 is offset 12 hex (18) divided by two. This output-enable flag is stored
                ' apart from the output-type code in row 10, and the two are read and written
                ' independently.
                DataGridView_STP1.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1212") = "1" Then
                DataGridView_STP1.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            ' Output-type codes run from 0 to 4, a shorter table than the alarm-type codes.
            If getPV("1214") = "0" Then
                ' The output-type chain calls getPV("1214") up to five times: once for "0", and
                ' five times for "4" or an unmatched reply. Codes 1 and 3 are absolute and
                ' deviation output, and codes 2 and 4 are those two with a standby sequence.
                DataGridView_STP1.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1214") = "1" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1214") = "2" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1214") = "3" Then
                DataGridView_STP1.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1214") = "4" Then
                ' Code 4 is the highest output type, so a reply of "5" or above leaves row 10 with
                ' its earlier text.
                DataGridView_STP1.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' Rows 11 to 13 (supply temperature, derivative gain and derivative time) end the
            ' first set, at offsets 16, 18 and 1A.
            DataGridView_STP1.Rows(11).Cells(3).Value = getPVdecimal("1216") '給気温度
            ' Row 12 is offset 18 hex (24) divided by two. Rows 11 to 13 are unconditional writes,
            ' so whatever getPVdecimal returns goes straight into the cell with no comparison.
            DataGridView_STP1.Rows(12).Cells(3).Value = getPVdecimal("1218") '微分増幅率%値
            ' Row 13 (offset 1A hex = 26, divided by two) is the last row of the first set. The
            ' next read, 121C, is 2 above 121A, so the two sets are contiguous in address with no
            ' gap between them.
            DataGridView_STP1.Rows(13).Cells(3).Value = getPVdecimal("121A") '微分時間(DT)[秒]
            ' The second alarm set of STEP0 starts here at 121C, which is 1208 + 14 hex, and uses
            ' the same code tables as the first set.
            If getPV("121C") = "0" Then
                ' Row 14 is offset 1C hex (28) divided by two, which places the second set exactly
                ' ten rows below the first. Like the chain at 1208, this chain costs one to eleven
                ' getPV calls.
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
            ' Alarm low and high of the second set are at 121E and 1220, which go to rows 15 and
            ' 16.
            DataGridView_STP1.Rows(15).Cells(3).Value = getPVdecimal("121E") '警報値_L
            ' Row 16 is offset 20 hex (32) divided by two.
            DataGridView_STP1.Rows(16).Cells(3).Value = getPVdecimal("1220") '警報値_H
            ' The three flags of the second set are at 1222, 1224 and 1226, each 14 hex above its
            ' first-set twin at 120E, 1210 and 1212. They go to rows 17, 18 and 19.
            If getPV("1222") = "0" Then
                DataGridView_STP1.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1222") = "1" Then
                DataGridView_STP1.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1224") = "0" Then
                DataGridView_STP1.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1224") = "1" Then
                DataGridView_STP1.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1226") = "0" Then
                DataGridView_STP1.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1226") = "1" Then
                DataGridView_STP1.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            ' The second output type at 1228 is 14 hex above 1214 and goes to row 20 (offset 28
            ' hex = 40, divided by two).
            If getPV("1228") = "0" Then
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
            ' Offsets 2A, 2C and 2E end the block, so the last address read for STEP0 is 122E.
            DataGridView_STP1.Rows(21).Cells(3).Value = getPVdecimal("122A") '給気温度
            ' Row 22 is offset 2C hex (44) divided by two.
            DataGridView_STP1.Rows(22).Cells(3).Value = getPVdecimal("122C") '微分増幅率%値
            ' Row 23 is the highest row index any step grid receives, so each of DataGridView_STP1
            ' to DataGridView_STP8 must hold at least 24 rows. Each step block reads 24 fields
            ' spread over 30 hex (48) addresses, from base + 00 to base + 2E. The addresses from
            ' base + 30 up to the next base are not read by this handler.
            DataGridView_STP1.Rows(23).Cells(3).Value = getPVdecimal("122E") '微分時間(DT)[秒]

            'STEP1
            DataGridView_STP2.Rows(0).Cells(3).Value = getPV("1300")        '運転状態
            ' STEP1 block: base 1300, shown in DataGridView_STP2. The offsets and row layout are
            ' the same as for STEP0, so the mode is at 1302 and the run time at 1304.
            Dim mode1302 As String = getPV("1302")
            ' Each step block makes 24 to 58 calls to getPV and getPVdecimal. Four calls are fixed
            ' (state, mode, run time and jump target). Each alarm set then adds one to eleven for
            ' the type, two for low and high, three to six for the flags, one to five for the
            ' output type and three for the tail fields. Eight steps give 192 to 464 calls, and
            ' with the 11 to 14 calls before the step blocks, a click makes 203 to 478 in total.
            If mode1302 = "0" Then
                ' Each step declares its own mode local, so this chain compares only the reply
                ' read at 1302. A miss here leaves row 1 of DataGridView_STP2 unchanged, whatever
                ' STEP0 showed.
                DataGridView_STP2.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1302 = "1" Then
                DataGridView_STP2.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1302 = "2" Then
                DataGridView_STP2.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1302 = "3" Then
                DataGridView_STP2.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' Run time: 1300 + 04 = 1304, and offset 4 divided by two gives row 2, the same row as
            ' in every step grid.
            DataGridView_STP2.Rows(2).Cells(3).Value = getPVdecimal("1304") 'ステップ運転時間
            ' Jump target: 1300 + 06 = 1306, row 3, written as the raw getPV reply.
            DataGridView_STP2.Rows(3).Cells(3).Value = getPV("1306")        'ステップジャンプ先
            ' The first alarm set of STEP1 spans 1308 to 131A, in rows 4 to 13.
            If getPV("1308") = "0" Then
                ' Alarm type: 1300 + 08 = 1308, row 4. As in STEP0, a code of "10" here costs
                ' eleven reads of 1308 before the label is written.
                DataGridView_STP2.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1308") = "1" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1308") = "2" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1308") = "3" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1308") = "4" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1308") = "5" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1308") = "6" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1308") = "7" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1308") = "8" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1308") = "9" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1308") = "10" Then
                DataGridView_STP2.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' Low alarm: 130A minus the base 1300 is 0A hex, which is 10, and 10 divided by two is
            ' 5, so the value goes to row 5.
            DataGridView_STP2.Rows(5).Cells(3).Value = getPVdecimal("130A") '警報値_L
            DataGridView_STP2.Rows(6).Cells(3).Value = getPVdecimal("130C") '警報値_H
            ' Self-hold flag: 1300 + 0E = 130E, and 0E hex is 14, so the flag goes to row 7.
            If getPV("130E") = "0" Then
                DataGridView_STP2.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("130E") = "1" Then
                DataGridView_STP2.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1310") = "0" Then
                DataGridView_STP2.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1310") = "1" Then
                DataGridView_STP2.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1312") = "0" Then
                DataGridView_STP2.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1312") = "1" Then
                DataGridView_STP2.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            ' Output type: 1314 has offset 14 hex = 20, so it goes to row 10, with the same five
            ' codes 0 to 4 as in STEP0.
            If getPV("1314") = "0" Then
                DataGridView_STP2.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1314") = "1" Then
                DataGridView_STP2.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1314") = "2" Then
                DataGridView_STP2.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1314") = "3" Then
                DataGridView_STP2.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1314") = "4" Then
                DataGridView_STP2.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' Supply temperature: 1316 has offset 16 hex = 22, so it goes to row 11. Rows 11 to 13
            ' are unconditional writes.
            DataGridView_STP2.Rows(11).Cells(3).Value = getPVdecimal("1316") '給気温度
            DataGridView_STP2.Rows(12).Cells(3).Value = getPVdecimal("1318") '微分増幅率%値
            DataGridView_STP2.Rows(13).Cells(3).Value = getPVdecimal("131A") '微分時間(DT)[秒]
            ' The second alarm set of STEP1 spans 131C to 132E, in rows 14 to 23.
            If getPV("131C") = "0" Then
                ' 131C is 1308 + 14 hex, the second alarm type of STEP1, and goes to row 14 (1C
                ' hex = 28, divided by two).
                DataGridView_STP2.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("131C") = "1" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("131C") = "2" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("131C") = "3" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("131C") = "4" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("131C") = "5" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("131C") = "6" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("131C") = "7" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("131C") = "8" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("131C") = "9" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("131C") = "10" Then
                DataGridView_STP2.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' 131E has offset 1E hex = 30, so it goes to row 15. It is the low alarm of the second
            ' set, 14 hex above 130A.
            DataGridView_STP2.Rows(15).Cells(3).Value = getPVdecimal("131E") '警報値_L
            DataGridView_STP2.Rows(16).Cells(3).Value = getPVdecimal("1320") '警報値_H
            If getPV("1322") = "0" Then
                DataGridView_STP2.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1322") = "1" Then
                DataGridView_STP2.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1324") = "0" Then
                DataGridView_STP2.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1324") = "1" Then
                DataGridView_STP2.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1326") = "0" Then
                DataGridView_STP2.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1326") = "1" Then
                DataGridView_STP2.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            ' 1328 is the second output type, 14 hex above 1314, and goes to row 20 (28 hex = 40,
            ' divided by two).
            If getPV("1328") = "0" Then
                DataGridView_STP2.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1328") = "1" Then
                DataGridView_STP2.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1328") = "2" Then
                DataGridView_STP2.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1328") = "3" Then
                DataGridView_STP2.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1328") = "4" Then
                DataGridView_STP2.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP2.Rows(21).Cells(3).Value = getPVdecimal("132A") '給気温度
            DataGridView_STP2.Rows(22).Cells(3).Value = getPVdecimal("132C") '微分増幅率%値
            ' 132E (offset 2E hex = 46) goes to row 23 and is the last STEP1 field. The next read
            ' jumps to 1400 and skips 1330 to 13FF.
            DataGridView_STP2.Rows(23).Cells(3).Value = getPVdecimal("132E") '微分時間(DT)[秒]

            'STEP2
            DataGridView_STP3.Rows(0).Cells(3).Value = getPV("1400")        '運転状態
            ' STEP2 block: base 1400, shown in DataGridView_STP3, with the same offsets and row
            ' layout. Mode codes 0 to 3 are read at 1402.
            Dim mode1402 As String = getPV("1402")
            ' STEP2 mode: 1400 + 02 = 1402, row 1. As in the earlier steps, the local makes this
            ' chain a single read however many tests run.
            If mode1402 = "0" Then
                DataGridView_STP3.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1402 = "1" Then
                DataGridView_STP3.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1402 = "2" Then
                DataGridView_STP3.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1402 = "3" Then
                DataGridView_STP3.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If

            ' 1404 = 1400 + 04, row 2, read through getPVdecimal like every run-time field.
            DataGridView_STP3.Rows(2).Cells(3).Value = getPVdecimal("1404") 'ステップ運転時間
            DataGridView_STP3.Rows(3).Cells(3).Value = getPV("1406")        'ステップジャンプ先
            ' The first alarm set of STEP2 spans 1408 to 141A, in rows 4 to 13.
            If getPV("1408") = "0" Then
                ' Alarm type 1408 goes to row 4 and uses the eleven-entry table 0 to 10. An
                ' unmatched reply leaves the row unchanged after eleven reads.
                DataGridView_STP3.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1408") = "1" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1408") = "2" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1408") = "3" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1408") = "4" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1408") = "5" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1408") = "6" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1408") = "7" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1408") = "8" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1408") = "9" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1408") = "10" Then
                DataGridView_STP3.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP3.Rows(5).Cells(3).Value = getPVdecimal("140A") '警報値_L
            ' 140C has offset 0C hex = 12, so the high alarm goes to row 6.
            DataGridView_STP3.Rows(6).Cells(3).Value = getPVdecimal("140C") '警報値_H
            If getPV("140E") = "0" Then
                DataGridView_STP3.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("140E") = "1" Then
                DataGridView_STP3.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1410") = "0" Then
                DataGridView_STP3.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1410") = "1" Then
                DataGridView_STP3.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1412") = "0" Then
                DataGridView_STP3.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1412") = "1" Then
                DataGridView_STP3.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1414") = "0" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1414") = "1" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1414") = "2" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1414") = "3" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1414") = "4" Then
                DataGridView_STP3.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' 1416 has offset 16 hex = 22, so it goes to row 11.
            DataGridView_STP3.Rows(11).Cells(3).Value = getPVdecimal("1416") '給気温度
            DataGridView_STP3.Rows(12).Cells(3).Value = getPVdecimal("1418") '微分増幅率%値
            DataGridView_STP3.Rows(13).Cells(3).Value = getPVdecimal("141A") '微分時間(DT)[秒]
            ' The second alarm set of STEP2 spans 141C to 142E, in rows 14 to 23.
            If getPV("141C") = "0" Then
                ' 141C is the second alarm type of STEP2. An exact "0" costs one read, and "10"
                ' costs eleven.
                DataGridView_STP3.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("141C") = "1" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("141C") = "2" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("141C") = "3" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("141C") = "4" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("141C") = "5" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("141C") = "6" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("141C") = "7" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("141C") = "8" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("141C") = "9" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("141C") = "10" Then
                DataGridView_STP3.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP3.Rows(15).Cells(3).Value = getPVdecimal("141E") '警報値_L
            ' 1420 = 1400 + 20 hex, and 20 hex is 32, so the high alarm of the second set goes to
            ' row 16.
            DataGridView_STP3.Rows(16).Cells(3).Value = getPVdecimal("1420") '警報値_H
            If getPV("1422") = "0" Then
                DataGridView_STP3.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1422") = "1" Then
                DataGridView_STP3.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1424") = "0" Then
                DataGridView_STP3.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1424") = "1" Then
                DataGridView_STP3.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1426") = "0" Then
                DataGridView_STP3.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1426") = "1" Then
                DataGridView_STP3.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1428") = "0" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1428") = "1" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1428") = "2" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1428") = "3" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1428") = "4" Then
                DataGridView_STP3.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            DataGridView_STP3.Rows(21).Cells(3).Value = getPVdecimal("142A") '給気温度
            DataGridView_STP3.Rows(22).Cells(3).Value = getPVdecimal("142C") '微分増幅率%値
            ' 142E goes to row 23 and closes STEP2. The next read is 1500.
            DataGridView_STP3.Rows(23).Cells(3).Value = getPVdecimal("142E") '微分時間(DT)[秒]

            'STEP3
            DataGridView_STP4.Rows(0).Cells(3).Value = getPV("1500")        '運転状態
            ' STEP3 block: base 1500, shown in DataGridView_STP4, with the same offsets and row
            ' layout.
            Dim mode1502 As String = getPV("1502")
            ' The blocks are filled in ascending step order. If an indexer throws while
            ' DataGridView_STP4 is being filled, STEP0 to STEP2 already show new values, and STEP3
            ' to STEP7 keep at least some of their old ones.
            If mode1502 = "0" Then
                DataGridView_STP4.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1502 = "1" Then
                DataGridView_STP4.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1502 = "2" Then
                DataGridView_STP4.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1502 = "3" Then
                DataGridView_STP4.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' 1504 = 1500 + 04, row 2.
            DataGridView_STP4.Rows(2).Cells(3).Value = getPVdecimal("1504") 'ステップ運転時間
            DataGridView_STP4.Rows(3).Cells(3).Value = getPV("1506")        'ステップジャンプ先
            ' The first alarm set of STEP3 spans 1508 to 151A, in rows 4 to 13.
            If getPV("1508") = "0" Then
                ' Alarm type 1508 goes to row 4. Its cost, one to eleven reads, follows the code
                ' value as in the other steps.
                DataGridView_STP4.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1508") = "1" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1508") = "2" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1508") = "3" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1508") = "4" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1508") = "5" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1508") = "6" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1508") = "7" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1508") = "8" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1508") = "9" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1508") = "10" Then
                DataGridView_STP4.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' 150A, offset 0A hex = 10, goes to row 5. It is written whatever code the alarm-type
            ' chain found.
            DataGridView_STP4.Rows(5).Cells(3).Value = getPVdecimal("150A") '警報値_L
            DataGridView_STP4.Rows(6).Cells(3).Value = getPVdecimal("150C") '警報値_H
            If getPV("150E") = "0" Then
                DataGridView_STP4.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("150E") = "1" Then
                DataGridView_STP4.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1510") = "0" Then
                DataGridView_STP4.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1510") = "1" Then
                DataGridView_STP4.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1512") = "0" Then
                DataGridView_STP4.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1512") = "1" Then
                DataGridView_STP4.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1514") = "0" Then
                DataGridView_STP4.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1514") = "1" Then
                DataGridView_STP4.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1514") = "2" Then
                DataGridView_STP4.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1514") = "3" Then
                DataGridView_STP4.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1514") = "4" Then
                DataGridView_STP4.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' 1516, offset 16 hex = 22, goes to row 11.
            DataGridView_STP4.Rows(11).Cells(3).Value = getPVdecimal("1516") '給気温度
            DataGridView_STP4.Rows(12).Cells(3).Value = getPVdecimal("1518") '微分増幅率%値
            DataGridView_STP4.Rows(13).Cells(3).Value = getPVdecimal("151A") '微分時間(DT)[秒]
            ' The second alarm set of STEP3 spans 151C to 152E, in rows 14 to 23.
            If getPV("151C") = "0" Then
                ' 151C, offset 1C hex = 28, goes to row 14, the start of the second set of STEP3.
                DataGridView_STP4.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("151C") = "1" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("151C") = "2" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("151C") = "3" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("151C") = "4" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("151C") = "5" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("151C") = "6" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("151C") = "7" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("151C") = "8" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("151C") = "9" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("151C") = "10" Then
                DataGridView_STP4.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP4.Rows(15).Cells(3).Value = getPVdecimal("151E") '警報値_L
            ' 1520, offset 20 hex = 32, goes to row 16.
            DataGridView_STP4.Rows(16).Cells(3).Value = getPVdecimal("1520") '警報値_H
            If getPV("1522") = "0" Then
                DataGridView_STP4.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1522") = "1" Then
                DataGridView_STP4.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1524") = "0" Then
                DataGridView_STP4.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1524") = "1" Then
                DataGridView_STP4.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1526") = "0" Then
                DataGridView_STP4.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1526") = "1" Then
                DataGridView_STP4.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1528") = "0" Then
                DataGridView_STP4.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1528") = "1" Then
                DataGridView_STP4.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1528") = "2" Then
                DataGridView_STP4.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1528") = "3" Then
                DataGridView_STP4.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1528") = "4" Then
                DataGridView_STP4.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' 152A = 1500 + 2A, and 2A hex is 42, so the value goes to row 21.
            DataGridView_STP4.Rows(21).Cells(3).Value = getPVdecimal("152A") '給気温度
            DataGridView_STP4.Rows(22).Cells(3).Value = getPVdecimal("152C") '微分増幅率%値
            DataGridView_STP4.Rows(23).Cells(3).Value = getPVdecimal("152E") '微分時間(DT)[秒]

            'STEP4
            DataGridView_STP5.Rows(0).Cells(3).Value = getPV("1600")        '運転状態
            ' STEP4 block: base 1600, shown in DataGridView_STP5, with the same offsets and row
            ' layout.
            Dim mode1602 As String = getPV("1602")
            ' The STEP4 base is 1200 + 4 × 100 hex = 1600, so the mode is at 1602, in row 1. In
            ' the same way, the base of any step n from 0 to 7 is 1200 + n × 100 hex.
            If mode1602 = "0" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1602 = "1" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1602 = "2" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1602 = "3" Then
                DataGridView_STP5.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' 1604 goes to row 2.
            DataGridView_STP5.Rows(2).Cells(3).Value = getPVdecimal("1604") 'ステップ運転時間
            DataGridView_STP5.Rows(3).Cells(3).Value = getPV("1606")        'ステップジャンプ先
            ' The first alarm set of STEP4 spans 1608 to 161A, in rows 4 to 13.
            If getPV("1608") = "0" Then
                ' Alarm type 1608 goes to row 4.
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
            ' 160A goes to row 5, the low alarm of the first set.
            DataGridView_STP5.Rows(5).Cells(3).Value = getPVdecimal("160A") '警報値_L
            DataGridView_STP5.Rows(6).Cells(3).Value = getPVdecimal("160C") '警報値_H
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
            ' 1616 goes to row 11, the first of the three unconditional tail fields of the first
            ' set.
            DataGridView_STP5.Rows(11).Cells(3).Value = getPVdecimal("1616") '給気温度
            DataGridView_STP5.Rows(12).Cells(3).Value = getPVdecimal("1618") '微分増幅率%値
            DataGridView_STP5.Rows(13).Cells(3).Value = getPVdecimal("161A") '微分時間(DT)[秒]
            ' The second alarm set of STEP4 spans 161C to 162E, in rows 14 to 23.
            If getPV("161C") = "0" Then
                ' 161C goes to row 14, 14 hex above 1608 and ten rows below it.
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
            DataGridView_STP5.Rows(15).Cells(3).Value = getPVdecimal("161E") '警報値_L
            ' 1620 goes to row 16 (20 hex = 32, divided by two).
            DataGridView_STP5.Rows(16).Cells(3).Value = getPVdecimal("1620") '警報値_H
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
            ' 162A goes to row 21 (2A hex = 42, divided by two).
            DataGridView_STP5.Rows(21).Cells(3).Value = getPVdecimal("162A") '給気温度
            DataGridView_STP5.Rows(22).Cells(3).Value = getPVdecimal("162C") '微分増幅率%値
            ' 162E goes to row 23, the last STEP4 field.
            DataGridView_STP5.Rows(23).Cells(3).Value = getPVdecimal("162E") '微分時間(DT)[秒]

            'STEP5
            DataGridView_STP6.Rows(0).Cells(3).Value = getPV("1700")        '運転状態
            ' STEP5 block: base 1700, shown in DataGridView_STP6, with the same offsets and row
            ' layout.
            Dim mode1702 As String = getPV("1702")
            ' The STEP5 base is 1200 + 5 × 100 hex = 1700, so the mode is at 1702, in row 1.
            If mode1702 = "0" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1702 = "1" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1702 = "2" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1702 = "3" Then
                DataGridView_STP6.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' 1704 goes to row 2 through getPVdecimal.
            DataGridView_STP6.Rows(2).Cells(3).Value = getPVdecimal("1704") 'ステップ運転時間
            DataGridView_STP6.Rows(3).Cells(3).Value = getPV("1706")        'ステップジャンプ先
            ' The first alarm set of STEP5 spans 1708 to 171A, in rows 4 to 13.
            If getPV("1708") = "0" Then
                ' Alarm type 1708 goes to row 4. A reply of "7" costs eight reads and writes the
                ' upper-lower deviation label.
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
            ' 170A goes to row 5.
            DataGridView_STP6.Rows(5).Cells(3).Value = getPVdecimal("170A") '警報値_L
            DataGridView_STP6.Rows(6).Cells(3).Value = getPVdecimal("170C") '警報値_H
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
            ' 1716 goes to row 11.
            DataGridView_STP6.Rows(11).Cells(3).Value = getPVdecimal("1716") '給気温度
            DataGridView_STP6.Rows(12).Cells(3).Value = getPVdecimal("1718") '微分増幅率%値
            DataGridView_STP6.Rows(13).Cells(3).Value = getPVdecimal("171A") '微分時間(DT)[秒]
            ' The second alarm set of STEP5 spans 171C to 172E, in rows 14 to 23.
            If getPV("171C") = "0" Then
                ' 171C goes to row 14, the second alarm type of STEP5.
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
            DataGridView_STP6.Rows(15).Cells(3).Value = getPVdecimal("171E") '警報値_L
            ' 1720 goes to row 16.
            DataGridView_STP6.Rows(16).Cells(3).Value = getPVdecimal("1720") '警報値_H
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
            ' 172A goes to row 21.
            DataGridView_STP6.Rows(21).Cells(3).Value = getPVdecimal("172A") '給気温度
            DataGridView_STP6.Rows(22).Cells(3).Value = getPVdecimal("172C") '微分増幅率%値
            ' 172E goes to row 23 and closes STEP5. Addresses 1730 to 17FF are not read.
            DataGridView_STP6.Rows(23).Cells(3).Value = getPVdecimal("172E") '微分時間(DT)[秒]

            'STEP6
            DataGridView_STP7.Rows(0).Cells(3).Value = getPV("1800")        '運転状態
            ' STEP6 block: base 1800, shown in DataGridView_STP7, with the same offsets and row
            ' layout.
            Dim mode1802 As String = getPV("1802")
            ' The STEP6 base is 1200 + 6 × 100 hex = 1800, so the mode is at 1802, in row 1.
            If mode1802 = "0" Then
                DataGridView_STP7.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1802 = "1" Then
                DataGridView_STP7.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1802 = "2" Then
                DataGridView_STP7.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1802 = "3" Then
                DataGridView_STP7.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' 1804 goes to row 2.
            DataGridView_STP7.Rows(2).Cells(3).Value = getPVdecimal("1804") 'ステップ運転時間
            DataGridView_STP7.Rows(3).Cells(3).Value = getPV("1806")        'ステップジャンプ先
            ' The first alarm set of STEP6 spans 1808 to 181A, in rows 4 to 13.
            If getPV("1808") = "0" Then
                ' Alarm type 1808 goes to row 4.
                DataGridView_STP7.Rows(4).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("1808") = "1" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("1808") = "2" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("1808") = "3" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("1808") = "4" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("1808") = "5" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("1808") = "6" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("1808") = "7" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("1808") = "8" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("1808") = "9" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("1808") = "10" Then
                DataGridView_STP7.Rows(4).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            ' 180A goes to row 5.
            DataGridView_STP7.Rows(5).Cells(3).Value = getPVdecimal("180A") '警報値_L
            DataGridView_STP7.Rows(6).Cells(3).Value = getPVdecimal("180C") '警報値_H
            If getPV("180E") = "0" Then
                DataGridView_STP7.Rows(7).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("180E") = "1" Then
                DataGridView_STP7.Rows(7).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1810") = "0" Then
                DataGridView_STP7.Rows(8).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1810") = "1" Then
                DataGridView_STP7.Rows(8).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1812") = "0" Then
                DataGridView_STP7.Rows(9).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1812") = "1" Then
                DataGridView_STP7.Rows(9).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1814") = "0" Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1814") = "1" Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1814") = "2" Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1814") = "3" Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1814") = "4" Then
                DataGridView_STP7.Rows(10).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' 1816 goes to row 11.
            DataGridView_STP7.Rows(11).Cells(3).Value = getPVdecimal("1816") '給気温度
            DataGridView_STP7.Rows(12).Cells(3).Value = getPVdecimal("1818") '微分増幅率%値
            DataGridView_STP7.Rows(13).Cells(3).Value = getPVdecimal("181A") '微分時間(DT)[秒]
            ' The second alarm set of STEP6 spans 181C to 182E, in rows 14 to 23.
            If getPV("181C") = "0" Then
                ' 181C goes to row 14.
                DataGridView_STP7.Rows(14).Cells(3).Value = "0：(警報なし)"
            ElseIf getPV("181C") = "1" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "1：(絶対値上限警報)"
            ElseIf getPV("181C") = "2" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "2：(絶対値下限警報)"
            ElseIf getPV("181C") = "3" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "3：(待機シーケンス付き絶対値上限警報)"
            ElseIf getPV("181C") = "4" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "4：(待機シーケンス付き絶対値下限警報)"
            ElseIf getPV("181C") = "5" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "5：(偏差上限警報)"
            ElseIf getPV("181C") = "6" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "6：(偏差下限警報)"
            ElseIf getPV("181C") = "7" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "7：(偏差上下限警報)"
            ElseIf getPV("181C") = "8" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "8：(待機シーケンス付き偏差上限警報)"
            ElseIf getPV("181C") = "9" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "9：(待機シーケンス付き偏差下限警報)"
            ElseIf getPV("181C") = "10" Then
                DataGridView_STP7.Rows(14).Cells(3).Value = "10：(待機シーケンス付き偏差上下限警報)"
            End If
            DataGridView_STP7.Rows(15).Cells(3).Value = getPVdecimal("181E") '警報値_L
            ' 1820 goes to row 16.
            DataGridView_STP7.Rows(16).Cells(3).Value = getPVdecimal("1820") '警報値_H
            If getPV("1822") = "0" Then
                DataGridView_STP7.Rows(17).Cells(3).Value = "OFF：自己保持なし"
            ElseIf getPV("1822") = "1" Then
                DataGridView_STP7.Rows(17).Cells(3).Value = "ON：自己保持あり"
            End If
            If getPV("1824") = "0" Then
                DataGridView_STP7.Rows(18).Cells(3).Value = "OFF：警報表示しない"
            ElseIf getPV("1824") = "1" Then
                DataGridView_STP7.Rows(18).Cells(3).Value = "ON：警報表示する"
            End If
            If getPV("1826") = "0" Then
                DataGridView_STP7.Rows(19).Cells(3).Value = "OFF：出力しない"
            ElseIf getPV("1826") = "1" Then
                DataGridView_STP7.Rows(19).Cells(3).Value = "ON：出力する"
            End If
            If getPV("1828") = "0" Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "0：(出力なし)"
            ElseIf getPV("1828") = "1" Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "1：(絶対値出力)"
            ElseIf getPV("1828") = "2" Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "2：(待機シーケンス付き絶対値出力)"
            ElseIf getPV("1828") = "3" Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "3：(偏差出力)"
            ElseIf getPV("1828") = "4" Then
                DataGridView_STP7.Rows(20).Cells(3).Value = "4：(待機シーケンス付き偏差出力)"
            End If
            ' 182A goes to row 21.
            DataGridView_STP7.Rows(21).Cells(3).Value = getPVdecimal("182A") '給気温度
            DataGridView_STP7.Rows(22).Cells(3).Value = getPVdecimal("182C") '微分増幅率%値
            ' 182E goes to row 23, the last STEP6 field.
            DataGridView_STP7.Rows(23).Cells(3).Value = getPVdecimal("182E") '微分時間(DT)[秒]

            'STEP7
            DataGridView_STP8.Rows(0).Cells(3).Value = getPV("1900")        '運転状態
            ' STEP7 block: base 1900, shown in DataGridView_STP8. This is the last step read, so
            ' adding a step means a new grid and a new block at base 1A00 with the same offsets.
            Dim mode1902 As String = getPV("1902")
            ' The STEP7 base is 1200 + 7 × 100 hex = 1900, so the mode is at 1902, in row 1 of
            ' DataGridView_STP8.
            If mode1902 = "0" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "0：熱風運転"
            ElseIf mode1902 = "1" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf mode1902 = "2" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "2：停止"
            ElseIf mode1902 = "3" Then
                DataGridView_STP8.Rows(1).Cells(3).Value = "3：プログラム終了"
            End If
            ' 1904 goes to row 2.
            DataGridView_STP8.Rows(2).Cells(3).Value = getPVdecimal("1904") 'ステップ運転時間
            ' 1906 goes to row 3 as raw getPV text.
            DataGridView_STP8.Rows(3).Cells(3).Value = getPV("1906")        'ステップジャンプ先
            ' The first alarm set of STEP7 spans 1908 to 191A, in rows 4 to 13.
            If getPV("1908") = "0" Then
                ' Alarm type 1908 goes to row 4.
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
            ' 190A goes to row 5.
            DataGridView_STP8.Rows(5).Cells(3).Value = getPVdecimal("190A") '警報値_L
            DataGridView_STP8.Rows(6).Cells(3).Value = getPVdecimal("190C") '警報値_H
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
            ' 1916 goes to row 11.
            DataGridView_STP8.Rows(11).Cells(3).Value = getPVdecimal("1916") '給気温度
            DataGridView_STP8.Rows(12).Cells(3).Value = getPVdecimal("1918") '微分増幅率%値
            DataGridView_STP8.Rows(13).Cells(3).Value = getPVdecimal("191A") '微分時間(DT)[秒]
            ' The second alarm set of STEP7 spans 191C to 192E, in rows 14 to 23.
            If getPV("191C") = "0" Then
                ' 191C goes to row 14, the second alarm type of the last step.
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
            DataGridView_STP8.Rows(15).Cells(3).Value = getPVdecimal("191E") '警報値_L
            ' 1920 goes to row 16.
            DataGridView_STP8.Rows(16).Cells(3).Value = getPVdecimal("1920") '警報値_H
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
            ' 192A goes to row 21 (2A hex = 42, divided by two).
            DataGridView_STP8.Rows(21).Cells(3).Value = getPVdecimal("192A") '給気温度
            ' 192C has offset 2C hex = 44, so it goes to row 22.
            DataGridView_STP8.Rows(22).Cells(3).Value = getPVdecimal("192C") '微分増幅率%値
            ' 192E is the last address read. The handler ends here without touching the timer
            ' again.
            DataGridView_STP8.Rows(23).Cells(3).Value = getPVdecimal("192E") '微分時間(DT)[秒]

        Else
            ' Nothing is read on this path, and every grid keeps the values from the previous
            ' successful click.
            MsgBox("USB通信ポート接続されていません。")

        End If

    End Sub

End Class
