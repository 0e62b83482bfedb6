' Reads and writes controller settings over SerialPort1 from three setting grids, each with a read
' button and a write button. In every grid, column 3 shows the value read from the device and
' column 4 holds the user's entry. For numeric rows, a write truncates the entry, range-checks it,
' sends it with SetSV to a four-character address, and refreshes column 3 by reading the same
' address back. Every handler disables Timer_getTemp without re-enabling it, and shows a message
' instead when the port is closed. Addresses 1000 and 1104 each appear in two grids, so a write
' from one grid changes what the other shows on its next read.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' (V2.05)編集
    ''' </summary>
    Private Sub Button_read_opdisp_prg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_read_opdisp_prg.Click
        '通信ポート接続されている場合
        If SerialPort1.IsOpen Then

            '定期取得機能を停止
            Timer_getTemp.Enabled = False

            ' Row 0 here and row 0 of DataGridView_SETP both show address 1000, read with
            ' getPVdecimal because the write side stores it in tenths.
            DataGridView_opdisp_prg.Rows(0).Cells(3).Value = getPVdecimal("1000")       'SV_現在設定値の読込み

            ' The same address 1104 is shown in row 2 of DataGridView_STP0.
            DataGridView_opdisp_prg.Rows(1).Cells(3).Value = getPV("1104")              'Fr_基本周波数(Hz)
        Else
            '通信ポート未接続オープンの場合
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub
    ''' <summary>
    ''' (V2.05)編集
    ''' </summary>
    Private Sub Button_write_opdisp_prg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_write_opdisp_prg.Click
        '通信ポート接続されている場合
        If SerialPort1.IsOpen Then

            '定期取得機能を停止
            Timer_getTemp.Enabled = False

            'SV_現在設定値	EEPROMに書込み
            If IsNumeric(DataGridView_opdisp_prg.Rows(0).Cells(4).Value) Then

                '小数点第１位以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_opdisp_prg.Rows(0).Cells(4).Value * 10) / 10

                ' The allowed SV range is read from the device at 0406 and 0408 on every click,
                ' before the write. For example, an entry of 25.37 becomes Truncate(253.7)/10 =
                ' 25.3, and SetSV receives 253, because the value goes out multiplied by 10.
                If getPVdecimal("0406") <= SV_trunc And SV_trunc <= getPVdecimal("0408") Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1000", SV_trunc * 10)
                    '再読込み
                    DataGridView_opdisp_prg.Rows(0).Cells(3).Value = getPVdecimal("1000")
                ElseIf DataGridView_opdisp_prg.Rows(0).Cells(4).Value = "" Then
                Else
                    ' Unlike the SETP grid, this grid leaves an out-of-range entry in column 4.
                    MsgBox("［SV］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            'Fr_基本周波数(Hz)
            If IsNumeric(DataGridView_opdisp_prg.Rows(1).Cells(4).Value) Then

                '小数点以下は切捨(デフォルト切捨)
                Dim SV_trunc As Integer = Math.Truncate(DataGridView_opdisp_prg.Rows(1).Cells(4).Value * 1) / 1

                ' Fr bounds come from the device at 040A and 040C. The entry is cut to a whole
                ' number, so 50.9 is checked and written as 50.
                If getPV("040A") <= SV_trunc And SV_trunc <= getPV("040C") Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1104", SV_trunc)
                    '再読込み
                    DataGridView_opdisp_prg.Rows(1).Cells(3).Value = getPV("1104")
                ElseIf DataGridView_opdisp_prg.Rows(1).Cells(4).Value = "" Then
                Else
                    MsgBox("［Fr］設定範囲外です。正しい値を入力してください。")
                End If
            End If
        Else
            '通信ポート未接続オープンの場合
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

    ''' <summary>
    ''' Fills column 3 of all six SETP rows from addresses 1000 through 100A. The two mode flags are
    ''' turned into the same display strings that the write handler compares against.
    ''' </summary>
    Private Sub Button_read_SETP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_read_SETP.Click
        '通信ポート接続されている場合
        If SerialPort1.IsOpen Then

            '定期取得機能を停止
            Timer_getTemp.Enabled = False

            DataGridView_SETP.Rows(0).Cells(3).Value = getPVdecimal("1000")             'SV_現在設定値の読込み
            ' Read with getPV and shown as the whole number that the write handler sends without
            ' scaling.
            DataGridView_SETP.Rows(1).Cells(3).Value = getPV("1002")                    'run_基本周波数(Hz):read

            'prg_運転指定
            If getPV("1004") = "0" Then
                ' If 1004 holds neither 0 nor 1, column 3 keeps whatever it showed before.
                DataGridView_SETP.Rows(2).Cells(3).Value = "0：プログラム運転終了後、運転停止"
            ElseIf getPV("1004") = "1" Then
                DataGridView_SETP.Rows(2).Cells(3).Value = "1：最終ステップの運転状態を継続"
            Else
            End If

            'wait_ウエイト機能
            If getPV("1006") = "0" Then
                DataGridView_SETP.Rows(3).Cells(3).Value = "off：ウエイト機能なし"
            ElseIf getPV("1006") = "1" Then
                DataGridView_SETP.Rows(3).Cells(3).Value = "on：ウエイト機能あり"
            Else
            End If

            'PtM_ステップ時間(分単位)
            DataGridView_SETP.Rows(4).Cells(3).Value = getPVdecimal("1008")
            'Wt_ウエイト幅設定
            DataGridView_SETP.Rows(5).Cells(3).Value = getPV("100A")

        Else
            '通信ポート未接続オープンの場合
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
    ''' <summary>
    ''' Handles each SETP row on its own, top to bottom. A row whose entry is not numeric, or does
    ''' not match a mode string, is skipped without stopping the rows after it. An out-of-range
    ''' numeric entry shows a message and clears its column 4 cell.
    ''' </summary>
    Private Sub Button_write_SETP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_write_SETP.Click
        '通信ポート接続されている場合
        If SerialPort1.IsOpen Then

            '定期取得機能を停止
            Timer_getTemp.Enabled = False

            'SV_現在設定値	EEPROMに書込み
            If IsNumeric(DataGridView_SETP.Rows(0).Cells(4).Value) Then

                '小数点第１位以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_SETP.Rows(0).Cells(4).Value * 10) / 10

                ' Uses the same device-read bounds and tenths scaling as the SV write in the
                ' opdisp grid.
                If getPVdecimal("0406") <= SV_trunc And SV_trunc <= getPVdecimal("0408") Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1000", SV_trunc * 10)
                    '再読込み
                    DataGridView_SETP.Rows(0).Cells(3).Value = getPVdecimal("1000")
                ElseIf DataGridView_SETP.Rows(0).Cells(4).Value = "" Then
                Else
                    MsgBox("［SV］設定範囲外です。正しい値を入力してください。")
                    DataGridView_SETP.Rows(0).Cells(4).Value = ""
                End If
            End If
            'run_基本周波数(Hz)
            If IsNumeric(DataGridView_SETP.Rows(1).Cells(4).Value) Then

                '小数点以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_SETP.Rows(1).Cells(4).Value * 1) / 1

                ' run is checked against a fixed 0 to 99 range instead of bounds read from the
                ' device, and is sent unscaled.
                If 0 <= SV_trunc And SV_trunc <= 99 Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1002", SV_trunc)
                    '再読込み
                    DataGridView_SETP.Rows(1).Cells(3).Value = getPV("1002")
                ElseIf DataGridView_SETP.Rows(1).Cells(4).Value = "" Then
                Else
                    MsgBox("［run］設定範囲外です。正しい値を入力してください。")
                    DataGridView_SETP.Rows(1).Cells(4).Value = ""
                End If
            End If

            'prg_運転指定
            If DataGridView_SETP.Rows(2).Cells(4).Value = "0：プログラム運転終了後、運転停止" Then
                ' A write happens only when the column 4 text matches this string exactly,
                ' full-width colon included; any other text writes nothing for this row.
                SetSV("1004", "0")
                DataGridView_SETP.Rows(2).Cells(3).Value = "0：プログラム運転終了後、運転停止"
            ElseIf DataGridView_SETP.Rows(2).Cells(4).Value = "1：最終ステップの運転状態を継続" Then
                SetSV("1004", "1")
                DataGridView_SETP.Rows(2).Cells(3).Value = "1：最終ステップの運転状態を継続"
            Else
            End If

            'wait_ウエイト機能
            If getPV("500A") = 0 Then
                ' The wait flag is written only when 500A reads as zero, the state the message
                ' below describes as stopped operation.
                If DataGridView_SETP.Rows(3).Cells(4).Value = "off：ウエイト機能なし" Then
                    SetSV("1006", "0")
                    DataGridView_SETP.Rows(3).Cells(3).Value = "off：ウエイト機能なし"
                ElseIf DataGridView_SETP.Rows(3).Cells(4).Value = "on：ウエイト機能あり" Then
                    SetSV("1006", "1")
                    DataGridView_SETP.Rows(3).Cells(3).Value = "on：ウエイト機能あり"
                Else
                End If
            Else
                ' An empty entry passes here silently, with no message and no write.
                If Not getPV("500A") = 0 And DataGridView_SETP.Rows(3).Cells(4).Value <> "" Then
                    MsgBox("ウエイト機能設定は、運転停止中のみ設定変更可能です。")
                    DataGridView_SETP.Rows(3).Cells(4).Value = ""
                End If
            End If


            'PtM_ステップ時間(分単位)	EEPROMに書込み
            If IsNumeric(DataGridView_SETP.Rows(4).Cells(4).Value) Then

                '小数点第１位以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_SETP.Rows(4).Cells(4).Value * 10) / 10

                ' PtM at 1008 is sent in tenths, so the 0 to 100.0 check allows raw values 0 to
                ' 1000. For example, 12.34 becomes 12.3 and is sent as 123.
                If 0 <= SV_trunc And SV_trunc <= 100.0 Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1008", SV_trunc * 10)
                    '再読込み
                    DataGridView_SETP.Rows(4).Cells(3).Value = getPVdecimal("1008")
                ElseIf DataGridView_SETP.Rows(4).Cells(4).Value = "" Then
                Else
                    MsgBox("［WAW］設定範囲外です。正しい値を入力してください。")
                    DataGridView_SETP.Rows(4).Cells(4).Value = ""
                End If
            End If
            'Wt_ウエイト幅設定
            If IsNumeric(DataGridView_SETP.Rows(5).Cells(4).Value) Then

                '小数点以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_SETP.Rows(5).Cells(4).Value * 1) / 1

                ' Wt must be a whole number from 0 to 5999 and is sent unscaled, so 10.8 is sent
                ' as 10.
                If 0 <= SV_trunc And SV_trunc <= 5999 Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("100A", SV_trunc)
                    '再読込み
                    DataGridView_SETP.Rows(5).Cells(3).Value = getPV("100A")
                ElseIf DataGridView_SETP.Rows(5).Cells(4).Value = "" Then
                Else
                    MsgBox("［Wt］設定範囲外です。正しい値を入力してください。")
                    DataGridView_SETP.Rows(5).Cells(4).Value = ""
                End If
            End If

        Else
            '通信ポート未接続オープンの場合
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Fills the three STP0 rows. rM shows text only for the values 1 and 2; for any other value,
    ''' column 3 keeps its old content.
    ''' </summary>
    Private Sub Button_read_STP0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_read_STP0.Click
        '通信ポート接続されている場合
        If SerialPort1.IsOpen Then

            '定期取得機能を停止
            Timer_getTemp.Enabled = False


            ' The STP0 PtM at 1100 is read as a plain whole number, unlike the SETP PtM at 1008,
            ' which is read in tenths.
            DataGridView_STP0.Rows(0).Cells(3).Value = getPV("1100")   	            'PtM_ステップ時間(分単位)

            'rM_ステップ毎運転状態2
            If getPV("1102") = "1" Then
                DataGridView_STP0.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf getPV("1102") = "2" Then
                DataGridView_STP0.Rows(1).Cells(3).Value = "2：停止"
            Else
            End If

            ' Same address as the Fr row of the opdisp grid.
            DataGridView_STP0.Rows(2).Cells(3).Value = getPV("1104")                             'Fr_基本周波数(Hz)	単位周波数を確認後書込


        Else
            '通信ポート未接続オープンの場合
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
    ''' <summary>
    ''' Writes PtM, the running state and Fr for step 0. As in the opdisp grid, out-of-range entries
    ''' stay in column 4.
    ''' </summary>
    Private Sub Button_write_STP0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_write_STP0.Click
        '通信ポート接続されている場合
        If SerialPort1.IsOpen Then

            '定期取得機能を停止
            Timer_getTemp.Enabled = False

            'PtM_ステップ時間(分単位)	EEPROMに書込み
            If IsNumeric(DataGridView_STP0.Rows(0).Cells(4).Value) Then

                '小数点以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_STP0.Rows(0).Cells(4).Value * 1) / 1

                ' The allowed range is 0 to 5999 whole units, so an entry of 30.7 is checked and
                ' written as 30.
                If 0 <= SV_trunc And SV_trunc <= 5999 Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1100", SV_trunc)
                    '再読込み
                    DataGridView_STP0.Rows(0).Cells(3).Value = getPV("1100")
                ElseIf DataGridView_STP0.Rows(0).Cells(4).Value = "" Then
                Else
                    MsgBox("ステップ0［PtM］設定範囲外です。正しい値を入力してください。")
                End If
            End If

            'RtM_運転状態設定
            If DataGridView_STP0.Rows(1).Cells(4).Value = "1：送風運転" Then
                ' Only the exact strings for states 1 and 2 cause a write, and the state is sent
                ' as the text "1" or "2".
                SetSV("1102", "1")
                DataGridView_STP0.Rows(1).Cells(3).Value = "1：送風運転"
            ElseIf DataGridView_STP0.Rows(1).Cells(4).Value = "2：停止" Then
                SetSV("1102", "2")
                DataGridView_STP0.Rows(1).Cells(3).Value = "2：停止"
            Else
            End If

            'Fr_基本周波数(Hz)
            If IsNumeric(DataGridView_STP0.Rows(2).Cells(4).Value) Then

                '小数点以下は切捨(デフォルト切捨)
                Dim SV_trunc As Single = Math.Truncate(DataGridView_STP0.Rows(2).Cells(4).Value * 1) / 1

                ' Uses the same device-read bounds at 040A and 040C as the Fr write in the opdisp
                ' grid.
                If getPV("040A") <= SV_trunc And SV_trunc <= getPV("040C") Then
                    'SV_現在設定値	EEPROMに書込み
                    SetSV("1104", SV_trunc)
                    '再読込み
                    DataGridView_STP0.Rows(2).Cells(3).Value = getPV("1104")
                ElseIf DataGridView_STP0.Rows(2).Cells(4).Value = "" Then
                Else
                    MsgBox("［Fr］設定範囲外です。正しい値を入力してください。")
                End If
            End If

        Else
            '通信ポート未接続オープンの場合
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub
End Class
