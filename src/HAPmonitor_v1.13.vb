Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the setting group shown in DataGridView_SET5 and fills each row with a readable label.
    ''' Column 3 holds the setting's value and column 5 its display flag. The grid must already have
    ''' at least 32 rows, or the row index throws ArgumentOutOfRangeException.
    ''' </summary>
    Private Sub Button_read_SET5_Click(sender As Object, e As EventArgs) Handles Button_read_SET5.Click
        'ポートが開いている場合
        If SerialPort1.IsOpen Then
            'タイマーを停止
            Timer_getTemp.Enabled = False

            ' Each ElseIf calls getPV again, so one setting can be fetched twice. A returned value
            ' that matches none of the listed codes leaves the cell with whatever it held before.
            ' The same holds for every If/ElseIf block below.
            If getPV("0500") = "0" Then
                ' The comparison is exact text equality, so a reply that differs only in padding
                ' or a leading zero, such as "00", counts as no match.
                DataGridView_SET5.Rows(0).Cells(3).Value = "0：無効"
            ElseIf getPV("0500") = "1" Then
                ' Mode labels keep the raw code before the full-width colon, so the cell still
                ' shows the number that was read next to its meaning.
                DataGridView_SET5.Rows(0).Cells(3).Value = "1：有効"
            End If

            ' Display flags all map "0" to OFF (hidden) and "1" to ON (shown).
            If getPV("3502") = "0" Then
                ' Flag cells receive label strings rather than booleans or digits, so any code
                ' that reads column 5 back has to compare against these exact texts.
                DataGridView_SET5.Rows(0).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3502") = "1" Then
                DataGridView_SET5.Rows(0).Cells(5).Value = "ON：表示"
            End If

            ' Trace for a reply of "1": the If call returns "1" and fails the "0" test. The ElseIf
            ' then makes a second getPV("0502") call, and row 1 gets the second label only if that
            ' reply is also "1".
            If getPV("0502") = "0" Then
                DataGridView_SET5.Rows(1).Cells(3).Value = "0：ノーマルPID"
            ElseIf getPV("0502") = "1" Then
                DataGridView_SET5.Rows(1).Cells(3).Value = "1：ｵｰﾊﾞｰｼｭｰﾄ抑制"
            End If

            ' Flag addresses count up by 2 in hexadecimal from 3502 for row 0. For rows 0 to 9 the
            ' flag is 3502 plus twice the row index, so row 1 gives 3504 and row 5 gives 350C.
            If getPV("3504") = "0" Then
                DataGridView_SET5.Rows(1).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3504") = "1" Then
                DataGridView_SET5.Rows(1).Cells(5).Value = "ON：表示"
            End If

            ' This setting has three levels, 0 to 2, rather than an on/off pair.
            If getPV("0504") = "0" Then
                ' A value of "2" is matched only on the third getPV("0504") call, after both
                ' earlier comparisons have failed and each has made its own call.
                DataGridView_SET5.Rows(2).Cells(3).Value = "0（抑制：弱）"
            ElseIf getPV("0504") = "1" Then
                DataGridView_SET5.Rows(2).Cells(3).Value = "1（抑制：中）"
            ElseIf getPV("0504") = "2" Then
                ' A reply of "3" or higher matches no branch, so row 2's column 3 keeps its
                ' previous text.
                DataGridView_SET5.Rows(2).Cells(3).Value = "2（抑制：強）"
            End If

            ' Counting every branch, one click makes between 62 and 100 calls to getPV and
            ' getPVdecimal, depending on which comparisons match. All of them run one after
            ' another inside this click handler on the UI thread.
            If getPV("3506") = "0" Then
                DataGridView_SET5.Rows(2).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3506") = "1" Then
                DataGridView_SET5.Rows(2).Cells(5).Value = "ON：表示"
            End If

            ' Numeric settings go through getPVdecimal. Rows 3 to 5 also clear column 4, which no
            ' other row touches.
            DataGridView_SET5.Rows(3).Cells(3).Value = getPVdecimal("0506")
            ' Column 4 is blanked on every press of the button, so anything placed there for rows
            ' 3 to 5 is lost on each read.
            DataGridView_SET5.Rows(3).Cells(4).Value = ""

            If getPV("3508") = "0" Then
                DataGridView_SET5.Rows(3).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3508") = "1" Then
                DataGridView_SET5.Rows(3).Cells(5).Value = "ON：表示"
            End If

            ' Up to row 6, each value address is 0500 plus twice the row index in hexadecimal, so
            ' row 4 gives 0508, the same step the flag column uses.
            DataGridView_SET5.Rows(4).Cells(3).Value = getPVdecimal("0508")
            DataGridView_SET5.Rows(4).Cells(4).Value = ""

            If getPV("350A") = "0" Then
                DataGridView_SET5.Rows(4).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("350A") = "1" Then
                DataGridView_SET5.Rows(4).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(5).Cells(3).Value = getPVdecimal("050A")
            DataGridView_SET5.Rows(5).Cells(4).Value = ""

            If getPV("350C") = "0" Then
                DataGridView_SET5.Rows(5).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("350C") = "1" Then
                DataGridView_SET5.Rows(5).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(6).Cells(3).Value = getPVdecimal("050C")

            If getPV("350E") = "0" Then
                DataGridView_SET5.Rows(6).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("350E") = "1" Then
                DataGridView_SET5.Rows(6).Cells(5).Value = "ON：表示"
            End If

            ' Row 7 takes its source from the same setting as row 0. Mode "0" reads 0002 and mode
            ' "1" reads 050E. Any other mode leaves row 7 unchanged.
            If getPV("0500") = "0" Then
                ' Address 0002 lies outside the 05xx and 35xx ranges that the rest of this handler
                ' reads. Row 0's reply is not reused here, so rows 0 and 7 are decided by separate
                ' calls.
                DataGridView_SET5.Rows(7).Cells(3).Value = getPVdecimal("0002")
            ElseIf getPV("0500") = "1" Then
                ' In mode "1", address 050E continues the 0500-plus-twice-the-row sequence (row 7
                ' gives 050E), so only mode "0" leaves that pattern.
                DataGridView_SET5.Rows(7).Cells(3).Value = getPVdecimal("050E")
            End If

            If getPV("3510") = "0" Then
                DataGridView_SET5.Rows(7).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3510") = "1" Then
                DataGridView_SET5.Rows(7).Cells(5).Value = "ON：表示"
            End If


            ' From here on, value addresses no longer follow the row index. Address 0510 is never
            ' read and row 8 takes 0512, so moving or inserting a row means editing its addresses
            ' by hand.
            DataGridView_SET5.Rows(8).Cells(3).Value = getPVdecimal("0512")

            If getPV("3512") = "0" Then
                DataGridView_SET5.Rows(8).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3512") = "1" Then
                DataGridView_SET5.Rows(8).Cells(5).Value = "ON：表示"
            End If

            ' A second gap: 0514 is skipped and row 9 reads 0516.
            DataGridView_SET5.Rows(9).Cells(3).Value = getPVdecimal("0516")

            If getPV("3514") = "0" Then
                DataGridView_SET5.Rows(9).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3514") = "1" Then
                DataGridView_SET5.Rows(9).Cells(5).Value = "ON：表示"
            End If

            ' Row 10 jumps to 051C, leaving 0518 and 051A unread. After this the value addresses
            ' run in steps of 2 again through row 22, ending at 0534.
            DataGridView_SET5.Rows(10).Cells(3).Value = getPVdecimal("051C")

            ' The flag sequence also skips one address, 3516. From row 10 on, the flag is 3502
            ' plus twice (row index + 1): row 10 gives 3518 and row 31 gives 3542.
            If getPV("3518") = "0" Then
                DataGridView_SET5.Rows(10).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3518") = "1" Then
                DataGridView_SET5.Rows(10).Cells(5).Value = "ON：表示"
            End If

            ' This row uses getPV instead of getPVdecimal, so it shows the returned text as is.
            ' The same applies to the rows for 0520, 0524, 0526, 052A and 052C.
            DataGridView_SET5.Rows(11).Cells(3).Value = getPV("051E")

            If getPV("351A") = "0" Then
                DataGridView_SET5.Rows(11).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("351A") = "1" Then
                DataGridView_SET5.Rows(11).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(12).Cells(3).Value = getPV("0520")

            If getPV("351C") = "0" Then
                DataGridView_SET5.Rows(12).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("351C") = "1" Then
                DataGridView_SET5.Rows(12).Cells(5).Value = "ON：表示"
            End If

            ' Row 13 sits between raw-text rows but goes through getPVdecimal. Rows 11 to 18
            ' therefore mix raw replies (rows 11, 12, 14, 15, 17, 18) with converted ones (rows
            ' 13, 16).
            DataGridView_SET5.Rows(13).Cells(3).Value = getPVdecimal("0522")

            If getPV("351E") = "0" Then
                DataGridView_SET5.Rows(13).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("351E") = "1" Then
                DataGridView_SET5.Rows(13).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(14).Cells(3).Value = getPV("0524")

            If getPV("3520") = "0" Then
                DataGridView_SET5.Rows(14).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3520") = "1" Then
                DataGridView_SET5.Rows(14).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(15).Cells(3).Value = getPV("0526")

            If getPV("3522") = "0" Then
                DataGridView_SET5.Rows(15).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3522") = "1" Then
                DataGridView_SET5.Rows(15).Cells(5).Value = "ON：表示"
            End If


            DataGridView_SET5.Rows(16).Cells(3).Value = getPVdecimal("0528")

            If getPV("3524") = "0" Then
                DataGridView_SET5.Rows(16).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3524") = "1" Then
                DataGridView_SET5.Rows(16).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(17).Cells(3).Value = getPV("052A")

            If getPV("3526") = "0" Then
                DataGridView_SET5.Rows(17).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3526") = "1" Then
                DataGridView_SET5.Rows(17).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(18).Cells(3).Value = getPV("052C")

            If getPV("3528") = "0" Then
                DataGridView_SET5.Rows(18).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3528") = "1" Then
                DataGridView_SET5.Rows(18).Cells(5).Value = "ON：表示"
            End If

            ' Rows 19 to 22 are all converted, with value addresses 052E, 0530, 0532 and 0534.
            DataGridView_SET5.Rows(19).Cells(3).Value = getPVdecimal("052E")

            If getPV("352A") = "0" Then
                DataGridView_SET5.Rows(19).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("352A") = "1" Then
                DataGridView_SET5.Rows(19).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(20).Cells(3).Value = getPVdecimal("0530")

            If getPV("352C") = "0" Then
                DataGridView_SET5.Rows(20).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("352C") = "1" Then
                DataGridView_SET5.Rows(20).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(21).Cells(3).Value = getPVdecimal("0532")

            If getPV("352E") = "0" Then
                DataGridView_SET5.Rows(21).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("352E") = "1" Then
                DataGridView_SET5.Rows(21).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(22).Cells(3).Value = getPVdecimal("0534")

            If getPV("3530") = "0" Then
                DataGridView_SET5.Rows(22).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3530") = "1" Then
                DataGridView_SET5.Rows(22).Cells(5).Value = "ON：表示"
            End If

            ' Rows 23 and 24 only get their display flag. Column 3 is never written for them here.
            If getPV("3532") = "0" Then
                ' Between row 22's 0534 and row 25's 053A, the addresses 0536 and 0538 are not
                ' requested anywhere in this handler.
                DataGridView_SET5.Rows(23).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3532") = "1" Then
                DataGridView_SET5.Rows(23).Cells(5).Value = "ON：表示"
            End If

            If getPV("3534") = "0" Then
                DataGridView_SET5.Rows(24).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3534") = "1" Then
                DataGridView_SET5.Rows(24).Cells(5).Value = "ON：表示"
            End If

            ' Row 25 resumes at 053A, and rows 25 to 30 then run from 053A to 0544 in steps of 2.
            ' Row 26 is the only value scaled, and VB's / divides as floating point, so 253
            ' becomes 2.53 rather than 2.
            DataGridView_SET5.Rows(25).Cells(3).Value = getPVdecimal("053A")

            If getPV("3536") = "0" Then
                DataGridView_SET5.Rows(25).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3536") = "1" Then
                DataGridView_SET5.Rows(25).Cells(5).Value = "ON：表示"
            End If

            ' The raw reading is divided by 100 before display. For example, a reading of 250
            ' shows as 2.5.
            DataGridView_SET5.Rows(26).Cells(3).Value = getPVdecimal("053C") / 100

            If getPV("3538") = "0" Then
                DataGridView_SET5.Rows(26).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3538") = "1" Then
                DataGridView_SET5.Rows(26).Cells(5).Value = "ON：表示"
            End If

            ' Rows 27 to 29 pass getPVdecimal's result straight into the cell with no scaling,
            ' unlike row 26.
            DataGridView_SET5.Rows(27).Cells(3).Value = getPVdecimal("053E")

            If getPV("353A") = "0" Then
                DataGridView_SET5.Rows(27).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("353A") = "1" Then
                DataGridView_SET5.Rows(27).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(28).Cells(3).Value = getPVdecimal("0540")

            If getPV("353C") = "0" Then
                DataGridView_SET5.Rows(28).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("353C") = "1" Then
                DataGridView_SET5.Rows(28).Cells(5).Value = "ON：表示"
            End If

            DataGridView_SET5.Rows(29).Cells(3).Value = getPVdecimal("0542")

            If getPV("353E") = "0" Then
                DataGridView_SET5.Rows(29).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("353E") = "1" Then
                DataGridView_SET5.Rows(29).Cells(5).Value = "ON：表示"
            End If

            ' Row 30's value is itself an on/off setting, so it gets ON/OFF labels instead of a
            ' number.
            If getPV("0544") = "0" Then
                ' Row 0 also shows a 0/1 enable choice, but its labels begin with the digit. Row
                ' 30's begin with OFF or ON, so equal codes read differently in the two rows.
                DataGridView_SET5.Rows(30).Cells(3).Value = "OFF：無効"
            ElseIf getPV("0544") = "1" Then
                DataGridView_SET5.Rows(30).Cells(3).Value = "ON：有効"
            End If

            If getPV("3540") = "0" Then
                DataGridView_SET5.Rows(30).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3540") = "1" Then
                DataGridView_SET5.Rows(30).Cells(5).Value = "ON：表示"
            End If


            ' Row 31, the last row written, also only gets its display flag.
            If getPV("3542") = "0" Then
                ' 3542 is the last flag address read. No value address is requested for row 31,
                ' and rows past 31 are never touched, even when the grid has more of them.
                DataGridView_SET5.Rows(31).Cells(5).Value = "OFF：非表示"
            ElseIf getPV("3542") = "1" Then
                DataGridView_SET5.Rows(31).Cells(5).Value = "ON：表示"
            End If


        Else
            'ポートが開いていない場合
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

End Class
