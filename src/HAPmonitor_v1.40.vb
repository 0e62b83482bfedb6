' Handles operator commands and polling control on a form that talks to a controller over
' SerialPort1. Almost every command first checks that the port is open, asks for Yes/No
' confirmation, and then passes a register address and value to SetSV. State is read back with
' getPV. Some buttons stay hidden until a label is double-clicked. Three polling timers are
' switched on or off by tab focus, by window state and by error handling. A logging timer fills
' seven parallel lists, and the save button turns those lists into CSV.
Imports System.IO
Imports System.IO.Ports


Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

#Region "各設定実行　ダブルクリック操作"

    ''' <summary>
    ''' Sends address "051A" with 1 only after the operator answers Yes. The prompt says this starts
    ''' batch auto-tuning across all zones and starts hot-air operation. Answering No sends nothing.
    ''' </summary>
    Private Sub Button_ATallON_Click(sender As Object, e As EventArgs) Handles Button_ATallON.Click

        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("低温ゾーン～高温ゾーンまで、一括オートチューニングを開始します。" & vbCrLf _
                         & "実行した場合、熱風運転が開始されます。" & vbCrLf _
                         & "熱風発生機やその周辺状況を確認し、安全であることを確認してからオートチューニングを実行してください。", vbYesNo + vbCritical + vbQuestion, )

            Select Case ms
                Case vbYes
                    SetSV("051A", 1)
                Case vbNo
            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub


    ''' <summary>
    ''' Mirror of the start button: it sends "051A" with 0. The prompt warns that hot-air operation
    ''' keeps running after tuning stops.
    ''' </summary>
    Private Sub Button_ATallOFF_Click(sender As Object, e As EventArgs) Handles Button_ATallOFF.Click

        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("一括オートチューニングを停止します。" & vbCrLf _
                         & "停止後も、熱風運転が継続されます。" & vbCrLf _
                         & "熱風発生機やその周辺状況を確認し、安全であることを確認してから停止を実行してください。", vbYesNo + vbCritical + vbQuestion, )

            Select Case ms
                Case vbYes
                    SetSV("051A", 0)
                Case vbNo
            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub


    ''' <summary>
    ''' Uses Timer_getTemp.Enabled as the "not connected" test before checking the port itself.
    ''' Setting "0544" gates the start: 0 asks the operator to enable program operation, 1
    ''' continues, and any other value does nothing.
    ''' </summary>
    Private Sub Button_pro_Click(sender As Object, e As EventArgs)
        'ポート閉じた状態で運転開始しようとしたら
        If Timer_getTemp.Enabled = False Then
            MsgBox("USB通信ポート接続されていません。")
            Threading.Thread.Sleep(50)

        ElseIf SerialPort1.IsOpen = True Then

            'プログラムOFFなら
            If getPV("0544") = 0 Then
                MsgBox("プログラム運転有効設定が［OFF：無効］です。" & vbCrLf _
                    & "［有効：ON］に設定し、再度実行してください。")

                'プログラムONなら
            ElseIf getPV("0544") = 1 Then
                ' The start prompt appears only when the run state 500A reads 0.
                If getPV("500A") = 0 Then
                    ' Each getPV call in this method is a separate read, so the run state checked
                    ' here and the one re-read after the write can differ.
                    Dim ms As Integer
                    ms = MsgBox("プログラム運転を実行します。" & vbCrLf _
                        & "［熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。", vbYesNo + vbCritical + vbQuestion, )

                    Select Case ms
                        Case vbYes
                            ' After writing "5008" = "1", the run state "500A" is read again to
                            ' confirm. 0 reports failure, 3 reports success, and any other value
                            ' shows no message.
                            Label_setSV_result.Text = SetSV("5008", "1")
                            If getPV("500A") = 0 Then 'プログラム運転 運転状態確認
                                MsgBox("運転開始に失敗しました。" & vbCrLf _
                                       & "再度運転操作を行ってください。")
                            ElseIf getPV("500A") = 3 Then
                                MsgBox("プログラム運転を開始しました。")
                            End If
                        Case vbNo

                    End Select
                ElseIf getPV("500A") = 3 Then
                    MsgBox("プログラム運転実行中です。")
                End If

            End If
        End If


    End Sub

    ''' <summary>
    ''' Restores the hidden/shown settings to fixed defaults, one address at a time.
    ''' vbDefaultButton2 makes No the default answer, so pressing Enter does not start the reset.
    ''' </summary>
    Private Sub Button_blind_rese_Click(sender As Object, e As EventArgs) Handles Button_blind_rese.Click

        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("ブラインド設定の初期化を実行します。" & vbCrLf _
                         & "初期化前の設定値は記録されません。" & vbCrLf _
                         & "初期化実行の前には、必要に応じて現在の設定値を記録してください。" _
                         , vbYesNo + vbCritical + vbQuestion + vbDefaultButton2)

            Select Case ms
                Case vbYes
                    '非表示設定の初期化
                    SetSV("3000", 1)
                    SetSV("3002", 1)
                    SetSV("3004", 1)
                    SetSV("3006", 1)
                    SetSV("3008", 0)
                    SetSV("300A", 0)
                    SetSV("300C", 1)
                    SetSV("3100", 1)
                    SetSV("3102", 0)
                    SetSV("3104", 1)
                    SetSV("3106", 1)
                    SetSV("3108", 1)
                    SetSV("310A", 0)
                    SetSV("310C", 0)
                    SetSV("310E", 1)
                    SetSV("3200", 1)
                    SetSV("3202", 1)
                    SetSV("3204", 1)
                    SetSV("3206", 0)
                    SetSV("3208", 1)
                    SetSV("320A", 1)
                    SetSV("320C", 0)
                    SetSV("320E", 1)
                    SetSV("3210", 1)
                    SetSV("3212", 1)
                    SetSV("3214", 0)
                    SetSV("3300", 1)
                    SetSV("3302", 1)
                    SetSV("3304", 1)
                    SetSV("3306", 0)
                    SetSV("3308", 1)
                    SetSV("330A", 1)
                    SetSV("330C", 0)
                    SetSV("330E", 1)
                    SetSV("3310", 1)
                    SetSV("3312", 1)
                    SetSV("3314", 0)
                    SetSV("3400", 1)
                    SetSV("3402", 1)
                    SetSV("3404", 0)
                    SetSV("3406", 0)
                    SetSV("3408", 0)
                    SetSV("340A", 0)
                    SetSV("340C", 0)
                    SetSV("340E", 0)
                    SetSV("3410", 0)
                    SetSV("3500", 1)
                    SetSV("3502", 1)
                    SetSV("3504", 1)
                    SetSV("3506", 1)
                    SetSV("3508", 1)
                    SetSV("350A", 1)
                    SetSV("350C", 0)
                    SetSV("350E", 0)
                    SetSV("3510", 1)
                    SetSV("3512", 1)
                    SetSV("3514", 1)
                    SetSV("3516", 1)
                    SetSV("3518", 1)
                    SetSV("351A", 1)
                    SetSV("351C", 1)
                    SetSV("351E", 1)
                    SetSV("3520", 1)
                    SetSV("3522", 1)
                    SetSV("3524", 1)
                    SetSV("3526", 1)
                    SetSV("3528", 1)
                    SetSV("352A", 0)
                    SetSV("352C", 0)
                    SetSV("352E", 0)
                    SetSV("3530", 0)
                    SetSV("3532", 0)
                    SetSV("3534", 0)
                    SetSV("3536", 0)
                    SetSV("3538", 0)
                    SetSV("353A", 0)
                    SetSV("353C", 0)
                    SetSV("353E", 0)
                    SetSV("3540", 0)
                    SetSV("3542", 0)
                    SetSV("3600", 1)
                    SetSV("3602", 1)
                    SetSV("3604", 1)
                    SetSV("3606", 1)
                    SetSV("3608", 1)
                    SetSV("360A", 1)
                    SetSV("360C", 1)
                    SetSV("360E", 1)

                Case vbNo

            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If


    End Sub


    ''' <summary>
    ''' Runs a full parameter reset and then drops the connection. The prompt says the controller's
    ''' protocol must be set back to Modbus ASCII (setting value 1) before reconnecting.
    ''' </summary>
    Private Sub Button_rese_Click(sender As Object, e As EventArgs) Handles Button_rese.Click
        'ポート開いた状態で実行中なら
        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("パラメータ初期化を実行します。" & vbCrLf _
                         & "初期化前の設定値は記録されません。" & vbCrLf _
                         & "初期化実行の前には、必要に応じて現在の設定値を記録してください。" & vbCrLf _
                         & "また、初期化を実行すると本ソフトウェアとの通信を切断します。" & vbCrLf _
                         & "コントローラーの通信プロトコル設定を［Modbus ASCII（設定値：1）］に変更し、再度接続を行ってください。" _
                         , vbYesNo + vbCritical + vbQuestion + vbDefaultButton2)

            Select Case ms
                Case vbYes
                    ' Allowed only while the run state "500A" reads as stopped (0). Any other
                    ' state shows the "stop operation first" message.
                    If getPV("500A") = "0" Then 'プログラム運転 運転状態確認

                        ' The polling and chart timers are disabled before the port is used and
                        ' closed, so no tick reads from a closed port.
                        Timer_getTemp.Enabled = False
                        Timer_prog_run.Enabled = True
                        Timer_chart.Enabled = False
                        Timer_geterr.Enabled = False

                        If Timer_getTemp.Enabled = False Then
                            ' The reset command "0546" = "1" must be sent before Close, because
                            ' nothing can be sent once the port is closed.
                            SetSV("0546", "1")
                            SerialPort1.Close()
                            Button_COMconnect.Text = "接続"
                            lbl_serial_stat.Text = "USBシリアルポートOFF"

                            '設定活性
                            NumericUpDown_slaveAdr.Enabled = True
                            ComboBox_BaudRate.Enabled = True
                            ComboBox_DataBits.Enabled = True
                            ComboBox_Parity.Enabled = True
                            ComboBox_StopBits.Enabled = True
                            NumericUpDown_ReadTimeout.Enabled = True
                            ComboBox_comport.Enabled = True

                            '編集タブ非表示
                            Me.TabControl1.TabPages.Remove(TabPage2)
                            Me.TabControl1.TabPages.Remove(TabPage3)
                            Me.TabControl1.TabPages.Remove(TabPage7)
                            Me.TabControl1.TabPages.Remove(TabPage4)
                            Me.TabControl1.TabPages.Remove(TabPage9)
                            Me.TabControl1.TabPages.Remove(TabPage6)
                        Else
                        End If

                    Else
                        MsgBox("パラメータ初期化は、運転が停止した状態で実行してください。")
                    End If

                Case vbNo
            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

#End Region

#Region "各設定リセット ダブルクリック操作"

    ''' <summary>
    ''' First step of a two-step reveal: this exposes Label_total_rese_on, whose own double-click
    ''' shows the three total-time reset buttons.
    ''' </summary>
    Private Sub Label41_DoubleClick(sender As Object, e As EventArgs) Handles Label41.DoubleClick
        Label_total_rese_on.Visible = True

    End Sub

    ''' <summary>
    ''' Second step: shows Label18 and the three reset buttons (Button3, Button5, Button4).
    ''' </summary>
    Private Sub Label_total_rese_on_DoubleClick(sender As Object, e As EventArgs) Handles _
       Label_total_rese_on.DoubleClick
        Label18.Visible = True
        Button3.Visible = True
        Button5.Visible = True
        Button4.Visible = True

    End Sub

    ''' <summary>
    ''' Leaving the tab hides every control revealed above and restarts polling, but only while the
    ''' port is open.
    ''' </summary>
    Private Sub TabPage9_Leave(sender As Object, e As EventArgs) Handles TabPage9.Leave
        If SerialPort1.IsOpen = True Then
            Timer_getTemp.Enabled = True
            Timer_geterr.Enabled = True
            Label_total_rese_on.Visible = False
            Label18.Visible = False
            Button3.Visible = False
            Button5.Visible = False
            Button4.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, sends "200A" = "1"; the prompt names this as the blower running
    ''' total-time reset.
    ''' </summary>
    Private Sub Button3_MouseClick(sender As Object, e As MouseEventArgs) Handles Button3.MouseClick

        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("送風機運転積算時間を初期化します。" _
                        , vbYesNo + vbCritical + vbQuestion + vbDefaultButton2)

            Select Case ms
                Case vbYes
                    SetSV("200A", "1")

                Case vbNo

            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, sends "2008" = "1"; the prompt names this as the hot-air running
    ''' total-time reset.
    ''' </summary>
    Private Sub Button5_MouseClick(sender As Object, e As MouseEventArgs) Handles Button5.MouseClick

        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("熱風運転積算時間を初期化します。" _
                        , vbYesNo + vbCritical + vbQuestion + vbDefaultButton2)

            Select Case ms
                Case vbYes
                    SetSV("2008", "1")

                Case vbNo

            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

    ''' <summary>
    ''' After confirmation, sends "2006" = "1"; the prompt names this as the heater energizing
    ''' total-time reset.
    ''' </summary>
    Private Sub Button4_MouseClick(sender As Object, e As MouseEventArgs) Handles Button4.MouseClick

        If SerialPort1.IsOpen = True Then

            Dim ms As Integer

            ms = MsgBox("ヒーター通電積算時間を初期化します。" _
                        , vbYesNo + vbCritical + vbQuestion + vbDefaultButton2)

            Select Case ms
                Case vbYes
                    SetSV("2006", "1")

                Case vbNo

            End Select

        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub


#End Region

#Region "エラー解除"

    ''' <summary>
    ''' Double-clicking shows the error-clear button and the resume button. Double-clicking
    ''' Label_EMS_off hides them again.
    ''' </summary>
    Private Sub Label_EMS_on_DoubleClick(sender As Object, e As EventArgs) Handles Label_EMS_on.DoubleClick
        Button_EMS.Visible = True
        Button_re.Visible = True
    End Sub

    Private Sub Label_EMS_off_DoubleClick(sender As Object, e As EventArgs) Handles Label_EMS_off.DoubleClick
        Button_EMS.Visible = False
        Button_re.Visible = False
    End Sub

    ''' <summary>
    ''' Sends "5014" = "1" to clear active errors. The prompt notes that errors whose cause is still
    ''' present stay active. Polling resumes after either answer. When the port is closed, all three
    ''' polling timers stop instead.
    ''' </summary>
    Private Sub Button_EMS_Click(sender As Object, e As EventArgs) Handles Button_EMS.Click

        If SerialPort1.IsOpen = True Then
            Dim ms As Integer

            ms = MsgBox("発生中のエラーを解除します。" & vbCrLf _
                         & "発生条件中のエラーは解除されません。", vbYesNo + vbCritical + vbQuestion + vbDefaultButton2)

            Select Case ms
                Case vbYes
                    SetSV("5014", "1")
                    MsgBox("エラー解除しました。")

                    '前の画面によってデータ取得再開 場合わけ
                Case vbNo
                    '更新いらない
            End Select

            ' Focus() tries to move focus to the page and returns True on success. TabPage3 is
            ' tried first and selects normal polling; TabPage4 selects program polling.
            If TabPage3.Focus = True Then
                Timer_getTemp.Enabled = True
            ElseIf TabPage4.Focus = True Then
                Timer_getTemp_prog.Enabled = True
            End If

        Else
            Timer_getTemp.Enabled = False
            Timer_getTemp_prog.Enabled = False
            Timer_geterr.Enabled = False
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Resumes polling without sending anything. The first page that accepts focus gets its timer
    ''' and its Enabled state restored.
    ''' </summary>
    Private Sub Button_re_Click(sender As Object, e As EventArgs) Handles Button_re.Click
        If TabPage3.Focus = True Then
            Timer_getTemp.Enabled = True
            TabPage3.Enabled = True
        ElseIf TabPage4.Focus = True Then
            Timer_getTemp_prog.Enabled = True
            TabPage4.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' Each tick stamps the sample, reads four values in a fixed order and takes the error code
    ''' that the error poll read last, so one tick adds one entry to each of the seven lists.
    ''' </summary>
    Private Sub Timer_log_Tick(sender As Object, e As EventArgs) Handles Timer_log.Tick

        '日付・経過時間
        data_yyyymmdd.Add(Now)
        ' Elapsed time is measured from start_time, which is set when logging starts. For example,
        ' a start at 10:00:00 and a tick at 10:00:05.5 give 5.5.
        time_elapsed = (data_yyyymmdd.Last() - start_time).TotalSeconds
        data_time.Add(time_elapsed)
        Label_time_elapsed.Text = time_elapsed & " s"

        '温度測定
        Dim num As Single
        num = getPV("0000")  '0000～
        ' Convert.ToInt32 on a Single rounds to the nearest integer, with halves going to the even
        ' neighbour: 23.5 gives 24 and 22.5 gives 22.
        data_temp.Add(Convert.ToInt32(num))

        Dim AL As Single
        AL = getPV("0008")
        data_ALPV.Add(Convert.ToInt32(AL))

        'MV測定
        Dim mv As Single
        mv = getPV("000E")
        ' The controller gives tenths; the list keeps the percent that the screens show.
        data_MV.Add(Convert.ToInt32(mv) / 10D)

        '運転状態
        Dim opMode As Single
        opMode = getPV("500A")
        data_opMode.Add(Convert.ToInt32(opMode))

        'エラー
        data_err.Add(Val(err_code))

    End Sub

    ''' <summary>
    ''' Builds the whole CSV in memory and then asks where to save it. The row count comes from
    ''' data_time, and the other six lists are indexed in step with it, so all seven lists must be
    ''' the same length.
    ''' </summary>
    Private Sub Button_savefile_Click_1(sender As Object, e As EventArgs) Handles Button_savefile.Click
        Dim csvStr As String
        csvStr = "日付,経過時間 [s],温度PV [℃],警報用センサーALPV[℃],MV[%],運転状態,エラー" + Environment.NewLine

        Dim errcode2 As Integer = 0

        Dim err As String

        For index As Integer = 0 To data_time.Count - 1
            ' Each sample's error code becomes a binary string of at least 8 digits. For example,
            ' 5 gives "101", which is padded to "00000101". Values above 255 give more than 8
            ' digits and negative values give 32.
            errcode2 = data_err(index)
            err = Convert.ToString(errcode2, 2).PadLeft(8, "0"c)
            ' Dates are written as yyyy.MM.dd HH:mm:ss. The other columns use Convert.ToString
            ' with the current culture.
            csvStr = csvStr + Format(data_yyyymmdd(index), "yyyy.MM.dd HH:mm:ss") + "," + Convert.ToString(data_time(index)) + "," + Convert.ToString(data_temp(index)) + "," + Convert.ToString(data_ALPV(index)) + "," + Convert.ToString(data_MV(index)) + "," + Convert.ToString(data_opMode(index)) + "," + err + Environment.NewLine
        Next

        Dim dialog As New SaveFileDialog()
        ' The suggested file name is the current time as yyyyMMddHHmm followed by "_HAP".
        dialog.FileName = Format(Now, "yyyyMMddHHmm") + "_HAP"
        dialog.Filter = "text files (*.txt)|*.txt|csv files (*.csv)|*.csv"
        ' FilterIndex is 1-based, so 2 preselects the csv filter.
        dialog.FilterIndex = 2
        dialog.RestoreDirectory = True
        If dialog.ShowDialog() = DialogResult.OK Then
            ' Encoding.UTF8 makes WriteAllText write a byte-order mark before the Japanese header
            ' row.
            File.WriteAllText(dialog.FileName, csvStr, System.Text.Encoding.UTF8)
        End If
    End Sub

    ''' <summary>
    ''' Toggles logging. Starting clears all seven lists before the timer runs, so old samples never
    ''' mix with new ones. Stopping only disables the timer, so the collected data stays available
    ''' for saving.
    ''' </summary>
    Private Sub Button_start_logging_Click(sender As Object, e As EventArgs) Handles Button_start_log.Click
        If SerialPort1.IsOpen = True Then
            If recording = False Then
                data_temp.Clear()
                data_ALPV.Clear()
                data_MV.Clear()
                data_opMode.Clear()
                data_err.Clear()
                data_time.Clear()
                data_yyyymmdd.Clear()

                ' start_time is reset together with the lists, so elapsed seconds start near 0 for
                ' each new recording.
                start_time = Now
                'タイマー
                record = True
                recording = True
                Timer_log.Enabled = True

                Button_start_log.Text = "記録停止"

            ElseIf recording = True Then
                record = False
                recording = False
                Timer_log.Enabled = False
                Button_start_log.Text = "記録開始"

            Else
                Label_setSV_result.Text = "記録操作にエラーが発生しました。プログラムを再開してください。"
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub


    ''' <summary>
    ''' Maps the chosen label to milliseconds; for example, "5m" gives 5 × 60 × 1000 = 300000. Any
    ''' other text leaves the current interval unchanged.
    ''' </summary>
    Private Sub ComboBox_interval_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox_interval.SelectedIndexChanged
        'データ取得インターバル

        If ComboBox_interval.Text = "1s" Then
            Timer_log.Interval = 1000
        ElseIf ComboBox_interval.Text = "2s" Then
            Timer_log.Interval = 2000
        ElseIf ComboBox_interval.Text = "5s" Then
            Timer_log.Interval = 5000
        ElseIf ComboBox_interval.Text = "10s" Then
            Timer_log.Interval = 10000
        ElseIf ComboBox_interval.Text = "30s" Then
            Timer_log.Interval = 30000
        ElseIf ComboBox_interval.Text = "1m" Then
            Timer_log.Interval = 60000
        ElseIf ComboBox_interval.Text = "5m" Then
            Timer_log.Interval = 300000
        End If

    End Sub


    ''' <summary>
    ''' Entering the help text box restarts the polling timer that matches the selected tab: index 2
    ''' for normal polling, index 4 for program polling.
    ''' </summary>
    Private Sub RichTextBox1_Enter(sender As Object, e As EventArgs) Handles RichTextBox1.Enter
        '前の画面によってデータ取得再開 場合わけ
        If TabControl1.SelectedIndex = 2 Then
            Timer_getTemp.Enabled = True
        ElseIf TabControl1.SelectedIndex = 4 Then
            Timer_getTemp_prog.Enabled = True
        End If

    End Sub

    Private Sub RichTextBox_err_his_Enter(sender As Object, e As EventArgs)
        '前の画面によってデータ取得再開 場合わけ
        If TabControl1.SelectedIndex = 2 Then
            Timer_getTemp.Enabled = True
        ElseIf TabControl1.SelectedIndex = 4 Then
            Timer_getTemp_prog.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the help text from SelectedIndex. Index 2 gets the monitoring guide, index 4 gets the
    ''' program-operation guide, and other indexes leave the text as it is.
    ''' </summary>
    Private Sub TabControl1_Selecting(sender As Object, e As TabControlCancelEventArgs) Handles TabControl1.Selecting
        '説明文
        If TabControl1.SelectedIndex = 2 Then
            RichTextBox1.Text = "〇［測定温度］および［運転状態］グループの以下の項目は、チェックボックスにチェックを入れると表示します。" & vbCrLf _
                                & "　［測定温度］：警報用センサー温度 ALPV、センサー設定 " & vbCrLf _
                                & "　［運転状態］：運転状態、制御出力値、タイマー運転状態、タイマー残時間" & vbCrLf _
                                & " " & vbCrLf _
                                & "〇［設定］グループの項目は、テキストボックスに設定値を入力し、右側の各設定ボタンを押すことで設定値の変更ができます。" & vbCrLf _
                                & "（テキストボックスになにも入力せずに各設定ボタンを押した場合、現在の設定値に更新されます。）"

            'プログラム運転
        ElseIf TabControl1.SelectedIndex = 4 Then
            RichTextBox1.Text = "〇［測定温度］および［運転状態］グループの以下の項目は、チェックボックスにチェックを入れると表示します。" & vbCrLf _
                                & "　［設定温度］：警報用センサー温度 ALPV、センサー設定 " & vbCrLf _
                                & "　［運転状態］：運転状態、プログラム運転、制御出力値、実行中ステップNo.、ステップ残時間、繰り返し回数"
        End If
    End Sub


    ''' <summary>
    ''' Minimizing stops all three polling timers. Restoring or maximizing restarts the timers that
    ''' match the focused page, and only while the port is open.
    ''' </summary>
    Private Sub HAPmonitor_v1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If SerialPort1.IsOpen = True Then
            If WindowState = FormWindowState.Minimized Then
                Timer_getTemp.Enabled = False
                Timer_getTemp_prog.Enabled = False
                Timer_geterr.Enabled = False
            ElseIf WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
                ' Or evaluates every operand, so each Focus call in this condition runs even after
                ' an earlier one returns True.
                If TabPage1.Focus = True Or TabPage2.Focus = True Or TabPage7.Focus = True Or TabPage9.Focus = True Or TabPage6.Focus = True Then
                    Timer_geterr.Enabled = True
                ElseIf TabPage3.Focus = True Then
                    Timer_getTemp.Enabled = True
                    Timer_geterr.Enabled = True
                ElseIf TabPage4.Focus = True Then
                    Timer_getTemp_prog.Enabled = True
                    Timer_geterr.Enabled = True

                End If
            End If
        End If
    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
