' Handles the form's operation buttons for a device reached over SerialPort1: getPV reads a value
' at a four-character address and SetSV writes one. Each start or stop handler reads the state at
' "500A" (0 stopped, 1 blower, 2 hot air, 3 program, as the messages show) and asks for
' confirmation in a Yes/No box. It then writes one control address and reads "500A" or "500C"
' again to report whether the device changed state. Every check is a fresh serial read, so a
' handler may query one address several times, and the value can change between reads. The
' remaining handlers export the collected data_time and data_temp lists to an Excel workbook and
' fill DataGridView_opdisp with current values and their display flags.
Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts blower operation by writing 1 to "5004", or reports the current state, judging the
    ''' outcome by reading "500A" again after the write. Example: "500A" reads 2 (hot air) and the
    ''' user answers Yes, so SetSV("5004","1") runs. A fresh read of 1 then shows the start message,
    ''' 2 shows the switch-failure message, and any other value shows nothing.
    ''' </summary>
    Private Sub Button_blower_Click_1(sender As Object, e As EventArgs) Handles Button_blower.Click

        If SerialPort1.IsOpen Then

            ' Zero means stopped; any other value falls to the Else branch below.
            If getPV("500A") = 0 Then

                Dim result As DialogResult = MsgBox("送風運転を開始します。" & vbCrLf &
                        "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                        MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    ' SetSV's return value is shown in Label_setSV_result, but success is decided
                    ' only by re-reading "500A" below.
                    Label_setSV_result.Text = SetSV("5004", "1")

                    If getPV("500A") = 0 Then

                        MsgBox("送風運転に失敗しました。" & vbCrLf &
                        "再度運転操作を行ってください。")

                    ElseIf getPV("500A") = 1 Then

                        MsgBox("送風運転を開始しました。")

                    End If

                ElseIf result = Windows.Forms.DialogResult.No Then
                End If

            Else

                ' VB's And does not short-circuit, so both addresses are read each time this
                ' condition is tested, and again for the ElseIf that follows.
                If getPV("500A") = 1 And getPV("500C") = 0 Then

                    MsgBox("送風運転中です。")

                ElseIf getPV("500A") = 1 And getPV("500C") = 1 Then

                    ' With "500C" at 1 (delay timer counting, per the message), answering Yes
                    ' writes 1 to "5004" again so blower operation continues after the count; no
                    ' state re-read follows.
                    Dim result As DialogResult = MsgBox("遅延タイマーカウント中です。" & vbCrLf &
                                        "遅延タイマーカウント後、送風運転を継続しますか？",
                                        MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                    If result = Windows.Forms.DialogResult.Yes Then
                        Label_setSV_result.Text = SetSV("5004", "1")
                    ElseIf result = Windows.Forms.DialogResult.No Then
                    End If

                ElseIf getPV("500A") = 2 Then

                    Dim result As DialogResult = MsgBox("熱風運転中です。" & vbCrLf &
                        "送風運転に切り替わります。",
                        MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                    If result = Windows.Forms.DialogResult.Yes Then

                        Label_setSV_result.Text = SetSV("5004", "1")

                        If getPV("500A") = 1 Then

                            MsgBox("送風運転を開始しました。")

                        ElseIf getPV("500A") = 2 Then

                            MsgBox("運転の切換えに失敗しました。" & vbCrLf &
                               "再度運転操作を行ってください。")

                        End If

                    ElseIf result = Windows.Forms.DialogResult.No Then

                    End If

                End If

            End If

        ElseIf Timer_getTemp.Enabled = False Then

            ' Reached only when the port is closed and Timer_getTemp is disabled; while the timer
            ' runs, a click with the port closed does nothing.
            MsgBox("USB通信ポート接続されていません。")
            Threading.Thread.Sleep(50)


        End If

    End Sub

    ''' <summary>
    ''' Starts hot-air operation by writing 1 to "5006" only when "0544" reads 0. Any other value
    ''' there is reported as program operation mode, and the user is sent to the program tab
    ''' instead. A start counts as successful when "500A" reads 2 afterwards.
    ''' </summary>
    Private Sub Button_hotair_Click_1(sender As Object, e As EventArgs) Handles Button_hotair.Click

        If SerialPort1.IsOpen Then

            If getPV("0544") = 0 Then

                If getPV("500A") = 0 Then

                    Dim result As DialogResult = MsgBox("熱風運転を開始します。" & vbCrLf &
                                    "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                    MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                    If result = Windows.Forms.DialogResult.Yes Then

                        Label_setSV_result.Text = SetSV("5006", "1")

                        ' Re-read after the write: 0 means the device did not start and 2 means
                        ' hot air is running; a value of 1 produces no message.
                        If getPV("500A") = 0 Then

                            MsgBox("熱風運転に失敗しました。" & vbCrLf &
                            "再度運転操作を行ってください。")

                        ElseIf getPV("500A") = 2 Then

                            MsgBox("熱風運転を開始しました。")

                        End If

                    ElseIf result = Windows.Forms.DialogResult.No Then

                    End If

                ElseIf getPV("500A") = 2 Then

                    MsgBox("熱風運転中です。")

                ElseIf getPV("500A") = 1 Then

                    ' Switching from blower (1) to hot air uses the same write to "5006"; the
                    ' following read tells success (2) from an unchanged blower state (1).
                    Dim result As DialogResult = MsgBox("送風運転中です。" & vbCrLf &
                                    "熱風運転に切り替わります。",
                                    MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                    If result = Windows.Forms.DialogResult.Yes Then

                        Label_setSV_result.Text = SetSV("5006", "1")

                        If getPV("500A") = 2 Then

                            MsgBox("熱風運転を開始しました。")

                        ElseIf getPV("500A") = 1 Then

                            MsgBox("運転の切換えに失敗しました。" & vbCrLf &
                               "再度運転操作を行ってください。")

                        ElseIf result = Windows.Forms.DialogResult.No Then
                        End If

                    End If

                End If

            Else

                MsgBox("プログラム運転モードになっています。" & vbCrLf &
                    "プログラム運転タブから運転操作を行ってください。")

            End If

        ElseIf Timer_getTemp.Enabled = False Then

            MsgBox("USB通信ポート接続されていません。")
            Threading.Thread.Sleep(50)


        End If


    End Sub

    ''' <summary>
    ''' Stops whichever operation is active, choosing the branch from "500A" and the timer state at
    ''' "5000"; the first matching branch wins, so order matters. For "500A"=2 and "5000"=2 the
    ''' first four tests fail and the timer-stop branch runs; with "500A"=1 the blower branch wins
    ''' whatever "5000" holds.
    ''' </summary>
    Private Sub Button_stopAll_Click_1(sender As Object, e As EventArgs) Handles Button_stopAll.Click

        If SerialPort1.IsOpen Then

            If getPV("500A") = 0 And getPV("5000") = 0 Then

                ' Stopped requires both addresses at 0; with "500A"=0 and "5000"=1 the timer-count
                ' branch below is taken instead.
                MsgBox("停止中です。")

            ElseIf getPV("500A") = 1 Then

                Dim result As DialogResult = MsgBox("送風運転を停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    ' Writing 0 to "5004" stops the blower; "500C" is then read to tell an
                    ' immediate stop from one deferred until the delay timer ends.
                    Label_setSV_result.Text = SetSV("5004", "0")

                    If getPV("500C") = 0 Then

                        MsgBox("送風運転を停止しました。")

                    ElseIf getPV("500C") = 1 Then

                        ' getPV("0102") is concatenated into the text as the number of minutes
                        ' before the blower stops.
                        MsgBox("遅延タイマーカウント終了後に送風運転が停止します。" & vbCrLf &
                        getPV("0102") & "分後に送風運転が停止します。")

                    End If

                End If

            ElseIf getPV("500A") = 2 And getPV("5000") = 0 Then

                Dim result As DialogResult = MsgBox("熱風運転を停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    ' Stopping hot air writes 0 to "5006"; if "500C" then reads 1, the blower
                    ' keeps running until the delay count ends.
                    Label_setSV_result.Text = SetSV("5006", "0")

                    If getPV("500C") = 0 Then

                        MsgBox("熱風運転を停止しました。")

                    ElseIf getPV("500C") = 1 Then

                        MsgBox("熱風運転を停止し、遅延タイマーカウントが開始されました。" & vbCrLf &
                        "遅延タイマーカウント終了後に送風運転が停止します。" & vbCrLf &
                        getPV("0102") & "分後に送風運転が停止します。")

                    End If

                End If

            ElseIf getPV("5000") = 1 Then

                Dim result As DialogResult = MsgBox("タイマー運転のカウント中です。" & vbCrLf &
                                                    "カウントを停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    ' Writing 0 to "5000" cancels the timer count; no state is re-read afterwards.
                    Label_setSV_result.Text = SetSV("5000", "0")

                End If

            ElseIf getPV("500A") = 2 And getPV("5000") = 2 Then

                Dim result As DialogResult = MsgBox("タイマー停止のカウント中です。" & vbCrLf &
                                                    "カウントを停止します。" & vbCrLf &
                                                    "（カウントを停止すると熱風運転も停止されます。）",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    ' Per the prompt, cancelling this count also stops hot air, so "500C" is read
                    ' to report whether the delay timer started.
                    Label_setSV_result.Text = SetSV("5000", "0")

                    If getPV("500C") = 0 Then

                        MsgBox("タイマー停止のカウントを停止し、熱風運転を停止しました。")

                    ElseIf getPV("500C") = 1 Then

                        MsgBox("タイマー停止のカウントおよび熱風運転を停止し、遅延タイマーカウントが開始されました。" & vbCrLf &
                        "遅延タイマーカウント終了後に送風運転が停止します。" & vbCrLf &
                        getPV("0102") & "分後に送風運転が停止します。")

                    End If

                End If

            ElseIf getPV("500A") = 3 Then

                Dim result As DialogResult = MsgBox("プログラム運転を停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    ' Writing 0 to "5008" stops program operation.
                    Label_setSV_result.Text = SetSV("5008", "0")

                End If

            End If

        ElseIf Timer_getTemp.Enabled = False Then

            MsgBox("USB通信ポート接続されていません。")
            Threading.Thread.Sleep(50)

        End If


    End Sub

    ''' <summary>
    ''' Starts program operation by writing 1 to "5008" when it reads "0"; with the port closed this
    ''' handler shows nothing.
    ''' </summary>
    Private Sub Button_run_prog_Click(sender As Object, e As EventArgs) Handles Button_run_prog.Click

        If SerialPort1.IsOpen Then

            If getPV("5008") = "0" Then

                Dim result As DialogResult = MsgBox("プログラム運転を開始します。" & vbCrLf &
                                        "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                        MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then
                    ' SetSV's result is discarded here and the state is not re-read.
                    SetSV("5008", "1")
                ElseIf result = Windows.Forms.DialogResult.No Then
                End If

            ElseIf getPV("5008") = "1" Then
                MsgBox("プログラム運転実行中です。")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Program-tab blower button: the branch is chosen from "5008", then "5006" and "5004", and
    ''' each path that acts writes 1 to "5004". SetSV's return value is discarded throughout.
    ''' </summary>
    Private Sub Button_blower_prog_Click(sender As Object, e As EventArgs) Handles Button_blower_prog.Click

        If SerialPort1.IsOpen Then

            If getPV("5008") = "0" Then

                ' "5006" is tested before "5004", so a device reporting both as 1 gets the hot-air
                ' switch prompt.
                If getPV("5006") = "1" Then

                    Dim result As DialogResult = MsgBox("熱風運転中です。" & vbCrLf &
                                            "送風運転へ移行します。",
                                            MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                    If result = Windows.Forms.DialogResult.Yes Then
                        SetSV("5004", 1)
                    End If

                ElseIf getPV("5004") = "0" Then

                    Dim result As DialogResult = MsgBox("送風運転を開始します。" & vbCrLf &
                                                "熱風発生機やその周辺状況を確認し、安全であることを確認してから運転を開始してください。",
                                                MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)

                    If result = Windows.Forms.DialogResult.Yes Then
                        SetSV("5004", 1)

                    End If

                ElseIf getPV("5004") = "1" Then

                    ' Writes 1 again without confirmation although the blower already reads 1. Per
                    ' the message below, this keeps the blower running past an active delay count.
                    SetSV("5004", 1)

                    MsgBox("送風運転中です。")

                    If getPV("500C") = 1 Then

                        MsgBox("遅延タイマーカウント後も送風運転を継続します。")

                    End If

                End If

            ElseIf getPV("5008") = "1" Then

                ' While program operation runs, Yes writes 1 to "5004"; per the prompt, this
                ' leaves program operation and runs the blower at the current step's settings.
                Dim result As DialogResult = MsgBox("プログラム運転を停止し、現在ステップの設定値で送風運転を行います。",
                                    MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
                If result = Windows.Forms.DialogResult.Yes Then
                    SetSV("5004", 1)
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Hot air is started only from program operation, and "5008" at "0" is refused. Because "0"
    ''' and "1" are both caught first, the "5006" branch runs only when "5008" reads some other
    ''' value.
    ''' </summary>
    Private Sub Button_hotair_prog_Click(sender As Object, e As EventArgs) Handles Button_hotair_prog.Click

        If SerialPort1.IsOpen Then

            If getPV("5008") = "0" Then

                MsgBox("プログラム運転停止の状態からは熱風運転を開始できません。")

            ElseIf getPV("5008") = "1" Then

                Dim result As DialogResult = MsgBox("プログラム運転を停止し、現在ステップの設定値で熱風運転を行います。",
                        MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
                If result = Windows.Forms.DialogResult.Yes Then
                    SetSV("5006", 1)
                End If

            ElseIf getPV("5006") = "1" Then
                MsgBox("熱風運転中です。")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Program-tab stop with the same "500A" branches as Button_stopAll_Click_1, but without the
    ''' "5000" timer checks, the minutes read-out or SetSV results.
    ''' </summary>
    Private Sub Button_stopAll_prog_Click(sender As Object, e As EventArgs) Handles Button_stopAll_prog.Click

        If SerialPort1.IsOpen Then

            If getPV("500A") = 0 Then

                MsgBox("停止中です。")

            ElseIf getPV("500A") = 1 Then

                Dim result As DialogResult = MsgBox("送風運転を停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    SetSV("5004", "0")

                    If getPV("500C") = 0 Then

                        MsgBox("送風運転を停止しました。")

                    ElseIf getPV("500C") = 1 Then

                        MsgBox("遅延タイマーカウント終了後に送風運転が停止します。")

                    End If

                End If

            ElseIf getPV("500A") = 2 Then

                Dim result As DialogResult = MsgBox("熱風運転を停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    SetSV("5006", "0")

                    If getPV("500C") = 0 Then

                        MsgBox("熱風運転を停止しました。")

                    ElseIf getPV("500C") = 1 Then

                        MsgBox("熱風運転を停止し、遅延タイマーカウントが開始されました。" & vbCrLf &
                               "遅延タイマーカウント終了後に送風運転が停止します。")

                    End If

                End If

            ElseIf getPV("500A") = 3 Then

                Dim result As DialogResult = MsgBox("プログラム運転を停止します。",
                                                    MsgBoxStyle.Information Or MsgBoxStyle.YesNo)

                If result = Windows.Forms.DialogResult.Yes Then

                    SetSV("5008", "0")

                End If

                ' This check runs whether the user answered Yes or No above.
                If getPV("500C") = 1 Then
                    MsgBox("遅延タイマーカウント中です。" & vbCrLf &
                               "遅延タイマーカウント終了後に送風運転が停止します。")
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Writes data_time and data_temp to a new Excel workbook through Office interop, one
    ''' time/temperature pair per row below a header row.
    ''' </summary>
    Private Sub Button_savefile_Click(sender As Object, e As EventArgs)

        SaveFileDialog1.Filter = "Excel Files (*.xlsx*)|*.xlsx"

        If SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

            Dim app As New Microsoft.Office.Interop.Excel.Application

            Dim book As Microsoft.Office.Interop.Excel._Workbook

            book = app.Workbooks.Add

            Dim sheet As Microsoft.Office.Interop.Excel._Worksheet

            sheet = book.Worksheets.Item(1)

            sheet.Cells(1, 1) = "時間[秒]"
            sheet.Cells(1, 2) = "温度[℃]"

            ' The loop bound comes from data_time, so data_temp must hold at least as many items.
            ' Excel rows are 1-based and row 1 holds the headers, so item 0 lands on row 2 and
            ' item 5 on row 7.
            For i As Integer = 0 To data_time.Count - 1

                sheet.Cells(i + 2, 1) = data_time(i)

                sheet.Cells(i + 2, 2) = data_temp(i)

            Next

            ' Alerts are turned off so that SaveAs replaces an existing file of the chosen name
            ' without Excel prompting.
            app.DisplayAlerts = False

            book.SaveAs(SaveFileDialog1.FileName)
            book.Close()
            app.Quit()

            app.DisplayAlerts = True

        End If

    End Sub

    ''' <summary>
    ''' Fills column 3 of DataGridView_opdisp rows 0 to 7 with current values, and column 5 with
    ''' ON/OFF display labels read from "3000" to "300C"; those rows must already exist.
    ''' </summary>
    Private Sub Button_read_opdisp_Click(sender As Object, e As EventArgs) Handles Button_read_opdisp.Click

        If SerialPort1.IsOpen Then

            ' Timer_getTemp is disabled before these reads, and this method does not enable it
            ' again.
            Timer_getTemp.Enabled = False

            ' 現在温度の表示
            DataGridView_opdisp.Rows(0).Cells(3).Value = getPVdecimal("0002")

            ' STEP番号の表示
            DataGridView_opdisp.Rows(1).Cells(3).Value = getPV("0004")

            ' Only "0" and "1" are mapped; any other reply leaves the cell's previous text in
            ' place.
            Select Case getPV("3000")
                Case "0"
                    DataGridView_opdisp.Rows(1).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(1).Cells(5).Value = "ON：表示"
            End Select

            ' 現在組番号の表示
            DataGridView_opdisp.Rows(2).Cells(3).Value = getPV("0006")

            Select Case getPV("3002")
                Case "0"
                    DataGridView_opdisp.Rows(2).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(2).Cells(5).Value = "ON：表示"
            End Select

            ' 現在アラーム番号の表示
            DataGridView_opdisp.Rows(3).Cells(3).Value = getPV("0010")

            Select Case getPV("3004")
                Case "0"
                    DataGridView_opdisp.Rows(3).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(3).Cells(5).Value = "ON：表示"
            End Select

            ' 現在タイマー運転の残り時間の表示
            If getPV("040E") = 0 Then
                ' "040E" at 0 shows the raw value through getPV, and at 1 through getPVdecimal. It
                ' is read again for each of the three rows it governs, and any other value leaves
                ' the cell unchanged.
                DataGridView_opdisp.Rows(4).Cells(3).Value = getPV("0008")
            ElseIf getPV("040E") = 1 Then
                DataGridView_opdisp.Rows(4).Cells(3).Value = getPVdecimal("0008")
            End If

            Select Case getPV("3006")
                Case "0"
                    DataGridView_opdisp.Rows(4).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(4).Cells(5).Value = "ON：表示"
            End Select

            ' 現在運転操作設定の表示
            If getPV("040E") = 0 Then
                DataGridView_opdisp.Rows(5).Cells(3).Value = getPV("000A")
            ElseIf getPV("040E") = 1 Then
                DataGridView_opdisp.Rows(5).Cells(3).Value = getPVdecimal("000A")
            End If

            Select Case getPV("3008")
                Case "0"
                    DataGridView_opdisp.Rows(5).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(5).Cells(5).Value = "ON：表示"
            End Select

            ' 現在運転状態の表示
            If getPV("040E") = 0 Then
                DataGridView_opdisp.Rows(6).Cells(3).Value = getPV("000C")
            ElseIf getPV("040E") = 1 Then
                DataGridView_opdisp.Rows(6).Cells(3).Value = getPVdecimal("000C")
            End If

            Select Case getPV("300A")
                Case "0"
                    DataGridView_opdisp.Rows(6).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(6).Cells(5).Value = "ON：表示"
            End Select

            ' 現在遅延タイマーの残り時間の表示
            DataGridView_opdisp.Rows(7).Cells(3).Value = getPVdecimal("000E")

            Select Case getPV("300C")
                Case "0"
                    DataGridView_opdisp.Rows(7).Cells(5).Value = "OFF：非表示"
                Case "1"
                    DataGridView_opdisp.Rows(7).Cells(5).Value = "ON：表示"
            End Select

        Else

            ' Unlike the operation buttons, this warning appears regardless of Timer_getTemp.
            MsgBox("USB通信ポート接続されていません。")

        End If

    End Sub

End Class
