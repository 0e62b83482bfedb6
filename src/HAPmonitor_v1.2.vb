Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Connect/disconnect toggle. On connect it opens SerialPort1 with the chosen line settings,
    ''' starts the polling timers, shows the settings tabs and refills every settings and program
    ''' grid. This fill runs on every successful connect, not once at load. On disconnect it stops
    ''' the polling and logging timers, closes the port, unlocks the line settings and hides the tabs.
    ''' </summary>
    Private Sub Button_COMconnect_Click_1(sender As Object, e As EventArgs) Handles Button_COMconnect.Click
        ' The button caption holds the connection state. "接続" means closed; any other caption
        ' takes the disconnect branch. The caption written after a successful open and the one
        ' restored on disconnect must match this literal exactly, or the toggle stops working.
        If Button_COMconnect.Text = "接続" Then

            'Comportオープン
            Dim baudrate As String
            ' baudrate is a String that holds a number; assigning it to SerialPort1.BaudRate
            ' converts it back. If the combo text matches none of the four entries, the variable
            ' stays Nothing, which converts to 0. BaudRate rejects 0 with an exception inside the
            ' Try, so nothing opens.
            If ComboBox_BaudRate.Text = "4800bps" Then
                ' This assignment compiles only with Option Strict Off. The Integer literal is
                ' stored as the text "4800", and the BaudRate assignment inside the Try turns that
                ' text back into a number. The round trip loses nothing for the four rates
                ' offered, because each one is a plain whole number with no decimal part.
                baudrate = 4800
            ElseIf ComboBox_BaudRate.Text = "9600bps" Then
                ' At 9600 bps, a frame of one start bit, eight data bits and one stop bit takes 10
                ' bit times. The line then carries at most 960 characters a second, about 1.04 ms
                ' per character. This bounds how quickly any request and reply can pass.
                baudrate = 9600
            ElseIf ComboBox_BaudRate.Text = "19200bps" Then
                ' At 19200 bps the same 10-bit frame takes about 0.52 ms. That allows up to 1920
                ' characters a second, twice the 9600 figure.
                baudrate = 19200
            ElseIf ComboBox_BaudRate.Text = "38400bps" Then
                ' 38400 bps is the highest rate this chain recognises, and a 10-bit frame then
                ' lasts about 0.26 ms. Offering another rate needs both a combo entry and a
                ' matching branch here with identical text. Otherwise the new entry falls into the
                ' unmatched case and the open fails.
                baudrate = 38400
            End If

            ' Like baudrate, this String holds a number as text. Only "7" or "8" can be stored,
            ' because these are the only two combo texts tested below.
            Dim databits As String
            ' SerialPort accepts 5 to 8 data bits. An unmatched text leaves Nothing, which
            ' converts to 0 and is rejected when assigned.
            If ComboBox_DataBits.Text = "7bit" Then
                ' A frame of one start bit, seven data bits, one parity bit and one stop bit is 1
                ' + 7 + 1 + 1 = 10 bits. That is the same length as eight data bits with no parity
                ' and one stop bit, so the per-character times given for each rate still apply.
                databits = 7
            ElseIf ComboBox_DataBits.Text = "8bit" Then
                ' Eight data bits carry a whole byte, so values 0 to 255 pass unchanged. With
                ' seven data bits, only values 0 to 127 can be sent as they are.
                databits = 8
            End If

            ' Holds the parity choice as the enum's number in text form. It becomes a Parity value
            ' only when it is assigned inside the Try, so nothing before that point can fail on
            ' it.
            Dim parity As String
            ' The numbers follow System.IO.Ports.Parity, where None = 0, Odd = 1 and Even = 2,
            ' which is why even maps to 2 and odd to 1. Each test must match the combo item
            ' character for character, including the full-width colon. An unmatched text leaves
            ' Nothing, which converts to 0 (Parity.None), so the port opens without parity instead
            ' of failing.
            If ComboBox_Parity.Text = "none：機能なし" Then
                ' Stored as "0", which becomes Parity.None. An unmatched text produces the same
                ' value, so once the port is open the two cases cannot be told apart.
                parity = 0
            ElseIf ComboBox_Parity.Text = "even：偶数パリティ" Then
                ' Stored as "2", which becomes Parity.Even. The enum is picked by number, not by
                ' name, so writing 1 here would give odd parity with no error or warning.
                parity = 2
            ElseIf ComboBox_Parity.Text = "odd：奇数パリティ" Then
                ' Stored as "1", which becomes Parity.Odd. Both ends of the serial link must use
                ' the same parity, because this setting only changes how this port frames and
                ' checks each character.
                parity = 1
            End If

            ' Holds the stop-bit count as text. It is converted to the StopBits enum only inside
            ' the Try.
            Dim stopbits As String
            ' 1 and 2 are StopBits.One and StopBits.Two. An unmatched text converts to 0
            ' (StopBits.None), which SerialPort refuses to set, so the open fails inside the Try.
            If ComboBox_StopBits.Text = "1bit" Then
                ' Stored as "1". With 8 data bits and no parity, this gives the 10-bit frame used
                ' in the rate figures above.
                stopbits = 1
            ElseIf ComboBox_StopBits.Text = "2bit" Then
                ' Stored as "2". The second stop bit makes each frame one bit longer: 8 data bits
                ' with no parity grow from 10 to 11 bits. At 9600 bps the limit then drops from
                ' 960 to about 873 characters a second.
                stopbits = 2
            End If

            ' Declared as String so the control's text passes through unconverted until the
            ' ReadTimeout assignment turns it into milliseconds.
            Dim timeout As String

            ' The text is used as ReadTimeout in milliseconds; 500 makes a read wait up to half a
            ' second before raising TimeoutException. It stays a String until it is assigned
            ' inside the Try, so an empty or non-numeric text fails there rather than here.
            timeout = NumericUpDown_ReadTimeout.Text

            ' SelectedItem is read rather than Text, so the port name is the value of the chosen
            ' list entry itself. Within this method, the two tests below are the only checks made
            ' on it before it reaches PortName.
            comPORT = ComboBox_comport.SelectedItem

            ' With no selection comPORT is Nothing, and Visual Basic string comparison treats
            ' Nothing as "". No port is opened, and the flow falls through to the tab removal
            ' below.
            If comPORT <> "" Then

                ' The match key for the port name. "COM3" and "COM12" both contain it and go on to
                ' the open.
                Dim sKey As String = "COM"
                ' Only names containing "COM" are opened. String.Contains is case-sensitive, so
                ' "com3" is skipped. A skipped entry shows no message and leaves the timer off.
                If comPORT.Contains(sKey) Then
                    'RS232C open
                    Try

                        'IO.Ports.SerialPort
                        SerialPort1.PortName = comPORT
                        ' Converts the stored text back to an Integer, for example "19200" to
                        ' 19200. PortName was already set on the line before. If the rate is
                        ' rejected, the port object keeps the new name but its earlier rate, data
                        ' bits, parity and stop bits.
                        SerialPort1.BaudRate = baudrate
                        ' Converts "7" or "8" to an Integer. As with the baud rate, a rejected
                        ' value throws here and skips every later assignment as well as the Open
                        ' call.
                        SerialPort1.DataBits = databits
                        ' The String is converted to the Parity enum by its numeric value; for
                        ' example "2" becomes Parity.Even.
                        SerialPort1.Parity = parity
                        ' Converts "1" or "2" to the StopBits enum by number, the same way the
                        ' parity text is converted just above.
                        SerialPort1.StopBits = stopbits
                        ' No flow control is used: neither side waits on RTS/CTS or XON/XOFF.
                        SerialPort1.Handshake = IO.Ports.Handshake.None
                        ' On .NET Framework, Encoding.Default is the system ANSI code page, so any
                        ' text sent or read as strings depends on the PC's regional settings.
                        SerialPort1.Encoding = System.Text.Encoding.Default
                        ' The timeout text is converted here, inside the Try, so a bad value is
                        ' handled the same way as an open failure.
                        SerialPort1.ReadTimeout = timeout

                        ' Any exception from the assignments above or from Open goes to the empty
                        ' Catch. For example, Open raises UnauthorizedAccessException when another
                        ' program holds the port. No message is shown, the controls stay enabled,
                        ' the caption stays "接続" and the timer stays off, so the tabs are removed
                        ' below.
                        SerialPort1.Open()
                        ' Clears anything left in the transmit buffer so the first poll starts
                        ' with an empty output queue.
                        SerialPort1.DiscardOutBuffer()

                        ' From here on, the next click takes the disconnect branch.
                        Button_COMconnect.Text = "切断"
                        ' In this method the label is written only on this success path and in the
                        ' disconnect branch. After a failed open it keeps the text it had before
                        ' the click.
                        lbl_serial_stat.Text = "USBシリアルポートON"
                        ' The line settings are read only when the port opens. Their controls,
                        ' together with the slave address, stay locked until disconnect so the
                        ' screen matches the open port.
                        NumericUpDown_slaveAdr.Enabled = False
                        ComboBox_BaudRate.Enabled = False
                        ComboBox_DataBits.Enabled = False
                        ComboBox_Parity.Enabled = False
                        ComboBox_StopBits.Enabled = False
                        NumericUpDown_ReadTimeout.Enabled = False
                        ' The port list is the last control locked. While it is disabled, the user
                        ' cannot pick a different port name than the one the open port uses.
                        ComboBox_comport.Enabled = False

                        ' Enabling the timer is the last step inside the Try, so it runs only when
                        ' every property assignment and Open have succeeded. The check after this
                        ' If block depends on that order.
                        Timer_getTemp.Enabled = True

                    Catch ex As Exception

                    End Try

                End If

            End If

        Else
            ' The timers stop before Close so that no later tick reaches a closed port.
            Timer_getTemp.Enabled = False
            ' This timer is not started in this method but is stopped here as well, so a
            ' disconnect ends it whatever started it.
            Timer_getTemp_prog.Enabled = False
            ' In this method Timer_geterr is started in one place only, after the connect message
            ' box. This stop pairs with that start.
            Timer_geterr.Enabled = False
            ' The logging timer is not started in this method. Disabling it here ends logging
            ' together with the connection, whichever handler turned it on.
            Timer_log.Enabled = False
            ' Recording ends as a press of 記録停止 ends it.
            record = False
            ' Both flags are cleared together, and the next line resets the log button caption.
            ' After a disconnect, the flags and the button show the same stopped state.
            recording = False
            Button_start_log.Text = "記録開始"

            ' This branch is reached only after a successful open, because the caption changes
            ' only in that case.
            SerialPort1.Close()

            ' Restoring this caption makes the next click try to open the port again.
            Button_COMconnect.Text = "接続"
            ' The label changes only here and on a successful open, so its text follows the
            ' connect button's caption.
            lbl_serial_stat.Text = "USBシリアルポートOFF"
            ' The slave address is unlocked together with the line settings, because it was locked
            ' in the same step on connect.
            NumericUpDown_slaveAdr.Enabled = True
            ComboBox_BaudRate.Enabled = True
            ComboBox_DataBits.Enabled = True
            ComboBox_Parity.Enabled = True
            ComboBox_StopBits.Enabled = True
            NumericUpDown_ReadTimeout.Enabled = True
            ' A newly chosen port takes effect only at the next Open, because PortName is assigned
            ' just before Open and nowhere else in this method.
            ComboBox_comport.Enabled = True

            ' Pages are removed by reference, so the removal works whatever index each page
            ' currently has.
            TabControl1.TabPages.Remove(TabPage2)
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            ' After these six removals, only the pages not listed here remain. On the next
            ' successful connect, the inserts at indexes 1 to 6 rebuild the same six in a fixed
            ' order.
            TabControl1.TabPages.Remove(TabPage6)

        End If


        ' Timer_getTemp.Enabled is the only record of whether the port opened. It becomes True
        ' only after Open succeeds. A failed open, an unmatched port name and the disconnect
        ' branch all leave it False. Changing where this timer is enabled changes which tabs are
        ' shown.
        If Timer_getTemp.Enabled = False Then
            ' After a disconnect, this repeats the removal above. Removing a page that is not in
            ' the collection does nothing, so the second call raises no error.
            TabControl1.TabPages.Remove(TabPage2)
            ' On a failed open or an unmatched port name the disconnect branch was not taken. For
            ' that click, this block is the only removal that runs.
            TabControl1.TabPages.Remove(TabPage3)
            TabControl1.TabPages.Remove(TabPage7)
            TabControl1.TabPages.Remove(TabPage4)
            TabControl1.TabPages.Remove(TabPage9)
            TabControl1.TabPages.Remove(TabPage6)

        ElseIf Timer_getTemp.Enabled = True Then
            ' MsgBox is modal, so Timer_geterr, the tab inserts and all the grid filling below
            ' wait until the user closes it. Timer_getTemp was already enabled before the box
            ' appears.
            MsgBox("接続しました。")
            ' The error-poll timer starts only on a successful open, and only after the message
            ' box is dismissed.
            Timer_geterr.Enabled = True

            ' Pages go back at fixed indexes 1 to 6, so one page must still sit at index 0, and
            ' each insert relies on the one before it. The resulting tab order is TabPage2,
            ' TabPage3, TabPage7, TabPage4, TabPage9, TabPage6.
            TabControl1.TabPages.Insert(1, TabPage2)
            ' TabPage3 lands at index 2 only because TabPage2 was just placed at index 1. Swapping
            ' any two of these lines changes the visible tab order.
            TabControl1.TabPages.Insert(2, TabPage3)
            TabControl1.TabPages.Insert(3, TabPage7)
            TabControl1.TabPages.Insert(4, TabPage4)
            TabControl1.TabPages.Insert(5, TabPage9)
            ' Any page that already sat at index 1 or beyond is pushed behind these six, so it
            ' ends up after TabPage6.
            TabControl1.TabPages.Insert(6, TabPage6)

            '#運転モード・プログラム設定確認⇒DataGridViewセル内容書き込み
            '##運転モード設定##
            '1.運転モード設定・モニタ

            DataGridView_opdisp.AllowUserToAddRows = False

            ' AllowUserToAddRows is switched off before RowCount so that RowCount counts only data
            ' rows. With it on, the eighth row would be the placeholder row for new entries. On a
            ' later connect the rows already exist, so every cell below is simply overwritten.
            DataGridView_opdisp.RowCount = 8

            ' All grids here use the same columns: 0 name, 1 parameter code, 2 unit, 4 the value
            ' to edit, 6 a show/hide choice. Column 3 is written only where a value is fixed, and
            ' column 5 only in this row.
            DataGridView_opdisp.Rows(0).Cells(0).Value = "温度設定"
            ' The code "SV" also appears in DataGridView_opdisp_prg, DataGridView_SETP and every
            ' step grid from 1 to 8. A code therefore identifies a setting only together with the
            ' grid it sits in.
            DataGridView_opdisp.Rows(0).Cells(1).Value = "SV"
            ' Unit text is for display only. Nothing in this method reads it back or converts
            ' values by it.
            DataGridView_opdisp.Rows(0).Cells(2).Value = "℃"
            ' Column 4 of a numeric row is reset to empty text, so each session starts blank.
            DataGridView_opdisp.Rows(0).Cells(4).Value = ""
            ' This row gets fixed text in columns 5 and 6 and no show/hide combo, so SV has no
            ' display choice.
            DataGridView_opdisp.Rows(0).Cells(5).Value = "― "
            ' Both cells receive "― " with a trailing space, as plain text. Column 6 of row 0
            ' therefore stays a text cell, and code that casts column 6 to a combo cell must leave
            ' this row out.
            DataGridView_opdisp.Rows(0).Cells(6).Value = "― "

            ' Row 1 has the same code "Fr" as row 1 of DataGridView_opdisp_prg. The two grids keep
            ' separate cells, so a value typed in one does not appear in the other.
            DataGridView_opdisp.Rows(1).Cells(0).Value = "周波数設定"
            DataGridView_opdisp.Rows(1).Cells(1).Value = "Fr"
            DataGridView_opdisp.Rows(1).Cells(2).Value = "Hz"
            DataGridView_opdisp.Rows(1).Cells(4).Value = ""
            ' Assigning a new cell replaces the cell in this row only; the column keeps its own
            ' cell type, so other rows stay plain text. A fresh combo cell has no value, so each
            ' connect clears any ON/OFF choice made in the previous session.
            Dim opdispfrdv As New DataGridViewComboBoxCell
            ' The items are plain strings, with ON at index 0 and OFF at index 1. The separator is
            ' the full-width "：", so splitting an item on the ASCII ":" finds nothing.
            opdispfrdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            ' The old cell in this position is dropped together with whatever it held. A reference
            ' to it kept anywhere else no longer points into the grid.
            DataGridView_opdisp.Rows(1).Cells(6) = opdispfrdv

            ' TM here and TM-M in the next row share a prefix, so a StartsWith or Contains test on
            ' "TM" matches both rows. Only an exact comparison tells them apart.
            DataGridView_opdisp.Rows(2).Cells(0).Value = "タイマー設定"
            DataGridView_opdisp.Rows(2).Cells(1).Value = "TM"
            DataGridView_opdisp.Rows(2).Cells(2).Value = "分"
            DataGridView_opdisp.Rows(2).Cells(4).Value = ""
            Dim opdisptmdv As New DataGridViewComboBoxCell
            opdisptmdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            ' Each show/hide combo is a separate object with its own Items list. Editing one row's
            ' list changes no other row.
            DataGridView_opdisp.Rows(2).Cells(6) = opdisptmdv

            DataGridView_opdisp.Rows(3).Cells(0).Value = "タイマー残時間表示"
            DataGridView_opdisp.Rows(3).Cells(1).Value = "TM-M"
            DataGridView_opdisp.Rows(3).Cells(2).Value = "分"
            ' Rows 3, 4 and 7 show a dash in column 4 but stay editable. Only the two CjC rows
            ' below are made ReadOnly.
            DataGridView_opdisp.Rows(3).Cells(4).Value = "‐"
            Dim opdisptmmdv As New DataGridViewComboBoxCell
            opdisptmmdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_opdisp.Rows(3).Cells(6) = opdisptmmdv

            DataGridView_opdisp.Rows(4).Cells(0).Value = "警報用センサーモニター"
            DataGridView_opdisp.Rows(4).Cells(1).Value = "ALPV"
            DataGridView_opdisp.Rows(4).Cells(2).Value = "℃"
            ' The dash in column 4 is the "‐" character, the same one most unit cells use, not the
            ' ASCII "-". Code that parses column 4 as a number must treat this dash as a
            ' placeholder, not as data.
            DataGridView_opdisp.Rows(4).Cells(4).Value = "‐"
            Dim opdispalpvdv As New DataGridViewComboBoxCell
            opdispalpvdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_opdisp.Rows(4).Cells(6) = opdispalpvdv

            DataGridView_opdisp.Rows(5).Cells(0).Value = "温度入力1冷接点補償温度"
            ' CjC1 and CjC2 in the next row differ only in their last digit, and they are the two
            ' locked rows of this grid.
            DataGridView_opdisp.Rows(5).Cells(1).Value = "CjC1"
            DataGridView_opdisp.Rows(5).Cells(2).Value = "℃"
            DataGridView_opdisp.Rows(5).Cells(4).Value = "‐"
            ' ReadOnly blocks user edits only; code can still write the cell.
            DataGridView_opdisp.Rows(5).Cells(4).ReadOnly = True
            Dim opdispcjc1dv As New DataGridViewComboBoxCell
            opdispcjc1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_opdisp.Rows(5).Cells(6) = opdispcjc1dv

            DataGridView_opdisp.Rows(6).Cells(0).Value = "温度入力2冷接点補償温度"
            DataGridView_opdisp.Rows(6).Cells(1).Value = "CjC2"
            DataGridView_opdisp.Rows(6).Cells(2).Value = "℃"
            DataGridView_opdisp.Rows(6).Cells(4).Value = "‐"
            ' Same lock as CjC1. Rows 5 and 6 are the only cells in column 4 of
            ' DataGridView_opdisp that are ReadOnly.
            DataGridView_opdisp.Rows(6).Cells(4).ReadOnly = True
            Dim opdispcjc2dv As New DataGridViewComboBoxCell
            opdispcjc2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_opdisp.Rows(6).Cells(6) = opdispcjc2dv

            DataGridView_opdisp.Rows(7).Cells(0).Value = "制御出力値表示"
            DataGridView_opdisp.Rows(7).Cells(1).Value = "MV"
            ' Row 7 is the last index RowCount 8 allows, and the only row in this grid with the
            ' unit "%".
            DataGridView_opdisp.Rows(7).Cells(2).Value = "%"
            DataGridView_opdisp.Rows(7).Cells(4).Value = "‐"
            Dim optmvdv As New DataGridViewComboBoxCell
            optmvdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            ' With this row, rows 1 to 7 each hold a show/hide combo in column 6, seven in all.
            ' Row 0 holds text in that column.
            DataGridView_opdisp.Rows(7).Cells(6) = optmvdv


            '2.運転モード設定１
            DataGridView_SET1.AllowUserToAddRows = False
            ' Indexes 0 to 6 are exactly the seven rows filled below.
            DataGridView_SET1.RowCount = 7

            ' tMd here and tMdY in row 1 share a prefix, so a prefix match on "tMd" finds both.
            ' Compare the full code.
            DataGridView_SET1.Rows(0).Cells(0).Value = "遅延タイマー有効設定"
            DataGridView_SET1.Rows(0).Cells(1).Value = "tMd"

            ' The unit column uses two dash characters: "‐" in most settings rows and a plain "-"
            ' in dP, tyP, bMd, dlr1, dlr2, PrG and the program grids. Any test on a dash must
            ' accept both.
            DataGridView_SET1.Rows(0).Cells(2).Value = "‐"
            Dim set1tmscb As New DataGridViewComboBoxCell
            ' ON is item 0 and OFF is item 1 in these lists. PrG is the exception, with OFF first.
            set1tmscb.Items.AddRange(New Object() {"ON：有効", "OFF：無効"})
            ' Column 4 of this row becomes a combo, while row 1 keeps a text cell in the same
            ' column. The cell type in column 4 therefore changes from row to row, and readers
            ' must check it before casting.
            DataGridView_SET1.Rows(0).Cells(4) = set1tmscb

            Dim set1danjcb As New DataGridViewComboBoxCell
            set1danjcb.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET1.Rows(0).Cells(6) = set1danjcb

            DataGridView_SET1.Rows(1).Cells(0).Value = "遅延タイマー設定"
            DataGridView_SET1.Rows(1).Cells(1).Value = "tMdY"
            DataGridView_SET1.Rows(1).Cells(2).Value = "分"
            ' Reset on each connect. The delay length is typed as free text, and nothing in this
            ' method limits it to digits.
            DataGridView_SET1.Rows(1).Cells(4).Value = ""
            Dim set1tmsetcb As New DataGridViewComboBoxCell
            set1tmsetcb.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET1.Rows(1).Cells(6) = set1tmsetcb

            DataGridView_SET1.Rows(2).Cells(0).Value = "外部制御有効設定"
            DataGridView_SET1.Rows(2).Cells(1).Value = "dIC"
            DataGridView_SET1.Rows(2).Cells(2).Value = "‐"
            Dim set1outcntcb As New DataGridViewComboBoxCell
            set1outcntcb.Items.AddRange(New Object() {"ON：有効", "OFF：無効"})
            ' As with tMd, a new combo cell replaces the old one on every connect, so the dIC
            ' choice starts empty. Nothing here preselects ON or OFF.
            DataGridView_SET1.Rows(2).Cells(4) = set1outcntcb

            Dim set1outcntdv As New DataGridViewComboBoxCell
            set1outcntdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET1.Rows(2).Cells(6) = set1outcntdv

            DataGridView_SET1.Rows(3).Cells(0).Value = "外部温調有効設定"
            ' dIC is a prefix of dICT, so Contains("dIC") matches rows 2 and 3 alike.
            DataGridView_SET1.Rows(3).Cells(1).Value = "dICT"
            DataGridView_SET1.Rows(3).Cells(2).Value = "‐"
            Dim set1outtemcntcb As New DataGridViewComboBoxCell
            set1outtemcntcb.Items.AddRange(New Object() {"ON：有効", "OFF：無効"})
            DataGridView_SET1.Rows(3).Cells(4) = set1outtemcntcb

            Dim set1outtempcntdv As New DataGridViewComboBoxCell
            set1outtempcntdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET1.Rows(3).Cells(6) = set1outtempcntdv

            DataGridView_SET1.Rows(4).Cells(0).Value = "外部過昇異常自己保持設定"
            ' dIoP is the third of the enable rows 2 to 4, which all use the same two ON/OFF
            ' items. Row 0, tMd, uses that list too.
            DataGridView_SET1.Rows(4).Cells(1).Value = "dIoP"
            DataGridView_SET1.Rows(4).Cells(2).Value = "‐"
            Dim set1outovertempcntcb As New DataGridViewComboBoxCell
            set1outovertempcntcb.Items.AddRange(New Object() {"ON：有効", "OFF：無効"})
            DataGridView_SET1.Rows(4).Cells(4) = set1outovertempcntcb

            Dim set1outovertempcntdv As New DataGridViewComboBoxCell
            set1outovertempcntdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET1.Rows(4).Cells(6) = set1outovertempcntdv

            DataGridView_SET1.Rows(5).Cells(0).Value = "温度到達信号 異常時出力設定"
            DataGridView_SET1.Rows(5).Cells(1).Value = "tSoF"
            DataGridView_SET1.Rows(5).Cells(2).Value = "‐"
            Dim set1inorgcb As New DataGridViewComboBoxCell
            ' Unlike the ON/OFF lists, these items start with the code digit before "：". "0：出力する"
            ' is index 0 and "1：出力しない" is index 1.
            set1inorgcb.Items.AddRange(New Object() {"0：出力する", "1：出力しない"})
            DataGridView_SET1.Rows(5).Cells(4) = set1inorgcb
            ' This is the only combo in column 4 of SET1 that is given a value after it is placed.
            ' Readers get "" here but Nothing from the other fresh combos until the user picks an
            ' item.
            DataGridView_SET1.Rows(5).Cells(4).Value = ""

            Dim set1inordv As New DataGridViewComboBoxCell
            set1inordv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET1.Rows(5).Cells(6) = set1inordv

            DataGridView_SET1.Rows(6).Cells(0).Value = "キーロック設定"
            DataGridView_SET1.Rows(6).Cells(1).Value = "Loc"
            DataGridView_SET1.Rows(6).Cells(2).Value = "‐"
            Dim set1keycb As New DataGridViewComboBoxCell
            ' The number before "：" is the controller code and equals the item index, 0 to 3.
            set1keycb.Items.AddRange(New Object() {"0：(キーロックなし)", "1：(SVのみ設定可)", "2：(運転モード画面のみ設定可)", "3：(全パラメータ設定不可)"})
            ' "3：(全パラメータ設定不可)" is index 3, the last of four entries, so valid Loc selections run
            ' from index 0 to 3.
            DataGridView_SET1.Rows(6).Cells(4) = set1keycb

            Dim set1keydv As New DataGridViewComboBoxCell
            set1keydv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            ' Row 6 is the last of SET1's seven rows, and each of the seven has its own show/hide
            ' combo.
            DataGridView_SET1.Rows(6).Cells(6) = set1keydv


            '3.運転モード設定2
            DataGridView_SET2.AllowUserToAddRows = False
            ' Rows 0 to 9 hold alarm 1 and reach signal 1. SET3 uses the same row order for
            ' channel 2.
            DataGridView_SET2.RowCount = 10

            ' vbCrLf inserts a carriage return and line feed into the name, so any comparison or
            ' export of column 0 must allow for that pair. The step grids write the same items
            ' with a space instead.
            DataGridView_SET2.Rows(0).Cells(0).Value = "温度調節異常1" & vbCrLf & "警報タイプ設定"
            ' ALM1 is row 0 here and row 4 in each step grid from 1 to 8. Adding 4 to a SET2 row
            ' index gives the step-grid row for the same code.
            DataGridView_SET2.Rows(0).Cells(1).Value = "ALM1"
            DataGridView_SET2.Rows(0).Cells(2).Value = "‐"
            Dim set2alm1cb As New DataGridViewComboBoxCell
            ' The item index equals the code, 0 to 10. The same eleven entries are repeated for
            ' ALM2 and in every step grid, so a wording change must be made in all copies.
            set2alm1cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_SET2.Rows(0).Cells(4) = set2alm1cb

            Dim set2alm1dv As New DataGridViewComboBoxCell
            set2alm1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(0).Cells(6) = set2alm1dv

            DataGridView_SET2.Rows(1).Cells(0).Value = "温度調節異常1" & vbCrLf & "動作値設定"
            ' AL1 is row 1 here and row 5 in the step grids (1 + 4).
            DataGridView_SET2.Rows(1).Cells(1).Value = "AL1"
            DataGridView_SET2.Rows(1).Cells(2).Value = "℃"
            DataGridView_SET2.Rows(1).Cells(4).Value = ""

            Dim set2al1dv As New DataGridViewComboBoxCell
            set2al1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(1).Cells(6) = set2al1dv

            DataGridView_SET2.Rows(2).Cells(0).Value = "温度調節異常1" & vbCrLf & "ヒステリシス設定"
            ' A1HY here corresponds to row 6 in the step grids (2 + 4), where it is spelled
            ' "A1hY".
            DataGridView_SET2.Rows(2).Cells(1).Value = "A1HY"
            DataGridView_SET2.Rows(2).Cells(2).Value = "℃"
            DataGridView_SET2.Rows(2).Cells(4).Value = ""
            Dim set2a1hydv As New DataGridViewComboBoxCell
            set2a1hydv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(2).Cells(6) = set2a1hydv

            DataGridView_SET2.Rows(3).Cells(0).Value = "温度調節異常1" & vbCrLf & "自己保持設定"
            ' A1oP has the same spelling in the step grids, at row 7 (3 + 4).
            DataGridView_SET2.Rows(3).Cells(1).Value = "A1oP"
            DataGridView_SET2.Rows(3).Cells(2).Value = "‐"
            Dim set2a1opcb As New DataGridViewComboBoxCell
            ' ON, with self-hold, is index 0 and OFF is index 1.
            set2a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_SET2.Rows(3).Cells(4) = set2a1opcb

            Dim set2a1opdv As New DataGridViewComboBoxCell
            set2a1opdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(3).Cells(6) = set2a1opdv

            DataGridView_SET2.Rows(4).Cells(0).Value = "温度調節異常1" & vbCrLf & "警報表示設定"
            DataGridView_SET2.Rows(4).Cells(1).Value = "AL1L"
            DataGridView_SET2.Rows(4).Cells(2).Value = "‐"
            Dim set2a1lcb As New DataGridViewComboBoxCell
            ' These items read "ON：警報表示する" and "OFF：警報表示しない", not "ON：表示". A test against the
            ' show/hide wording never matches this setting cell.
            set2a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_SET2.Rows(4).Cells(4) = set2a1lcb

            Dim set2a1ldv As New DataGridViewComboBoxCell
            set2a1ldv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(4).Cells(6) = set2a1ldv

            DataGridView_SET2.Rows(5).Cells(0).Value = "温度調節異常1" & vbCrLf & "出力設定"
            DataGridView_SET2.Rows(5).Cells(1).Value = "AL1S"
            DataGridView_SET2.Rows(5).Cells(2).Value = "‐"
            Dim set2a1scb As New DataGridViewComboBoxCell
            ' Same ON-first order as the other setting lists. The step grids repeat this list word
            ' for word at rows 9 and 19.
            set2a1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_SET2.Rows(5).Cells(4) = set2a1scb

            Dim set2a1sdv As New DataGridViewComboBoxCell
            set2a1sdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(5).Cells(6) = set2a1sdv

            DataGridView_SET2.Rows(6).Cells(0).Value = "温度到達信号1" & vbCrLf & "出力タイプ設定"
            ' TAS1 is row 6 here and row 10 in the step grids (6 + 4).
            DataGridView_SET2.Rows(6).Cells(1).Value = "TAS1"
            DataGridView_SET2.Rows(6).Cells(2).Value = "‐"
            Dim set2tas1cb As New DataGridViewComboBoxCell
            ' The item index equals the TAS code, 0 to 4. The same list appears for TAS2 and in
            ' each step.
            set2tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_SET2.Rows(6).Cells(4) = set2tas1cb

            Dim set2tas1dv As New DataGridViewComboBoxCell
            set2tas1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(6).Cells(6) = set2tas1dv

            DataGridView_SET2.Rows(7).Cells(0).Value = "温度到達信号1" & vbCrLf & "下限値設定"
            ' TS1L is row 7 here and row 11 in the step grids. TS1H follows at row 8 here and row
            ' 12 there.
            DataGridView_SET2.Rows(7).Cells(1).Value = "TS1L"
            DataGridView_SET2.Rows(7).Cells(2).Value = "℃"
            DataGridView_SET2.Rows(7).Cells(4).Value = ""

            Dim set2tas1lv As New DataGridViewComboBoxCell
            set2tas1lv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(7).Cells(6) = set2tas1lv

            DataGridView_SET2.Rows(8).Cells(0).Value = "温度到達信号1" & vbCrLf & "上限値設定"
            DataGridView_SET2.Rows(8).Cells(1).Value = "TS1H"
            DataGridView_SET2.Rows(8).Cells(2).Value = "℃"
            DataGridView_SET2.Rows(8).Cells(4).Value = ""

            Dim set2tas1hv As New DataGridViewComboBoxCell
            set2tas1hv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(8).Cells(6) = set2tas1hv

            DataGridView_SET2.Rows(9).Cells(0).Value = "温度到達信号1" & vbCrLf & "ヒステリシス設定"
            ' T1HY is row 9, the highest index RowCount 10 allows. The step grids spell it "T1Hy",
            ' at row 13 (9 + 4).
            DataGridView_SET2.Rows(9).Cells(1).Value = "T1HY"
            DataGridView_SET2.Rows(9).Cells(2).Value = "℃"
            DataGridView_SET2.Rows(9).Cells(4).Value = ""

            Dim set2t1hv As New DataGridViewComboBoxCell
            set2t1hv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET2.Rows(9).Cells(6) = set2t1hv

            '4.運転モード設定3
            DataGridView_SET3.AllowUserToAddRows = False
            ' Row N here is the channel-2 counterpart of row N in SET2; for example, row 1 is AL2
            ' against AL1.
            DataGridView_SET3.RowCount = 10

            DataGridView_SET3.Rows(0).Cells(0).Value = "温度調節異常2" & vbCrLf & "警報タイプ設定"
            ' For channel 2, adding 14 to a SET3 row gives the step-grid row. ALM2 is row 0 here
            ' and row 14 in each step grid.
            DataGridView_SET3.Rows(0).Cells(1).Value = "ALM2"
            DataGridView_SET3.Rows(0).Cells(2).Value = "‐"
            Dim set3alm2cb As New DataGridViewComboBoxCell
            set3alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_SET3.Rows(0).Cells(4) = set3alm2cb

            Dim set3alm2dv As New DataGridViewComboBoxCell
            set3alm2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(0).Cells(6) = set3alm2dv

            DataGridView_SET3.Rows(1).Cells(0).Value = "温度調節異常2" & vbCrLf & "動作値設定"
            ' AL2 is row 1 here and row 15 in the step grids (1 + 14).
            DataGridView_SET3.Rows(1).Cells(1).Value = "AL2"
            DataGridView_SET3.Rows(1).Cells(2).Value = "℃"
            ' Unlike the AL1 row in SET2, column 4 is not reset here, so a value typed before a
            ' disconnect is still shown after reconnecting.
            Dim set3al2dv As New DataGridViewComboBoxCell
            set3al2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(1).Cells(6) = set3al2dv

            DataGridView_SET3.Rows(2).Cells(0).Value = "温度調節異常2" & vbCrLf & "ヒステリシス設定"
            ' A2HY here corresponds to "A2hY" at step row 16 (2 + 14).
            DataGridView_SET3.Rows(2).Cells(1).Value = "A2HY"
            DataGridView_SET3.Rows(2).Cells(2).Value = "℃"
            DataGridView_SET3.Rows(2).Cells(4).Value = ""
            Dim set3a2hydv As New DataGridViewComboBoxCell
            set3a2hydv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(2).Cells(6) = set3a2hydv

            DataGridView_SET3.Rows(3).Cells(0).Value = "温度調節異常2" & vbCrLf & "自己保持設定"
            DataGridView_SET3.Rows(3).Cells(1).Value = "A2oP"
            DataGridView_SET3.Rows(3).Cells(2).Value = "‐"
            Dim set3a2opcb As New DataGridViewComboBoxCell
            set3a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_SET3.Rows(3).Cells(4) = set3a2opcb

            Dim set3a2opdv As New DataGridViewComboBoxCell
            set3a2opdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(3).Cells(6) = set3a2opdv

            DataGridView_SET3.Rows(4).Cells(0).Value = "温度調節異常2" & vbCrLf & "警報表示設定"
            ' AL2L at row 4 maps to step row 18 (4 + 14).
            DataGridView_SET3.Rows(4).Cells(1).Value = "AL2L"
            DataGridView_SET3.Rows(4).Cells(2).Value = "‐"
            Dim set3a2lcb As New DataGridViewComboBoxCell
            set3a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_SET3.Rows(4).Cells(4) = set3a2lcb

            Dim set3a2ldv As New DataGridViewComboBoxCell
            set3a2ldv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(4).Cells(6) = set3a2ldv

            DataGridView_SET3.Rows(5).Cells(0).Value = "温度調節異常2" & vbCrLf & "出力設定"
            ' AL2S at row 5 maps to step row 19 (5 + 14).
            DataGridView_SET3.Rows(5).Cells(1).Value = "AL2S"
            DataGridView_SET3.Rows(5).Cells(2).Value = "‐"
            Dim set3a2scb As New DataGridViewComboBoxCell
            set3a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_SET3.Rows(5).Cells(4) = set3a2scb

            Dim set3a2sdv As New DataGridViewComboBoxCell
            set3a2sdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(5).Cells(6) = set3a2sdv

            DataGridView_SET3.Rows(6).Cells(0).Value = "温度到達信号2" & vbCrLf & "出力タイプ設定"
            ' TAS2 at row 6 maps to step row 20 (6 + 14).
            DataGridView_SET3.Rows(6).Cells(1).Value = "TAS2"
            DataGridView_SET3.Rows(6).Cells(2).Value = "‐"
            Dim set3tas2cb As New DataGridViewComboBoxCell
            set3tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_SET3.Rows(6).Cells(4) = set3tas2cb

            Dim set3tas2dv As New DataGridViewComboBoxCell
            set3tas2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(6).Cells(6) = set3tas2dv

            DataGridView_SET3.Rows(7).Cells(0).Value = "温度到達信号2" & vbCrLf & "下限値設定"
            ' TS2L at row 7 maps to step row 21 (7 + 14).
            DataGridView_SET3.Rows(7).Cells(1).Value = "TS2L"
            DataGridView_SET3.Rows(7).Cells(2).Value = "℃"

            ' Column 4 is not reset for TS2L, so a value from the previous session stays.
            Dim set3tas2lv As New DataGridViewComboBoxCell
            set3tas2lv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(7).Cells(6) = set3tas2lv

            DataGridView_SET3.Rows(8).Cells(0).Value = "温度到達信号2" & vbCrLf & "上限値設定"
            ' TS2H at row 8 maps to step row 22 (8 + 14).
            DataGridView_SET3.Rows(8).Cells(1).Value = "TS2H"
            DataGridView_SET3.Rows(8).Cells(2).Value = "℃"
            DataGridView_SET3.Rows(8).Cells(4).Value = ""

            Dim set3tas2hv As New DataGridViewComboBoxCell
            set3tas2hv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(8).Cells(6) = set3tas2hv

            DataGridView_SET3.Rows(9).Cells(0).Value = "温度到達信号2" & vbCrLf & "ヒステリシス設定"
            ' T2HY at row 9, the last row here, maps to step row 23, the last step row (9 + 14).
            DataGridView_SET3.Rows(9).Cells(1).Value = "T2HY"
            DataGridView_SET3.Rows(9).Cells(2).Value = "℃"
            DataGridView_SET3.Rows(9).Cells(4).Value = ""

            Dim set3t2hv As New DataGridViewComboBoxCell
            set3t2hv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET3.Rows(9).Cells(6) = set3t2hv


            '5.運転モード設定4
            DataGridView_SET4.AllowUserToAddRows = False
            ' Rows 0 to 7 are filled below.
            DataGridView_SET4.RowCount = 8

            DataGridView_SET4.Rows(0).Cells(0).Value = "入力センサー指定"
            ' Column 4 of SET4 holds different kinds of cell: combos in rows 0, 2 and 7, locked
            ' text in row 1, and typed values in rows 3 to 6. Code that walks the column must
            ' handle all three.
            DataGridView_SET4.Rows(0).Cells(1).Value = "ISEL"
            DataGridView_SET4.Rows(0).Cells(2).Value = "‐"
            Dim set4iselcb As New DataGridViewComboBoxCell
            ' Codes start at 1 here, so the item index is the code minus 1: index 0 is code 1.
            set4iselcb.Items.AddRange(New Object() {"1：吐出口センサー", "2：外部温度センサー"})
            DataGridView_SET4.Rows(0).Cells(4) = set4iselcb

            Dim set4iseldv As New DataGridViewComboBoxCell
            set4iseldv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(0).Cells(6) = set4iseldv

            DataGridView_SET4.Rows(1).Cells(0).Value = "センサー1 種類選択"
            DataGridView_SET4.Rows(1).Cells(1).Value = "InP1"
            DataGridView_SET4.Rows(1).Cells(2).Value = "‐"
            ' The sensor 1 type is fixed: column 4 holds text, not a combo, and is ReadOnly.
            DataGridView_SET4.Rows(1).Cells(4).Value = "設定不可"
            ' This method sets ReadOnly on every connect and never sets it back to False, so the
            ' row stays locked for the life of the grid.
            DataGridView_SET4.Rows(1).Cells(4).ReadOnly = True
            Dim set4sens1dv As New DataGridViewComboBoxCell
            set4sens1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(1).Cells(6) = set4sens1dv

            DataGridView_SET4.Rows(2).Cells(0).Value = "センサー2 種類選択"
            DataGridView_SET4.Rows(2).Cells(1).Value = "InP2"
            DataGridView_SET4.Rows(2).Cells(2).Value = "‐"
            Dim set4sens2cb As New DataGridViewComboBoxCell
            ' The item index equals the sensor code, 0 to 7.
            set4sens2cb.Items.AddRange(New Object() {"0：K熱電対", "1：J熱電対", "2：T熱電対", "3：E熱電対", "4：R熱電対", "5：N熱電対", "6：Pt100測温抵抗体", "7：jPt100測温抵抗体"})
            ' Eight entries, index 0 to 7. Picking "6：Pt100測温抵抗体", for example, gives index 6 and
            ' code 6.
            DataGridView_SET4.Rows(2).Cells(4) = set4sens2cb

            Dim set4sens2dv As New DataGridViewComboBoxCell
            set4sens2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(2).Cells(6) = set4sens2dv

            DataGridView_SET4.Rows(3).Cells(0).Value = "SV下限値設定"
            ' SV-L and SV-H in row 4 share the prefix "SV-". This prefix also sets them apart from
            ' the bare "SV" code in DataGridView_opdisp, as long as comparisons are exact.
            DataGridView_SET4.Rows(3).Cells(1).Value = "SV-L"
            DataGridView_SET4.Rows(3).Cells(2).Value = "℃"
            DataGridView_SET4.Rows(3).Cells(4).Value = ""

            Dim set4sv1dv As New DataGridViewComboBoxCell
            set4sv1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(3).Cells(6) = set4sv1dv

            DataGridView_SET4.Rows(4).Cells(0).Value = "SV上限値設定"
            DataGridView_SET4.Rows(4).Cells(1).Value = "SV-H"
            DataGridView_SET4.Rows(4).Cells(2).Value = "℃"

            ' Column 4 is not reset for SV-H, so a value from the previous session stays.
            Dim set4svhdv As New DataGridViewComboBoxCell
            set4svhdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(4).Cells(6) = set4svhdv

            DataGridView_SET4.Rows(5).Cells(0).Value = "周波数下限値設定"
            ' Fr-L and Fr-H in row 6 are the frequency pair. They carry the unit "Hz", as "Fr"
            ' does in DataGridView_opdisp.
            DataGridView_SET4.Rows(5).Cells(1).Value = "Fr-L"
            DataGridView_SET4.Rows(5).Cells(2).Value = "Hz"
            DataGridView_SET4.Rows(5).Cells(4).Value = ""

            Dim set4frldv As New DataGridViewComboBoxCell
            set4frldv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(5).Cells(6) = set4frldv

            DataGridView_SET4.Rows(6).Cells(0).Value = "周波数上限値設定"
            DataGridView_SET4.Rows(6).Cells(1).Value = "Fr-H"
            DataGridView_SET4.Rows(6).Cells(2).Value = "Hz"
            DataGridView_SET4.Rows(6).Cells(4).Value = ""

            Dim set4fruldv As New DataGridViewComboBoxCell
            set4fruldv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(6).Cells(6) = set4fruldv

            DataGridView_SET4.Rows(7).Cells(0).Value = "小数点位置設定"
            DataGridView_SET4.Rows(7).Cells(1).Value = "dP"
            DataGridView_SET4.Rows(7).Cells(2).Value = "-"
            Dim set4dpcb As New DataGridViewComboBoxCell
            ' The item index equals the dP code, 0 or 1.
            set4dpcb.Items.AddRange(New Object() {"0：小数点以下表示なし", "1：小数点以下1桁表示"})
            ' dP is row 7, the last of SET4's eight rows. Its two items give index 0 or 1.
            DataGridView_SET4.Rows(7).Cells(4) = set4dpcb

            Dim set4dpdv As New DataGridViewComboBoxCell
            set4dpdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET4.Rows(7).Cells(6) = set4dpdv


            '6.運転モード設定5

            DataGridView_SET5.AllowUserToAddRows = False
            ' Indexes 0 to 31 are filled below, with the initialisation row last.
            DataGridView_SET5.RowCount = 32

            DataGridView_SET5.Rows(0).Cells(0).Value = "3ゾーンPID 有効設定"
            ' Zone and tyP in the next row are the only lists in SET5 with two items that begin
            ' with the codes "0" and "1". PrG's two items begin with OFF and ON instead.
            DataGridView_SET5.Rows(0).Cells(1).Value = "Zone"
            DataGridView_SET5.Rows(0).Cells(2).Value = "‐"
            Dim zonecb As New DataGridViewComboBoxCell
            ' The item index equals the code, 0 or 1; the same holds for tyP below.
            zonecb.Items.AddRange(New Object() {"0：無効", "1：有効"})
            DataGridView_SET5.Rows(0).Cells(4) = zonecb

            Dim zonedv As New DataGridViewComboBoxCell
            zonedv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(0).Cells(6) = zonedv

            DataGridView_SET5.Rows(1).Cells(0).Value = "PID制御タイプ設定"
            DataGridView_SET5.Rows(1).Cells(1).Value = "tyP"
            DataGridView_SET5.Rows(1).Cells(2).Value = "-"
            Dim pidcntypecb As New DataGridViewComboBoxCell
            ' The item "1：ｵｰﾊﾞｰｼｭｰﾄ抑制" uses half-width katakana, which differ code point by code
            ' point from the full-width forms. A search for the full-width spelling will not find
            ' it.
            pidcntypecb.Items.AddRange(New Object() {"0：ノーマルPID", "1：ｵｰﾊﾞｰｼｭｰﾄ抑制"})
            DataGridView_SET5.Rows(1).Cells(4) = pidcntypecb

            Dim pidcntypedv As New DataGridViewComboBoxCell
            pidcntypedv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(1).Cells(6) = pidcntypedv

            ' Row 2's name also uses half-width katakana, plus a vbCrLf line break.
            DataGridView_SET5.Rows(2).Cells(0).Value = "ｵｰﾊﾞｰｼｭｰﾄ抑制" & vbCrLf & "ｵｰﾄﾁｭｰﾆﾝｸﾞ設定"
            DataGridView_SET5.Rows(2).Cells(1).Value = "bMd"
            DataGridView_SET5.Rows(2).Cells(2).Value = "-"
            Dim osmecb As New DataGridViewComboBoxCell
            ' These entries put the code before a full-width parenthesis instead of "：", so code
            ' that splits items on "：" finds no separator here.
            osmecb.Items.AddRange(New Object() {"0（抑制：弱）", "1（抑制：中）", "2（抑制：強）"})
            ' Picking "2（抑制：強）" gives index 2 and code 2. Index equals code for all three entries.
            DataGridView_SET5.Rows(2).Cells(4) = osmecb

            Dim osmedv As New DataGridViewComboBoxCell
            osmedv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(2).Cells(6) = osmedv

            DataGridView_SET5.Rows(3).Cells(0).Value = "3ゾーンPID 中間点1設定"
            ' PM1 and PM2 in row 4 differ only in their final digit, and both carry the unit ℃.
            DataGridView_SET5.Rows(3).Cells(1).Value = "PM1"
            DataGridView_SET5.Rows(3).Cells(2).Value = "℃"
            ' Column 4 is not reset for PM1, PM2, AtG or SvS, so values typed before a disconnect
            ' stay.
            Dim pm1dv As New DataGridViewComboBoxCell
            pm1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(3).Cells(6) = pm1dv

            DataGridView_SET5.Rows(4).Cells(0).Value = "3ゾーンPID 中間点2設定"
            DataGridView_SET5.Rows(4).Cells(1).Value = "PM2"
            DataGridView_SET5.Rows(4).Cells(2).Value = "℃"
            Dim pm2dv As New DataGridViewComboBoxCell
            pm2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(4).Cells(6) = pm2dv

            DataGridView_SET5.Rows(5).Cells(0).Value = "オートチューニング係数設定"
            ' AtG is one of only two SET5 rows with the unit "倍". The other is PvG in row 26.
            DataGridView_SET5.Rows(5).Cells(1).Value = "AtG"
            DataGridView_SET5.Rows(5).Cells(2).Value = "倍"
            Dim setatgeaindv As New DataGridViewComboBoxCell
            setatgeaindv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(5).Cells(6) = setatgeaindv

            DataGridView_SET5.Rows(6).Cells(0).Value = "オートチューニング感度設定"
            DataGridView_SET5.Rows(6).Cells(1).Value = "AtC"
            DataGridView_SET5.Rows(6).Cells(2).Value = "℃"
            DataGridView_SET5.Rows(6).Cells(4).Value = ""
            Dim setatcdv As New DataGridViewComboBoxCell
            setatcdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(6).Cells(6) = setatcdv

            DataGridView_SET5.Rows(7).Cells(0).Value = "低温ゾーン オートチューニング設定"
            DataGridView_SET5.Rows(7).Cells(1).Value = "At1"
            DataGridView_SET5.Rows(7).Cells(2).Value = "℃"
            DataGridView_SET5.Rows(7).Cells(4).Value = ""
            Dim setat1dv As New DataGridViewComboBoxCell
            setat1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(7).Cells(6) = setat1dv

            DataGridView_SET5.Rows(8).Cells(0).Value = "中温ゾーン オートチューニング設定"
            DataGridView_SET5.Rows(8).Cells(1).Value = "At2"
            DataGridView_SET5.Rows(8).Cells(2).Value = "℃"
            DataGridView_SET5.Rows(8).Cells(4).Value = ""
            Dim setat2dv As New DataGridViewComboBoxCell
            setat2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(8).Cells(6) = setat2dv

            DataGridView_SET5.Rows(9).Cells(0).Value = "高温ゾーン オートチューニング設定"
            DataGridView_SET5.Rows(9).Cells(1).Value = "At3"
            DataGridView_SET5.Rows(9).Cells(2).Value = "℃"
            DataGridView_SET5.Rows(9).Cells(4).Value = ""
            Dim setat3dv As New DataGridViewComboBoxCell
            setat3dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(9).Cells(6) = setat3dv

            DataGridView_SET5.Rows(10).Cells(0).Value = "低温ゾーン 比例帯設定"
            DataGridView_SET5.Rows(10).Cells(1).Value = "P1"
            DataGridView_SET5.Rows(10).Cells(2).Value = "%"
            DataGridView_SET5.Rows(10).Cells(4).Value = ""
            Dim setp1dv As New DataGridViewComboBoxCell
            setp1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(10).Cells(6) = setp1dv

            DataGridView_SET5.Rows(11).Cells(0).Value = "低温ゾーン 積分時間設定"
            DataGridView_SET5.Rows(11).Cells(1).Value = "I1"
            DataGridView_SET5.Rows(11).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(11).Cells(4).Value = ""
            Dim seti1dv As New DataGridViewComboBoxCell
            seti1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(11).Cells(6) = seti1dv

            DataGridView_SET5.Rows(12).Cells(0).Value = "低温ゾーン 微分時間設定"
            ' In each zone, D is two rows below P: D1 at 12, D2 at 15 and D3 at 18.
            DataGridView_SET5.Rows(12).Cells(1).Value = "D1"
            DataGridView_SET5.Rows(12).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(12).Cells(4).Value = ""
            Dim setd1dv As New DataGridViewComboBoxCell
            setd1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(12).Cells(6) = setd1dv

            DataGridView_SET5.Rows(13).Cells(0).Value = "中温ゾーン 比例帯設定"
            ' P2 is row 13, that is 7 + 3 × 2.
            DataGridView_SET5.Rows(13).Cells(1).Value = "P2"
            DataGridView_SET5.Rows(13).Cells(2).Value = "%"
            DataGridView_SET5.Rows(13).Cells(4).Value = ""
            Dim setp2dv As New DataGridViewComboBoxCell
            setp2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(13).Cells(6) = setp2dv

            DataGridView_SET5.Rows(14).Cells(0).Value = "中温ゾーン 積分時間設定"
            DataGridView_SET5.Rows(14).Cells(1).Value = "I2"
            DataGridView_SET5.Rows(14).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(14).Cells(4).Value = ""
            Dim seti2dv As New DataGridViewComboBoxCell
            seti2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(14).Cells(6) = seti2dv

            DataGridView_SET5.Rows(15).Cells(0).Value = "中温ゾーン 微分時間設定"
            DataGridView_SET5.Rows(15).Cells(1).Value = "D2"
            DataGridView_SET5.Rows(15).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(15).Cells(4).Value = ""
            Dim setd2dv As New DataGridViewComboBoxCell
            setd2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(15).Cells(6) = setd2dv


            DataGridView_SET5.Rows(16).Cells(0).Value = "高温ゾーン 比例帯設定"
            ' P3 is row 16, that is 7 + 3 × 3, and starts the high-zone block.
            DataGridView_SET5.Rows(16).Cells(1).Value = "P3"
            DataGridView_SET5.Rows(16).Cells(2).Value = "%"
            DataGridView_SET5.Rows(16).Cells(4).Value = ""
            Dim setp3dv As New DataGridViewComboBoxCell
            setp3dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(16).Cells(6) = setp3dv

            DataGridView_SET5.Rows(17).Cells(0).Value = "高温ゾーン 積分時間設定"
            DataGridView_SET5.Rows(17).Cells(1).Value = "I3"
            DataGridView_SET5.Rows(17).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(17).Cells(4).Value = ""
            Dim seti3dv As New DataGridViewComboBoxCell
            seti3dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(17).Cells(6) = seti3dv

            DataGridView_SET5.Rows(18).Cells(0).Value = "高温ゾーン 微分時間設定"
            ' D3 at row 18 closes the zone block. From row 19 on, each row is a single setting not
            ' tied to a zone.
            DataGridView_SET5.Rows(18).Cells(1).Value = "D3"
            DataGridView_SET5.Rows(18).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(18).Cells(4).Value = ""
            Dim setd3dv As New DataGridViewComboBoxCell
            setd3dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(18).Cells(6) = setd3dv

            DataGridView_SET5.Rows(19).Cells(0).Value = "二位置動作時 ヒステリシス設定"
            ' HYS is in degrees, while Pbb and Ar below are in percent. The unit column is the
            ' only place this method records that difference.
            DataGridView_SET5.Rows(19).Cells(1).Value = "HYS"
            DataGridView_SET5.Rows(19).Cells(2).Value = "℃"
            DataGridView_SET5.Rows(19).Cells(4).Value = ""
            Dim sethysdv As New DataGridViewComboBoxCell
            sethysdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(19).Cells(6) = sethysdv

            DataGridView_SET5.Rows(20).Cells(0).Value = "マニュアルリセット"
            DataGridView_SET5.Rows(20).Cells(1).Value = "Pbb"
            DataGridView_SET5.Rows(20).Cells(2).Value = "%"
            DataGridView_SET5.Rows(20).Cells(4).Value = ""
            Dim setpbbdv As New DataGridViewComboBoxCell
            setpbbdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(20).Cells(6) = setpbbdv

            DataGridView_SET5.Rows(21).Cells(0).Value = "アンチリセット" & vbCrLf & "ワインドアップ"
            ' The name is split by vbCrLf, like the two-line names in SET2 and SET3.
            DataGridView_SET5.Rows(21).Cells(1).Value = "Ar"
            DataGridView_SET5.Rows(21).Cells(2).Value = "%"
            DataGridView_SET5.Rows(21).Cells(4).Value = ""
            Dim setardv As New DataGridViewComboBoxCell
            setardv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(21).Cells(6) = setardv

            DataGridView_SET5.Rows(22).Cells(0).Value = "制御出力比例周期"
            ' tC is in seconds, the unit it shares with the I, D and PdF rows.
            DataGridView_SET5.Rows(22).Cells(1).Value = "tC"
            DataGridView_SET5.Rows(22).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(22).Cells(4).Value = ""
            Dim settcdv As New DataGridViewComboBoxCell
            settcdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(22).Cells(6) = settcdv

            DataGridView_SET5.Rows(23).Cells(0).Value = "センサー1 制御方向選択"
            ' dlr1 and dlr2 in row 24, together with rESE in row 31, are the only SET5 rows that
            ' write column 3.
            DataGridView_SET5.Rows(23).Cells(1).Value = "dlr1"
            DataGridView_SET5.Rows(23).Cells(2).Value = "-"
            ' Control direction is fixed at 0: the value is written to column 3 and column 4 is
            ' locked, as it is for sensor 2 below.
            DataGridView_SET5.Rows(23).Cells(3).Value = "0：逆動作"

            ' For rows 23 and 24 the fixed value is in column 3. Column 4 holds the word 設定不可,
            ' which is not a value and must not be parsed as one.
            DataGridView_SET5.Rows(23).Cells(4).Value = "設定不可"
            DataGridView_SET5.Rows(23).Cells(4).ReadOnly = True
            Dim setdlr1dv As New DataGridViewComboBoxCell
            setdlr1dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(23).Cells(6) = setdlr1dv

            DataGridView_SET5.Rows(24).Cells(0).Value = "センサー2 制御方向選択"
            DataGridView_SET5.Rows(24).Cells(1).Value = "dlr2"
            DataGridView_SET5.Rows(24).Cells(2).Value = "-"
            ' The same fixed text as dlr1, in the same column.
            DataGridView_SET5.Rows(24).Cells(3).Value = "0：逆動作"
            DataGridView_SET5.Rows(24).Cells(4).Value = "設定不可"
            DataGridView_SET5.Rows(24).Cells(4).ReadOnly = True
            Dim setdlr2dv As New DataGridViewComboBoxCell
            setdlr2dv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(24).Cells(6) = setdlr2dv

            DataGridView_SET5.Rows(25).Cells(0).Value = "出力ゲイン設定"
            ' MvG shares the unit "%" with the P rows, Pbb and Ar.
            DataGridView_SET5.Rows(25).Cells(1).Value = "MvG"
            DataGridView_SET5.Rows(25).Cells(2).Value = "%"
            DataGridView_SET5.Rows(25).Cells(4).Value = ""

            Dim setmvgdv As New DataGridViewComboBoxCell
            setmvgdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(25).Cells(6) = setmvgdv

            DataGridView_SET5.Rows(26).Cells(0).Value = "PV補正ゲイン設定"
            ' PvG in row 26 and PvS in row 27 both have column 4 reset to empty text, and they
            ' differ in unit, 倍 against ℃.
            DataGridView_SET5.Rows(26).Cells(1).Value = "PvG"
            DataGridView_SET5.Rows(26).Cells(2).Value = "倍"
            DataGridView_SET5.Rows(26).Cells(4).Value = ""

            Dim setpvgdv As New DataGridViewComboBoxCell
            setpvgdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(26).Cells(6) = setpvgdv

            DataGridView_SET5.Rows(27).Cells(0).Value = "PV補正ゼロ設定"
            DataGridView_SET5.Rows(27).Cells(1).Value = "PvS"
            DataGridView_SET5.Rows(27).Cells(2).Value = "℃"
            DataGridView_SET5.Rows(27).Cells(4).Value = ""

            Dim setpvsdv As New DataGridViewComboBoxCell
            setpvsdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(27).Cells(6) = setpvsdv

            DataGridView_SET5.Rows(28).Cells(0).Value = "SV補正設定"
            DataGridView_SET5.Rows(28).Cells(1).Value = "SvS"
            DataGridView_SET5.Rows(28).Cells(2).Value = "℃"
            Dim setsvsdv As New DataGridViewComboBoxCell
            setsvsdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(28).Cells(6) = setsvsdv

            DataGridView_SET5.Rows(29).Cells(0).Value = "PVフィルタ設定"
            ' PdF is row 29 and is in seconds.
            DataGridView_SET5.Rows(29).Cells(1).Value = "PdF"
            DataGridView_SET5.Rows(29).Cells(2).Value = "秒"
            DataGridView_SET5.Rows(29).Cells(4).Value = ""
            Dim setpdfdv As New DataGridViewComboBoxCell
            setpdfdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(29).Cells(6) = setpdfdv

            DataGridView_SET5.Rows(30).Cells(0).Value = "プログラム運転 有効設定"
            ' PrG is row 30. Its list is the only one in this whole method that puts OFF first.
            DataGridView_SET5.Rows(30).Cells(1).Value = "PrG"
            DataGridView_SET5.Rows(30).Cells(2).Value = "-"
            Dim setprogcb As New DataGridViewComboBoxCell
            ' The order is OFF then ON, the reverse of the other ON/OFF lists, so index 0 means
            ' disabled here.
            setprogcb.Items.AddRange(New Object() {"OFF：無効", "ON：有効"})
            ' With the reversed order, picking "ON：有効" here gives index 1, while the same ON
            ' wording in SET1's tMd list gives index 0.
            DataGridView_SET5.Rows(30).Cells(4) = setprogcb

            Dim setprogdv As New DataGridViewComboBoxCell
            setprogdv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            DataGridView_SET5.Rows(30).Cells(6) = setprogdv


            DataGridView_SET5.Rows(31).Cells(0).Value = "パラメータ初期化"
            DataGridView_SET5.Rows(31).Cells(1).Value = "rESE"
            DataGridView_SET5.Rows(31).Cells(2).Value = "‐"
            ' Column 3 holds the dash "‐" here, where rows 23 and 24 hold the fixed value "0：逆動作".
            DataGridView_SET5.Rows(31).Cells(3).Value = "‐"
            ' rESE cannot be run from this screen: column 4 is locked text and column 3 is a dash.
            DataGridView_SET5.Rows(31).Cells(4).Value = "実行不可"
            DataGridView_SET5.Rows(31).Cells(4).ReadOnly = True
            Dim setresedv As New DataGridViewComboBoxCell
            setresedv.Items.AddRange(New Object() {"ON：表示", "OFF：非表示"})
            ' Row 31 is the last index RowCount 32 allows. With it, all 32 SET5 rows have a
            ' show/hide combo in column 6.
            DataGridView_SET5.Rows(31).Cells(6) = setresedv

            'プログラム設定へ
            DataGridView_opdisp_prg.AllowUserToAddRows = False
            ' Only SV and frequency rows; neither has a show/hide combo.
            DataGridView_opdisp_prg.RowCount = 2

            ' The same name and code "SV" sit at row 0 of DataGridView_SETP. The two cells are
            ' separate, and this method clears both to empty text.
            DataGridView_opdisp_prg.Rows(0).Cells(0).Value = "ファーストSV設定"
            DataGridView_opdisp_prg.Rows(0).Cells(1).Value = "SV"
            DataGridView_opdisp_prg.Rows(0).Cells(2).Value = "℃"
            DataGridView_opdisp_prg.Rows(0).Cells(4).Value = ""

            ' The name marks this as step 0's frequency, but the code is "Fr". Step 0's own grid
            ' uses "Fe" for its frequency row.
            DataGridView_opdisp_prg.Rows(1).Cells(0).Value = "ステップ0周波数設定"
            DataGridView_opdisp_prg.Rows(1).Cells(1).Value = "Fr"
            DataGridView_opdisp_prg.Rows(1).Cells(2).Value = "Hz"
            DataGridView_opdisp_prg.Rows(1).Cells(4).Value = ""

            '<<通常プログラムの設定>>
            DataGridView_SETP.AllowUserToAddRows = False
            ' Rows 0 to 5 are filled below; only PGMd and Wait get combos.
            DataGridView_SETP.RowCount = 6

            DataGridView_SETP.Rows(0).Cells(0).Value = "ファーストSV設定"
            DataGridView_SETP.Rows(0).Cells(1).Value = "SV"
            DataGridView_SETP.Rows(0).Cells(2).Value = "℃"
            DataGridView_SETP.Rows(0).Cells(4).Value = ""

            DataGridView_SETP.Rows(1).Cells(0).Value = "繰り返し回数設定"
            DataGridView_SETP.Rows(1).Cells(1).Value = "rUn"
            ' The unit is the ASCII "-". Column 4 is typed text, so the repeat count is entered
            ' rather than picked from a list.
            DataGridView_SETP.Rows(1).Cells(2).Value = "-"
            DataGridView_SETP.Rows(1).Cells(4).Value = ""

            DataGridView_SETP.Rows(2).Cells(0).Value = "プログラム運転終了時の運転モード設定"
            DataGridView_SETP.Rows(2).Cells(1).Value = "PGMd"
            DataGridView_SETP.Rows(2).Cells(2).Value = "-"
            Dim setpegmodecb As New DataGridViewComboBoxCell
            ' The item index equals the PGMd code, 0 or 1.
            setpegmodecb.Items.AddRange(New Object() {"0：プログラム運転終了後、運転停止", "1：最終ステップの運転状態を継続"})
            DataGridView_SETP.Rows(2).Cells(4) = setpegmodecb


            DataGridView_SETP.Rows(3).Cells(0).Value = "ウエイト機能設定"
            ' Wait at row 3 is followed by WAW in degrees and Wt in minutes. All three names begin
            ' with ウエイト.
            DataGridView_SETP.Rows(3).Cells(1).Value = "Wait"
            DataGridView_SETP.Rows(3).Cells(2).Value = "-"
            Dim setpwaitcb As New DataGridViewComboBoxCell
            ' These items use lowercase on/off, unlike the ON/OFF items elsewhere, so string
            ' matching must allow for case.
            setpwaitcb.Items.AddRange(New Object() {"on：ウエイト機能あり", "off：ウエイト機能なし"})
            ' "on：ウエイト機能あり" is index 0 and "off：ウエイト機能なし" is index 1, the same on-first order as
            ' elsewhere.
            DataGridView_SETP.Rows(3).Cells(4) = setpwaitcb

            DataGridView_SETP.Rows(4).Cells(0).Value = "ウエイトゾーン設定"
            DataGridView_SETP.Rows(4).Cells(1).Value = "WAW"
            DataGridView_SETP.Rows(4).Cells(2).Value = "℃"
            DataGridView_SETP.Rows(4).Cells(4).Value = ""

            DataGridView_SETP.Rows(5).Cells(0).Value = "ウエイト時間"
            DataGridView_SETP.Rows(5).Cells(1).Value = "Wt"
            DataGridView_SETP.Rows(5).Cells(2).Value = "分"
            ' Wt at row 5 is the last of SETP's six rows.
            DataGridView_SETP.Rows(5).Cells(4).Value = ""

            '<<ステップ0設定>>
            DataGridView_STP0.AllowUserToAddRows = False
            ' Step 0 has only time, run state and frequency, with no temperature or alarm rows.
            ' Its frequency code is "Fe", not "Fr".
            DataGridView_STP0.RowCount = 3

            DataGridView_STP0.Rows(0).Cells(0).Value = "ステップ時間設定"
            ' PtM is at row 0 in every step grid, step 0 included, so a step's time can be read at
            ' the same index whichever layout the grid uses.
            DataGridView_STP0.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP0.Rows(0).Cells(2).Value = "分"
            DataGridView_STP0.Rows(0).Cells(4).Value = ""

            DataGridView_STP0.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP0.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP0.Rows(1).Cells(2).Value = "-"
            Dim stp0congcb As New DataGridViewComboBoxCell
            ' Step 0 offers only codes 1 and 2, so the item index is the code minus 1. In steps 1
            ' to 8 the index equals the code.
            stp0congcb.Items.AddRange(New Object() {"1：送風運転", "2：停止"})
            ' Picking "2：停止" gives index 1 here, but the same text is index 2 in the Con list of
            ' steps 1 to 8.
            DataGridView_STP0.Rows(1).Cells(4) = stp0congcb

            DataGridView_STP0.Rows(2).Cells(0).Value = "周波数設定"
            ' A lookup by code across the step grids will not find step 0's frequency under "Fr",
            ' because this row uses "Fe".
            DataGridView_STP0.Rows(2).Cells(1).Value = "Fe"
            DataGridView_STP0.Rows(2).Cells(2).Value = "Hz"
            ' Row 2 is the last of STP0's three rows. A loop sized for the 24-row step grids would
            ' run past its end.
            DataGridView_STP0.Rows(2).Cells(4).Value = ""


            '<<ステップ1設定>>
            DataGridView_STP1.AllowUserToAddRows = False
            ' Steps 1 to 8 share one 24-row layout: 0 PtM, 1 Con, 2 SV, 3 Fr, rows 4 to 13 for
            ' alarm 1 and reach signal 1, and rows 14 to 23 for the same items on channel 2. Row
            ' r+10 is the channel-2 twin of row r; for example AL1 is row 5 and AL2 is row 15. Any
            ' code that addresses a step by row index depends on this layout being identical in
            ' all eight grids.
            DataGridView_STP1.RowCount = 24

            DataGridView_STP1.Rows(0).Cells(0).Value = "ステップ時間設定"
            ' The step layouts agree with STP0 at rows 0 and 1, PtM then Con, and then diverge:
            ' row 2 here is SV, where STP0 has its frequency row.
            DataGridView_STP1.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP1.Rows(0).Cells(2).Value = "分"
            DataGridView_STP1.Rows(0).Cells(4).Value = ""

            DataGridView_STP1.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP1.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP1.Rows(1).Cells(2).Value = "-"
            Dim stp1congcb As New DataGridViewComboBoxCell
            ' The item index equals the code, 0 to 3.
            stp1congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            DataGridView_STP1.Rows(1).Cells(4) = stp1congcb

            DataGridView_STP1.Rows(2).Cells(0).Value = "温度設定"
            ' SV at row 2 and Fr at row 3 sit at the same rows in all of steps 1 to 8.
            DataGridView_STP1.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP1.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(2).Cells(4).Value = ""

            DataGridView_STP1.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP1.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP1.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP1.Rows(3).Cells(4).Value = ""

            ' Step grids have no column 6 combos, so their rows have no show/hide choice.
            DataGridView_STP1.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            ' ALM1 opens the channel 1 block at row 4. Rows 0 to 3 hold PtM, Con, SV and Fr.
            DataGridView_STP1.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP1.Rows(4).Cells(2).Value = "-"

            Dim stp1alm1dv As New DataGridViewComboBoxCell
            stp1alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})

            ' The eleven-entry list matches SET2's, so index equals code here too; for example
            ' "7：(偏差上下限警報)" is index 7.
            DataGridView_STP1.Rows(4).Cells(4) = stp1alm1dv

            DataGridView_STP1.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP1.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP1.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(5).Cells(4).Value = ""

            DataGridView_STP1.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            ' The step grids spell A1hY, T1Hy, A2hY and T2Hy with different case from A1HY, T1HY,
            ' A2HY and T2HY in SET2 and SET3. A lookup by code must not assume the same spelling.
            DataGridView_STP1.Rows(6).Cells(1).Value = "A1hY"
            ' In the step grids, value rows use "℃", "分" or "Hz", and choice rows use the ASCII
            ' "-". The "‐" found in the settings grids never appears here.
            DataGridView_STP1.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(6).Cells(4).Value = ""

            DataGridView_STP1.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP1.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP1.Rows(7).Cells(2).Value = "-"
            Dim stp1a1opcb As New DataGridViewComboBoxCell
            stp1a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP1.Rows(7).Cells(4) = stp1a1opcb

            DataGridView_STP1.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP1.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP1.Rows(8).Cells(2).Value = "-"

            Dim stp1a1lcb As New DataGridViewComboBoxCell
            stp1a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP1.Rows(8).Cells(4) = stp1a1lcb

            DataGridView_STP1.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            ' The name here reads 温度調節異常出力設定, where SET2's AL1S row reads 出力設定. The codes match
            ' but the names do not, so matching on names across these grids fails.
            DataGridView_STP1.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP1.Rows(9).Cells(2).Value = "-"
            Dim stp1al1scb As New DataGridViewComboBoxCell
            stp1al1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP1.Rows(9).Cells(4) = stp1al1scb

            DataGridView_STP1.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP1.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP1.Rows(10).Cells(2).Value = "-"
            Dim stp1tas1cb As New DataGridViewComboBoxCell
            stp1tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP1.Rows(10).Cells(4) = stp1tas1cb

            DataGridView_STP1.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP1.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP1.Rows(11).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(11).Cells(4).Value = ""

            DataGridView_STP1.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP1.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP1.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(12).Cells(4).Value = ""

            DataGridView_STP1.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            ' T1Hy at row 13 closes the channel 1 block, rows 4 to 13, ten rows in all.
            DataGridView_STP1.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP1.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(13).Cells(4).Value = ""

            DataGridView_STP1.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            ' ALM2 at row 14 is ALM1's row 4 plus 10.
            DataGridView_STP1.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP1.Rows(14).Cells(2).Value = "-"
            Dim stp1alm2cb As New DataGridViewComboBoxCell
            stp1alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP1.Rows(14).Cells(4) = stp1alm2cb

            DataGridView_STP1.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP1.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP1.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(15).Cells(4).Value = ""

            DataGridView_STP1.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            ' A2hY at row 16 is A1hY's row 6 plus 10, with the same mixed-case spelling.
            DataGridView_STP1.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP1.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(16).Cells(4).Value = ""

            DataGridView_STP1.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP1.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP1.Rows(17).Cells(2).Value = "-"
            Dim stp1a2opcb As New DataGridViewComboBoxCell
            stp1a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP1.Rows(17).Cells(4) = stp1a2opcb

            DataGridView_STP1.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP1.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP1.Rows(18).Cells(2).Value = "-"
            Dim stp1a2lcb As New DataGridViewComboBoxCell
            stp1a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP1.Rows(18).Cells(4) = stp1a2lcb

            DataGridView_STP1.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP1.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP1.Rows(19).Cells(2).Value = "-"
            Dim stp1a2scb As New DataGridViewComboBoxCell
            stp1a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP1.Rows(19).Cells(4) = stp1a2scb

            DataGridView_STP1.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            ' TAS2 at row 20 is TAS1's row 10 plus 10.
            DataGridView_STP1.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP1.Rows(20).Cells(2).Value = "-"
            Dim stp1tas2cb As New DataGridViewComboBoxCell
            stp1tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP1.Rows(20).Cells(4) = stp1tas2cb

            DataGridView_STP1.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            ' TS2L at row 21 is TS1L's row 11 plus 10.
            DataGridView_STP1.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP1.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(21).Cells(4).Value = ""

            DataGridView_STP1.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP1.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP1.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(22).Cells(4).Value = ""

            DataGridView_STP1.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            ' T2Hy at row 23 is the last of the 24 rows and closes channel 2.
            DataGridView_STP1.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP1.Rows(23).Cells(2).Value = "℃"
            DataGridView_STP1.Rows(23).Cells(4).Value = ""

            '<<ステップ2設定>>
            DataGridView_STP2.AllowUserToAddRows = False
            ' Same 24-row layout as step 1, row for row.
            DataGridView_STP2.RowCount = 24

            DataGridView_STP2.Rows(0).Cells(0).Value = "ステップ時間設定"
            ' Each step grid from 1 to 8 ends up with 11 combo rows and 13 typed rows, 11 + 13 =
            ' 24. The combo rows are Con, ALM1, A1oP, AL1L, AL1S and TAS1 plus the five channel 2
            ' twins.
            DataGridView_STP2.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP2.Rows(0).Cells(2).Value = "分"
            DataGridView_STP2.Rows(0).Cells(4).Value = ""

            DataGridView_STP2.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP2.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP2.Rows(1).Cells(2).Value = "-"
            Dim stp2congcb As New DataGridViewComboBoxCell
            stp2congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            ' A new Con cell replaces the old one on every connect, so the run state picked for
            ' this step in the previous session is gone.
            DataGridView_STP2.Rows(1).Cells(4) = stp2congcb

            DataGridView_STP2.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP2.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP2.Rows(2).Cells(2).Value = "℃"
            ' Unlike SET3, SET4 and SET5, every typed row in steps 1 to 8 is reset to "", so no
            ' step value survives a reconnect.
            DataGridView_STP2.Rows(2).Cells(4).Value = ""

            DataGridView_STP2.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP2.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP2.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP2.Rows(3).Cells(4).Value = ""


            DataGridView_STP2.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP2.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP2.Rows(4).Cells(2).Value = "-"
            Dim stp2alm1dv As New DataGridViewComboBoxCell
            stp2alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            ' Across steps 1 to 8, this method creates 8 × 11 = 88 new combo cells on every
            ' connect.
            DataGridView_STP2.Rows(4).Cells(4) = stp2alm1dv

            DataGridView_STP2.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP2.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP2.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(5).Cells(4).Value = ""

            DataGridView_STP2.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP2.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP2.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(6).Cells(4).Value = ""

            DataGridView_STP2.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP2.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP2.Rows(7).Cells(2).Value = "-"
            Dim stp2a1opcb As New DataGridViewComboBoxCell
            stp2a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP2.Rows(7).Cells(4) = stp2a1opcb

            DataGridView_STP2.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP2.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP2.Rows(8).Cells(2).Value = "-"
            Dim stp2a1lcb As New DataGridViewComboBoxCell
            stp2a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP2.Rows(8).Cells(4) = stp2a1lcb

            DataGridView_STP2.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP2.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP2.Rows(9).Cells(2).Value = "-"
            Dim stp2al1scb As New DataGridViewComboBoxCell
            stp2al1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            ' AL1S at row 9 gets the same two items in all eight step grids, with ON at index 0.
            DataGridView_STP2.Rows(9).Cells(4) = stp2al1scb

            DataGridView_STP2.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP2.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP2.Rows(10).Cells(2).Value = "-"
            Dim stp2tas1cb As New DataGridViewComboBoxCell
            stp2tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP2.Rows(10).Cells(4) = stp2tas1cb

            DataGridView_STP2.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP2.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP2.Rows(11).Cells(2).Value = "℃"
            ' TS1L at row 11 and TS1H at row 12 are the two bounds for reach signal 1, and both
            ' start empty.
            DataGridView_STP2.Rows(11).Cells(4).Value = ""

            DataGridView_STP2.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP2.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP2.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(12).Cells(4).Value = ""

            DataGridView_STP2.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP2.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP2.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(13).Cells(4).Value = ""

            DataGridView_STP2.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP2.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP2.Rows(14).Cells(2).Value = "-"
            Dim stp2alm2cb As New DataGridViewComboBoxCell
            stp2alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP2.Rows(14).Cells(4) = stp2alm2cb

            DataGridView_STP2.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP2.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP2.Rows(15).Cells(2).Value = "℃"
            ' AL2 at row 15 is AL1's row 5 plus 10.
            DataGridView_STP2.Rows(15).Cells(4).Value = ""

            DataGridView_STP2.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP2.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP2.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(16).Cells(4).Value = ""

            DataGridView_STP2.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP2.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP2.Rows(17).Cells(2).Value = "-"
            Dim stp2a2opcb As New DataGridViewComboBoxCell
            stp2a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP2.Rows(17).Cells(4) = stp2a2opcb

            DataGridView_STP2.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP2.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP2.Rows(18).Cells(2).Value = "-"
            Dim stp2a2lcb As New DataGridViewComboBoxCell
            stp2a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP2.Rows(18).Cells(4) = stp2a2lcb

            DataGridView_STP2.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP2.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP2.Rows(19).Cells(2).Value = "-"
            Dim stp2a2scb As New DataGridViewComboBoxCell
            stp2a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            ' AL2S at row 19 is AL1S's row 9 plus 10.
            DataGridView_STP2.Rows(19).Cells(4) = stp2a2scb

            DataGridView_STP2.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP2.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP2.Rows(20).Cells(2).Value = "-"
            Dim stp2tas2cb As New DataGridViewComboBoxCell
            stp2tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP2.Rows(20).Cells(4) = stp2tas2cb

            DataGridView_STP2.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP2.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP2.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(21).Cells(4).Value = ""

            DataGridView_STP2.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP2.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP2.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP2.Rows(22).Cells(4).Value = ""

            DataGridView_STP2.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP2.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP2.Rows(23).Cells(2).Value = "℃"
            ' STP2 ends at row 23, exactly as step 1 does.
            DataGridView_STP2.Rows(23).Cells(4).Value = ""

            '<<ステップ3設定>>

            DataGridView_STP3.AllowUserToAddRows = False
            ' Same 24-row layout as step 1, row for row.
            DataGridView_STP3.RowCount = 24

            ' The grid name's digit gives the step number, so this grid is step 3. The eight step
            ' blocks differ only in which grid object they fill.
            DataGridView_STP3.Rows(0).Cells(0).Value = "ステップ時間設定"
            DataGridView_STP3.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP3.Rows(0).Cells(2).Value = "分"
            DataGridView_STP3.Rows(0).Cells(4).Value = ""

            DataGridView_STP3.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP3.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP3.Rows(1).Cells(2).Value = "-"
            Dim stp3congcb As New DataGridViewComboBoxCell
            ' "0：熱風運転" is index 0 in steps 1 to 8, an entry that step 0's shorter list does not
            ' offer.
            stp3congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            DataGridView_STP3.Rows(1).Cells(4) = stp3congcb

            DataGridView_STP3.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP3.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP3.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(2).Cells(4).Value = ""

            DataGridView_STP3.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP3.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP3.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP3.Rows(3).Cells(4).Value = ""


            DataGridView_STP3.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP3.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP3.Rows(4).Cells(2).Value = "-"
            Dim stp3alm1dv As New DataGridViewComboBoxCell
            stp3alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP3.Rows(4).Cells(4) = stp3alm1dv

            DataGridView_STP3.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP3.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP3.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(5).Cells(4).Value = ""

            DataGridView_STP3.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP3.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP3.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(6).Cells(4).Value = ""

            DataGridView_STP3.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP3.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP3.Rows(7).Cells(2).Value = "-"
            Dim stp3a1opcb As New DataGridViewComboBoxCell
            stp3a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            ' A1oP at row 7 maps back to SET2 row 3 (7 − 4).
            DataGridView_STP3.Rows(7).Cells(4) = stp3a1opcb

            DataGridView_STP3.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP3.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP3.Rows(8).Cells(2).Value = "-"
            Dim stp3a1lcb As New DataGridViewComboBoxCell
            stp3a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP3.Rows(8).Cells(4) = stp3a1lcb

            DataGridView_STP3.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP3.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP3.Rows(9).Cells(2).Value = "-"
            Dim stp3aL1scb As New DataGridViewComboBoxCell
            stp3aL1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP3.Rows(9).Cells(4) = stp3aL1scb

            DataGridView_STP3.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP3.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP3.Rows(10).Cells(2).Value = "-"
            Dim stp3tas1cb As New DataGridViewComboBoxCell
            stp3tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            ' TAS1 at row 10 maps back to SET2 row 6 (10 − 4).
            DataGridView_STP3.Rows(10).Cells(4) = stp3tas1cb

            DataGridView_STP3.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP3.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP3.Rows(11).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(11).Cells(4).Value = ""

            DataGridView_STP3.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP3.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP3.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(12).Cells(4).Value = ""

            DataGridView_STP3.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP3.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP3.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(13).Cells(4).Value = ""

            DataGridView_STP3.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP3.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP3.Rows(14).Cells(2).Value = "-"
            Dim stp3alm2cb As New DataGridViewComboBoxCell
            stp3alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            ' ALM2 at row 14 maps back to SET3 row 0 (14 − 14).
            DataGridView_STP3.Rows(14).Cells(4) = stp3alm2cb

            DataGridView_STP3.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP3.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP3.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(15).Cells(4).Value = ""

            DataGridView_STP3.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP3.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP3.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(16).Cells(4).Value = ""

            DataGridView_STP3.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP3.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP3.Rows(17).Cells(2).Value = "-"
            Dim stp3a2opcb As New DataGridViewComboBoxCell
            stp3a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            ' A2oP at row 17 maps back to SET3 row 3 (17 − 14).
            DataGridView_STP3.Rows(17).Cells(4) = stp3a2opcb

            DataGridView_STP3.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP3.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP3.Rows(18).Cells(2).Value = "-"
            Dim stp3a2lcb As New DataGridViewComboBoxCell
            stp3a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP3.Rows(18).Cells(4) = stp3a2lcb

            DataGridView_STP3.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP3.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP3.Rows(19).Cells(2).Value = "-"
            Dim stp3a2scb As New DataGridViewComboBoxCell
            stp3a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP3.Rows(19).Cells(4) = stp3a2scb

            DataGridView_STP3.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP3.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP3.Rows(20).Cells(2).Value = "-"
            Dim stp3tas2cb As New DataGridViewComboBoxCell
            stp3tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP3.Rows(20).Cells(4) = stp3tas2cb

            DataGridView_STP3.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP3.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP3.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(21).Cells(4).Value = ""

            DataGridView_STP3.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP3.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP3.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP3.Rows(22).Cells(4).Value = ""

            DataGridView_STP3.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP3.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP3.Rows(23).Cells(2).Value = "℃"
            ' After this row, steps 1 to 3 hold 3 × 24 = 72 rows.
            DataGridView_STP3.Rows(23).Cells(4).Value = ""

            '<<ステップ4設定>>

            DataGridView_STP4.AllowUserToAddRows = False
            ' Same 24-row layout as step 1, row for row.
            DataGridView_STP4.RowCount = 24

            DataGridView_STP4.Rows(0).Cells(0).Value = "ステップ時間設定"
            DataGridView_STP4.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP4.Rows(0).Cells(2).Value = "分"
            ' PtM is typed as free text in minutes. As with every typed step row, nothing here
            ' checks that it is numeric.
            DataGridView_STP4.Rows(0).Cells(4).Value = ""

            DataGridView_STP4.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP4.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP4.Rows(1).Cells(2).Value = "-"
            Dim stp4congcb As New DataGridViewComboBoxCell
            stp4congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            DataGridView_STP4.Rows(1).Cells(4) = stp4congcb

            DataGridView_STP4.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP4.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP4.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(2).Cells(4).Value = ""

            DataGridView_STP4.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP4.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP4.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP4.Rows(3).Cells(4).Value = ""


            DataGridView_STP4.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP4.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP4.Rows(4).Cells(2).Value = "-"
            Dim stp4alm1dv As New DataGridViewComboBoxCell
            stp4alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP4.Rows(4).Cells(4) = stp4alm1dv

            DataGridView_STP4.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP4.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP4.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(5).Cells(4).Value = ""

            DataGridView_STP4.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP4.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP4.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(6).Cells(4).Value = ""

            DataGridView_STP4.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP4.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP4.Rows(7).Cells(2).Value = "-"
            Dim stp4a1opcb As New DataGridViewComboBoxCell
            stp4a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP4.Rows(7).Cells(4) = stp4a1opcb

            DataGridView_STP4.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP4.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP4.Rows(8).Cells(2).Value = "-"
            Dim stp4a1lcb As New DataGridViewComboBoxCell
            stp4a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP4.Rows(8).Cells(4) = stp4a1lcb

            DataGridView_STP4.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP4.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP4.Rows(9).Cells(2).Value = "-"
            Dim stp4aL1scb As New DataGridViewComboBoxCell
            stp4aL1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP4.Rows(9).Cells(4) = stp4aL1scb

            DataGridView_STP4.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP4.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP4.Rows(10).Cells(2).Value = "-"
            Dim stp4tas1cb As New DataGridViewComboBoxCell
            stp4tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP4.Rows(10).Cells(4) = stp4tas1cb

            DataGridView_STP4.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP4.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP4.Rows(11).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(11).Cells(4).Value = ""

            DataGridView_STP4.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP4.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP4.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(12).Cells(4).Value = ""

            DataGridView_STP4.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP4.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP4.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(13).Cells(4).Value = ""

            DataGridView_STP4.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP4.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP4.Rows(14).Cells(2).Value = "-"
            Dim stp4alm2cb As New DataGridViewComboBoxCell
            stp4alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            ' The ALM2 list also has eleven entries, index 0 to 10, with index equal to code.
            DataGridView_STP4.Rows(14).Cells(4) = stp4alm2cb

            DataGridView_STP4.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP4.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP4.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(15).Cells(4).Value = ""

            DataGridView_STP4.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP4.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP4.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(16).Cells(4).Value = ""

            DataGridView_STP4.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP4.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP4.Rows(17).Cells(2).Value = "-"
            Dim stp4a2opcb As New DataGridViewComboBoxCell
            stp4a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP4.Rows(17).Cells(4) = stp4a2opcb

            DataGridView_STP4.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP4.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP4.Rows(18).Cells(2).Value = "-"
            Dim stp4a2lcb As New DataGridViewComboBoxCell
            stp4a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP4.Rows(18).Cells(4) = stp4a2lcb

            DataGridView_STP4.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP4.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP4.Rows(19).Cells(2).Value = "-"
            Dim stp4a2scb As New DataGridViewComboBoxCell
            stp4a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP4.Rows(19).Cells(4) = stp4a2scb

            DataGridView_STP4.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP4.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP4.Rows(20).Cells(2).Value = "-"
            Dim stp4tas2cb As New DataGridViewComboBoxCell
            stp4tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP4.Rows(20).Cells(4) = stp4tas2cb

            DataGridView_STP4.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP4.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP4.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(21).Cells(4).Value = ""

            DataGridView_STP4.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP4.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP4.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP4.Rows(22).Cells(4).Value = ""

            DataGridView_STP4.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP4.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP4.Rows(23).Cells(2).Value = "℃"
            ' With step 4 done, 4 × 24 = 96 step rows are filled.
            DataGridView_STP4.Rows(23).Cells(4).Value = ""


            '<<ステップ5設定>>

            DataGridView_STP5.AllowUserToAddRows = False
            ' Same 24-row layout as step 1, row for row.
            DataGridView_STP5.RowCount = 24

            DataGridView_STP5.Rows(0).Cells(0).Value = "ステップ時間設定"
            DataGridView_STP5.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP5.Rows(0).Cells(2).Value = "分"
            DataGridView_STP5.Rows(0).Cells(4).Value = ""

            DataGridView_STP5.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP5.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP5.Rows(1).Cells(2).Value = "-"
            Dim stp5congcb As New DataGridViewComboBoxCell
            stp5congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            ' "3：プログラム終了" is index 3 in every Con list from step 1 to 8.
            DataGridView_STP5.Rows(1).Cells(4) = stp5congcb

            DataGridView_STP5.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP5.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP5.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(2).Cells(4).Value = ""

            DataGridView_STP5.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP5.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP5.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP5.Rows(3).Cells(4).Value = ""


            DataGridView_STP5.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP5.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP5.Rows(4).Cells(2).Value = "-"
            Dim stp5alm1dv As New DataGridViewComboBoxCell
            stp5alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP5.Rows(4).Cells(4) = stp5alm1dv

            DataGridView_STP5.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP5.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP5.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(5).Cells(4).Value = ""

            DataGridView_STP5.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP5.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP5.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(6).Cells(4).Value = ""

            DataGridView_STP5.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP5.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP5.Rows(7).Cells(2).Value = "-"
            Dim stp5a1opcb As New DataGridViewComboBoxCell
            stp5a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP5.Rows(7).Cells(4) = stp5a1opcb

            DataGridView_STP5.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP5.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP5.Rows(8).Cells(2).Value = "-"
            Dim stp5a1lcb As New DataGridViewComboBoxCell
            stp5a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP5.Rows(8).Cells(4) = stp5a1lcb

            DataGridView_STP5.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP5.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP5.Rows(9).Cells(2).Value = "-"
            Dim stp5aL1scb As New DataGridViewComboBoxCell
            stp5aL1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP5.Rows(9).Cells(4) = stp5aL1scb

            DataGridView_STP5.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP5.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP5.Rows(10).Cells(2).Value = "-"
            Dim stp5tas1cb As New DataGridViewComboBoxCell
            stp5tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP5.Rows(10).Cells(4) = stp5tas1cb

            DataGridView_STP5.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP5.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP5.Rows(11).Cells(2).Value = "℃"
            ' TS1L at row 11 maps back to SET2 row 7 (11 − 4).
            DataGridView_STP5.Rows(11).Cells(4).Value = ""

            DataGridView_STP5.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP5.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP5.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(12).Cells(4).Value = ""

            DataGridView_STP5.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP5.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP5.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(13).Cells(4).Value = ""

            DataGridView_STP5.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP5.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP5.Rows(14).Cells(2).Value = "-"
            Dim stp5alm2cb As New DataGridViewComboBoxCell
            stp5alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP5.Rows(14).Cells(4) = stp5alm2cb

            DataGridView_STP5.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP5.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP5.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(15).Cells(4).Value = ""

            DataGridView_STP5.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP5.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP5.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(16).Cells(4).Value = ""

            DataGridView_STP5.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP5.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP5.Rows(17).Cells(2).Value = "-"
            Dim stp5a2opcb As New DataGridViewComboBoxCell
            stp5a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP5.Rows(17).Cells(4) = stp5a2opcb

            DataGridView_STP5.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP5.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP5.Rows(18).Cells(2).Value = "-"
            Dim stp5a2lcb As New DataGridViewComboBoxCell
            stp5a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            ' AL2L at row 18 maps back to SET3 row 4 (18 − 14).
            DataGridView_STP5.Rows(18).Cells(4) = stp5a2lcb

            DataGridView_STP5.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP5.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP5.Rows(19).Cells(2).Value = "-"
            Dim stp5a2scb As New DataGridViewComboBoxCell
            stp5a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP5.Rows(19).Cells(4) = stp5a2scb

            DataGridView_STP5.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP5.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP5.Rows(20).Cells(2).Value = "-"
            Dim stp5tas2cb As New DataGridViewComboBoxCell
            stp5tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP5.Rows(20).Cells(4) = stp5tas2cb

            DataGridView_STP5.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP5.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP5.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(21).Cells(4).Value = ""

            DataGridView_STP5.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP5.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP5.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP5.Rows(22).Cells(4).Value = ""

            DataGridView_STP5.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP5.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP5.Rows(23).Cells(2).Value = "℃"
            ' With step 5 done, 5 × 24 = 120 step rows are filled.
            DataGridView_STP5.Rows(23).Cells(4).Value = ""

            '<<ステップ6設定>>

            DataGridView_STP6.AllowUserToAddRows = False
            ' Same 24-row layout as step 1, row for row.
            DataGridView_STP6.RowCount = 24

            DataGridView_STP6.Rows(0).Cells(0).Value = "ステップ時間設定"
            DataGridView_STP6.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP6.Rows(0).Cells(2).Value = "分"
            DataGridView_STP6.Rows(0).Cells(4).Value = ""

            DataGridView_STP6.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP6.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP6.Rows(1).Cells(2).Value = "-"
            Dim stp6congcb As New DataGridViewComboBoxCell
            stp6congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            DataGridView_STP6.Rows(1).Cells(4) = stp6congcb

            DataGridView_STP6.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP6.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP6.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(2).Cells(4).Value = ""

            DataGridView_STP6.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP6.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP6.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP6.Rows(3).Cells(4).Value = ""


            DataGridView_STP6.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP6.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP6.Rows(4).Cells(2).Value = "-"
            Dim stp6alm1dv As New DataGridViewComboBoxCell
            stp6alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP6.Rows(4).Cells(4) = stp6alm1dv

            DataGridView_STP6.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP6.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP6.Rows(5).Cells(2).Value = "℃"
            ' AL1 at row 5 and AL2 at row 15 are typed values in degrees, and both start empty on
            ' each connect.
            DataGridView_STP6.Rows(5).Cells(4).Value = ""

            DataGridView_STP6.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP6.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP6.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(6).Cells(4).Value = ""

            DataGridView_STP6.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP6.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP6.Rows(7).Cells(2).Value = "-"
            Dim stp6a1opcb As New DataGridViewComboBoxCell
            stp6a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP6.Rows(7).Cells(4) = stp6a1opcb

            DataGridView_STP6.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP6.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP6.Rows(8).Cells(2).Value = "-"
            Dim stp6a1lcb As New DataGridViewComboBoxCell
            stp6a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP6.Rows(8).Cells(4) = stp6a1lcb

            DataGridView_STP6.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP6.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP6.Rows(9).Cells(2).Value = "-"
            Dim stp6aL1scb As New DataGridViewComboBoxCell
            stp6aL1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP6.Rows(9).Cells(4) = stp6aL1scb

            DataGridView_STP6.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP6.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP6.Rows(10).Cells(2).Value = "-"
            Dim stp6tas1cb As New DataGridViewComboBoxCell
            stp6tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP6.Rows(10).Cells(4) = stp6tas1cb

            DataGridView_STP6.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP6.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP6.Rows(11).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(11).Cells(4).Value = ""

            DataGridView_STP6.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP6.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP6.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(12).Cells(4).Value = ""

            DataGridView_STP6.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP6.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP6.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(13).Cells(4).Value = ""

            DataGridView_STP6.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP6.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP6.Rows(14).Cells(2).Value = "-"
            Dim stp6alm2cb As New DataGridViewComboBoxCell
            stp6alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP6.Rows(14).Cells(4) = stp6alm2cb

            DataGridView_STP6.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP6.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP6.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(15).Cells(4).Value = ""

            DataGridView_STP6.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP6.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP6.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(16).Cells(4).Value = ""

            DataGridView_STP6.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP6.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP6.Rows(17).Cells(2).Value = "-"
            Dim stp6a2opcb As New DataGridViewComboBoxCell
            stp6a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP6.Rows(17).Cells(4) = stp6a2opcb

            DataGridView_STP6.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP6.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP6.Rows(18).Cells(2).Value = "-"
            Dim stp6a2lcb As New DataGridViewComboBoxCell
            stp6a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP6.Rows(18).Cells(4) = stp6a2lcb

            DataGridView_STP6.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP6.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP6.Rows(19).Cells(2).Value = "-"
            Dim stp6a2scb As New DataGridViewComboBoxCell
            stp6a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP6.Rows(19).Cells(4) = stp6a2scb

            DataGridView_STP6.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP6.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP6.Rows(20).Cells(2).Value = "-"
            Dim stp6tas2cb As New DataGridViewComboBoxCell
            stp6tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            ' For TAS2 the index equals the code, 0 to 4; for example "4：(待機シーケンス付き偏差出力)" is index
            ' 4.
            DataGridView_STP6.Rows(20).Cells(4) = stp6tas2cb

            DataGridView_STP6.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP6.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP6.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(21).Cells(4).Value = ""

            DataGridView_STP6.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP6.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP6.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP6.Rows(22).Cells(4).Value = ""

            DataGridView_STP6.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP6.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP6.Rows(23).Cells(2).Value = "℃"
            ' With step 6 done, 6 × 24 = 144 step rows are filled.
            DataGridView_STP6.Rows(23).Cells(4).Value = ""

            '<<ステップ7設定>>
            DataGridView_STP7.AllowUserToAddRows = False
            ' Same 24-row layout as step 1, row for row.
            DataGridView_STP7.RowCount = 24

            DataGridView_STP7.Rows(0).Cells(0).Value = "ステップ時間設定"
            DataGridView_STP7.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP7.Rows(0).Cells(2).Value = "分"
            DataGridView_STP7.Rows(0).Cells(4).Value = ""

            DataGridView_STP7.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP7.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP7.Rows(1).Cells(2).Value = "-"
            Dim stp7congcb As New DataGridViewComboBoxCell
            stp7congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            DataGridView_STP7.Rows(1).Cells(4) = stp7congcb

            DataGridView_STP7.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP7.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP7.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(2).Cells(4).Value = ""

            DataGridView_STP7.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP7.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP7.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP7.Rows(3).Cells(4).Value = ""


            DataGridView_STP7.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP7.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP7.Rows(4).Cells(2).Value = "-"
            Dim stp7alm1dv As New DataGridViewComboBoxCell
            stp7alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP7.Rows(4).Cells(4) = stp7alm1dv

            DataGridView_STP7.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP7.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP7.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(5).Cells(4).Value = ""

            DataGridView_STP7.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP7.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP7.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(6).Cells(4).Value = ""

            DataGridView_STP7.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP7.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP7.Rows(7).Cells(2).Value = "-"
            Dim stp7a1opcb As New DataGridViewComboBoxCell
            stp7a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP7.Rows(7).Cells(4) = stp7a1opcb

            DataGridView_STP7.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP7.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP7.Rows(8).Cells(2).Value = "-"
            Dim stp7a1lcb As New DataGridViewComboBoxCell
            stp7a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP7.Rows(8).Cells(4) = stp7a1lcb

            DataGridView_STP7.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP7.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP7.Rows(9).Cells(2).Value = "-"
            Dim stp7aL1scb As New DataGridViewComboBoxCell
            stp7aL1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP7.Rows(9).Cells(4) = stp7aL1scb

            DataGridView_STP7.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP7.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP7.Rows(10).Cells(2).Value = "-"
            Dim stp7tas1cb As New DataGridViewComboBoxCell
            stp7tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP7.Rows(10).Cells(4) = stp7tas1cb

            DataGridView_STP7.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP7.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP7.Rows(11).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(11).Cells(4).Value = ""

            DataGridView_STP7.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP7.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP7.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(12).Cells(4).Value = ""

            DataGridView_STP7.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP7.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP7.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(13).Cells(4).Value = ""

            DataGridView_STP7.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP7.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP7.Rows(14).Cells(2).Value = "-"
            Dim stp7alm2cb As New DataGridViewComboBoxCell
            stp7alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            ' ALM2 at row 14 of step 7 has the same eleven items as in every other step.
            DataGridView_STP7.Rows(14).Cells(4) = stp7alm2cb

            DataGridView_STP7.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP7.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP7.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(15).Cells(4).Value = ""

            DataGridView_STP7.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP7.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP7.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(16).Cells(4).Value = ""

            DataGridView_STP7.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP7.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP7.Rows(17).Cells(2).Value = "-"
            Dim stp7a2opcb As New DataGridViewComboBoxCell
            stp7a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP7.Rows(17).Cells(4) = stp7a2opcb

            DataGridView_STP7.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP7.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP7.Rows(18).Cells(2).Value = "-"
            Dim stp7a2lcb As New DataGridViewComboBoxCell
            stp7a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP7.Rows(18).Cells(4) = stp7a2lcb

            DataGridView_STP7.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP7.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP7.Rows(19).Cells(2).Value = "-"
            Dim stp7a2scb As New DataGridViewComboBoxCell
            stp7a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            ' AL2S at row 19 repeats the ON-first order, so ON is index 0.
            DataGridView_STP7.Rows(19).Cells(4) = stp7a2scb

            DataGridView_STP7.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP7.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP7.Rows(20).Cells(2).Value = "-"
            Dim stp7tas2cb As New DataGridViewComboBoxCell
            stp7tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            DataGridView_STP7.Rows(20).Cells(4) = stp7tas2cb

            DataGridView_STP7.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP7.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP7.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(21).Cells(4).Value = ""

            DataGridView_STP7.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP7.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP7.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP7.Rows(22).Cells(4).Value = ""

            DataGridView_STP7.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP7.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP7.Rows(23).Cells(2).Value = "℃"
            ' With step 7 done, 7 × 24 = 168 step rows are filled.
            DataGridView_STP7.Rows(23).Cells(4).Value = ""

            '<<ステップ8設定>>
            DataGridView_STP8.AllowUserToAddRows = False
            ' This is the last of the eight step grids. The layout is written out separately for
            ' each, so a row added to one step must be added to all eight.
            DataGridView_STP8.RowCount = 24

            DataGridView_STP8.Rows(0).Cells(0).Value = "ステップ時間設定"
            DataGridView_STP8.Rows(0).Cells(1).Value = "PtM"
            DataGridView_STP8.Rows(0).Cells(2).Value = "分"
            DataGridView_STP8.Rows(0).Cells(4).Value = ""

            DataGridView_STP8.Rows(1).Cells(0).Value = "運転状態設定"
            DataGridView_STP8.Rows(1).Cells(1).Value = "Con"
            DataGridView_STP8.Rows(1).Cells(2).Value = "-"
            Dim stp8congcb As New DataGridViewComboBoxCell
            stp8congcb.Items.AddRange(New Object() {"0：熱風運転", "1：送風運転", "2：停止", "3：プログラム終了"})
            ' Step 8's Con list has the same four entries as steps 1 to 7.
            DataGridView_STP8.Rows(1).Cells(4) = stp8congcb

            DataGridView_STP8.Rows(2).Cells(0).Value = "温度設定"
            DataGridView_STP8.Rows(2).Cells(1).Value = "SV"
            DataGridView_STP8.Rows(2).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(2).Cells(4).Value = ""

            DataGridView_STP8.Rows(3).Cells(0).Value = "周波数設定"
            DataGridView_STP8.Rows(3).Cells(1).Value = "Fr"
            DataGridView_STP8.Rows(3).Cells(2).Value = "Hz"
            DataGridView_STP8.Rows(3).Cells(4).Value = ""


            DataGridView_STP8.Rows(4).Cells(0).Value = "温度調節異常1 警報タイプ設定"
            DataGridView_STP8.Rows(4).Cells(1).Value = "ALM1"
            DataGridView_STP8.Rows(4).Cells(2).Value = "-"
            Dim stp8alm1dv As New DataGridViewComboBoxCell
            stp8alm1dv.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP8.Rows(4).Cells(4) = stp8alm1dv

            DataGridView_STP8.Rows(5).Cells(0).Value = "温度調節異常1 動作値設定"
            DataGridView_STP8.Rows(5).Cells(1).Value = "AL1"
            DataGridView_STP8.Rows(5).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(5).Cells(4).Value = ""

            DataGridView_STP8.Rows(6).Cells(0).Value = "温度調節異常1 ヒステリシス設定"
            DataGridView_STP8.Rows(6).Cells(1).Value = "A1hY"
            DataGridView_STP8.Rows(6).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(6).Cells(4).Value = ""

            DataGridView_STP8.Rows(7).Cells(0).Value = "温度調節異常1 自己保持設定"
            DataGridView_STP8.Rows(7).Cells(1).Value = "A1oP"
            DataGridView_STP8.Rows(7).Cells(2).Value = "-"
            Dim stp8a1opcb As New DataGridViewComboBoxCell
            stp8a1opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP8.Rows(7).Cells(4) = stp8a1opcb

            DataGridView_STP8.Rows(8).Cells(0).Value = "温度調節異常1 警報表示設定"
            DataGridView_STP8.Rows(8).Cells(1).Value = "AL1L"
            DataGridView_STP8.Rows(8).Cells(2).Value = "-"
            Dim stp8a1lcb As New DataGridViewComboBoxCell
            stp8a1lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP8.Rows(8).Cells(4) = stp8a1lcb

            DataGridView_STP8.Rows(9).Cells(0).Value = "温度調節異常1 温度調節異常出力設定"
            DataGridView_STP8.Rows(9).Cells(1).Value = "AL1S"
            DataGridView_STP8.Rows(9).Cells(2).Value = "-"
            Dim stp8aL1scb As New DataGridViewComboBoxCell
            stp8aL1scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP8.Rows(9).Cells(4) = stp8aL1scb

            DataGridView_STP8.Rows(10).Cells(0).Value = "温度到達信号1 出力タイプ設定"
            DataGridView_STP8.Rows(10).Cells(1).Value = "TAS1"
            DataGridView_STP8.Rows(10).Cells(2).Value = "-"
            Dim stp8tas1cb As New DataGridViewComboBoxCell
            stp8tas1cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            ' TAS1 at row 10 of step 8 maps back to SET2 row 6, as in every step.
            DataGridView_STP8.Rows(10).Cells(4) = stp8tas1cb

            DataGridView_STP8.Rows(11).Cells(0).Value = "温度到達信号1 下限値設定"
            DataGridView_STP8.Rows(11).Cells(1).Value = "TS1L"
            DataGridView_STP8.Rows(11).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(11).Cells(4).Value = ""

            DataGridView_STP8.Rows(12).Cells(0).Value = "温度到達信号1 上限値設定"
            DataGridView_STP8.Rows(12).Cells(1).Value = "TS1H"
            DataGridView_STP8.Rows(12).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(12).Cells(4).Value = ""

            DataGridView_STP8.Rows(13).Cells(0).Value = "温度到達信号1 ヒステリシス設定"
            DataGridView_STP8.Rows(13).Cells(1).Value = "T1Hy"
            DataGridView_STP8.Rows(13).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(13).Cells(4).Value = ""

            DataGridView_STP8.Rows(14).Cells(0).Value = "温度調節異常2 警報タイプ設定"
            DataGridView_STP8.Rows(14).Cells(1).Value = "ALM2"
            DataGridView_STP8.Rows(14).Cells(2).Value = "-"
            Dim stp8alm2cb As New DataGridViewComboBoxCell
            stp8alm2cb.Items.AddRange(New Object() {"0：(警報なし)", "1：(絶対値上限警報)", "2：(絶対値下限警報)", "3：(待機シーケンス付き絶対値上限警報)", "4：(待機シーケンス付き絶対値下限警報)", "5：(偏差上限警報)", "6：(偏差下限警報)", "7：(偏差上下限警報)", "8：(待機シーケンス付き偏差上限警報)", "9：(待機シーケンス付き偏差下限警報)", "10：(待機シーケンス付き偏差上下限警報)"})
            DataGridView_STP8.Rows(14).Cells(4) = stp8alm2cb

            DataGridView_STP8.Rows(15).Cells(0).Value = "温度調節異常2 動作値設定"
            DataGridView_STP8.Rows(15).Cells(1).Value = "AL2"
            DataGridView_STP8.Rows(15).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(15).Cells(4).Value = ""

            DataGridView_STP8.Rows(16).Cells(0).Value = "温度調節異常2 ヒステリシス設定"
            DataGridView_STP8.Rows(16).Cells(1).Value = "A2hY"
            DataGridView_STP8.Rows(16).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(16).Cells(4).Value = ""

            DataGridView_STP8.Rows(17).Cells(0).Value = "温度調節異常2 自己保持設定"
            DataGridView_STP8.Rows(17).Cells(1).Value = "A2oP"
            DataGridView_STP8.Rows(17).Cells(2).Value = "-"
            Dim stp8a2opcb As New DataGridViewComboBoxCell
            stp8a2opcb.Items.AddRange(New Object() {"ON：自己保持あり", "OFF：自己保持なし"})
            DataGridView_STP8.Rows(17).Cells(4) = stp8a2opcb

            DataGridView_STP8.Rows(18).Cells(0).Value = "温度調節異常2 警報表示設定"
            DataGridView_STP8.Rows(18).Cells(1).Value = "AL2L"
            DataGridView_STP8.Rows(18).Cells(2).Value = "-"
            Dim stp8a2lcb As New DataGridViewComboBoxCell
            stp8a2lcb.Items.AddRange(New Object() {"ON：警報表示する", "OFF：警報表示しない"})
            DataGridView_STP8.Rows(18).Cells(4) = stp8a2lcb

            DataGridView_STP8.Rows(19).Cells(0).Value = "温度調節異常2 温度調節異常出力設定"
            DataGridView_STP8.Rows(19).Cells(1).Value = "AL2S"
            DataGridView_STP8.Rows(19).Cells(2).Value = "-"
            Dim stp8a2scb As New DataGridViewComboBoxCell
            stp8a2scb.Items.AddRange(New Object() {"ON：出力する", "OFF：出力しない"})
            DataGridView_STP8.Rows(19).Cells(4) = stp8a2scb

            DataGridView_STP8.Rows(20).Cells(0).Value = "温度到達信号2 出力タイプ設定"
            DataGridView_STP8.Rows(20).Cells(1).Value = "TAS2"
            DataGridView_STP8.Rows(20).Cells(2).Value = "-"
            Dim stp8tas2cb As New DataGridViewComboBoxCell
            stp8tas2cb.Items.AddRange(New Object() {"0：(出力なし)", "1：(絶対値出力)", "2：(待機シーケンス付き絶対値出力)", "3：(偏差出力)", "4：(待機シーケンス付き偏差出力)"})
            ' TAS2 at row 20 maps back to SET3 row 6 (20 − 14).
            DataGridView_STP8.Rows(20).Cells(4) = stp8tas2cb

            DataGridView_STP8.Rows(21).Cells(0).Value = "温度到達信号2 下限値設定"
            DataGridView_STP8.Rows(21).Cells(1).Value = "TS2L"
            DataGridView_STP8.Rows(21).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(21).Cells(4).Value = ""

            DataGridView_STP8.Rows(22).Cells(0).Value = "温度到達信号2 上限値設定"
            DataGridView_STP8.Rows(22).Cells(1).Value = "TS2H"
            DataGridView_STP8.Rows(22).Cells(2).Value = "℃"
            DataGridView_STP8.Rows(22).Cells(4).Value = ""

            DataGridView_STP8.Rows(23).Cells(0).Value = "温度到達信号2 ヒステリシス設定"
            DataGridView_STP8.Rows(23).Cells(1).Value = "T2Hy"
            DataGridView_STP8.Rows(23).Cells(2).Value = "℃"
            ' This is the last cell the connect branch fills. Steps 1 to 8 hold 8 × 24 = 192 rows,
            ' and with STP0's 3 rows that makes 195 step rows in total.
            DataGridView_STP8.Rows(23).Cells(4).Value = ""

        End If

    End Sub
End Class
