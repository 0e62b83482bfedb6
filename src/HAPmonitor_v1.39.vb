' Handlers for an auto-tuning tab, where operators set the temperature at which tuning runs, start
' or stop tuning, and view accumulated run-hour totals. Values are read through getPV and
' getPVdecimal and written through SetSV, using four-character keys. Each handler first checks
' SerialPort1.IsOpen, and every write except the run-hour display waits for a Yes answer to a
' confirmation dialog. When tab 9 is entered, the "0500" value decides whether the single-setpoint
' controls (TabPage5) or the three-zone controls (TabPage8) are enabled, and the tuning flags
' "0510", "0514", "0518" and "051A" decide whether Timer_getTemp and Timer_geterr run. Start
' handlers enable both timers, and stop handlers clear their own flag and disable the timers only
' when the other flags read "0".
Imports System.IO.Ports
Imports System.Threading
Imports Microsoft.VisualBasic.FileIO
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the tuning setpoint for single-setpoint mode to "0002", accepting only values between
    ''' the "0406" and "0408" readings, both ends included. A non-numeric entry writes nothing. An
    ''' empty box is refilled with the current "0002" value so the operator sees what is set.
    ''' </summary>
    Private Sub Button_ATSET_Click(sender As Object, e As EventArgs) Handles Button_ATSET.Click
        If SerialPort1.IsOpen Then
            If IsNumeric(TextBox_AT1_off.Text) Then
                Dim msg As MsgBoxResult = MsgBox("オートチューニングを行う温度を設定します。" & vbNewLine & "この設定は、設定温度SVと連動しています。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If msg = MsgBoxResult.Yes Then
                    ' Truncation toward zero keeps one decimal place: "123.47" gives 1234.7,
                    ' truncated to 1234, so 123.4, and "-5.67" gives -5.6 rather than -5.7.
                    Dim decimalData As Single = CSng(Math.Truncate(CDbl(TextBox_AT1_off.Text) * 10) / 10)
                    ' Both bounds are read again on every click, so the allowed range follows
                    ' whatever "0406" and "0408" hold at that moment.
                    If (CDbl(getPVdecimal("0406")) <= decimalData And CDbl(decimalData) <= CDbl(getPVdecimal("0408"))) Then
                        ' The value is sent multiplied by 10 as whole-number text, so 123.4 is
                        ' written as "1234".
                        SetSV("0002", CStr(decimalData * 10))
                    Else
                        MsgBox("［SV］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf msg = MsgBoxResult.No Then
                End If
            Else
                ' Non-empty, non-numeric text is left as typed and nothing is sent.
                If TextBox_AT1_off.Text = "" Then
                    TextBox_AT1_off.Text = getPVdecimal("0002")
                End If
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

    End Sub

    ''' <summary>
    ''' Starts tuning in single-setpoint mode by writing 1 to "0510", the same flag Button_AT1ON
    ''' sets. Before that it applies three refusal checks in order: any error bit set, "0106" equal
    ''' to "1", or both "5008" and "0104" equal to "1". The error words are read before the dialog,
    ''' so the error check uses the state at the moment of the click, not after the operator
    ''' answers.
    ''' </summary>
    Private Sub Button_ATON_Click(sender As Object, e As EventArgs) Handles Button_ATON.Click
        If SerialPort1.IsOpen Then
            ' Overwrites the form-level fields err_code and err_code2 with the raw decimal text
            ' just read.
            err_code = getPV("5010")
            ' Convert.ToInt32 parses base-10 text and the result is narrowed to Int16, so text
            ' that is not a number, or a number outside -32768 to 32767, throws.
            Dim m1 As Int16 = Convert.ToInt32(err_code, 10)
            ' The number becomes an eight-character binary string with the high bit first: a
            ' reading of "5" gives "00000101", so Mid positions 8 and 6 are "1".
            Dim cc1 As String = Convert.ToString(m1, 2).PadLeft(8, "0")
            err_code2 = getPV("5012")
            Dim m2 As Int16 = Convert.ToInt32(err_code2, 10)
            Dim cc2 As String = Convert.ToString(m2, 2).PadLeft(8, "0")

            Dim msg As MsgBoxResult = MsgBox("オートチューニングを開始します。" & vbNewLine & "実行した場合、熱風運転が開始されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してからオートチューニングを実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                ' Any of the eight bits of the "5010" word blocks tuning, as do the three lowest
                ' bits of the "5012" word (cc2 positions 8, 7 and 6). Positions 1 to 5 of cc2 are
                ' not tested, so a "5012" reading of "8" ("00001000") does not block.
                If Mid(cc1, 8, 1) = "1" Or Mid(cc1, 7, 1) = "1" Or Mid(cc1, 6, 1) = "1" Or Mid(cc1, 5, 1) = "1" _
                 Or Mid(cc1, 4, 1) = "1" Or Mid(cc1, 3, 1) = "1" Or Mid(cc1, 2, 1) = "1" Or Mid(cc1, 1, 1) = "1" _
                 Or Mid(cc2, 8, 1) = "1" Or Mid(cc2, 7, 1) = "1" Or Mid(cc2, 6, 1) = "1" Then
                    MsgBox("異常発生中のため、オートチューニング実行できません。")
                ElseIf getPV("0106") = "1" Then
                    MsgBox("外部温調有効設定がONのため、オートチューニング実行できません。")
                ElseIf getPV("5008") = "1" And getPV("0104") = "1" Then
                    MsgBox("外部制御有効設定がONでプログラム運転実行中のため、オートチューニング実行できません。")
                Else
                    ' Both timers are enabled here and stay on until a stop handler or
                    ' TabPage9_Enter finds every tuning flag at "0".
                    SetSV("0510", 1)
                    Timer_getTemp.Enabled = True
                    Timer_geterr.Enabled = True
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Clears "0510", the same flag Button_AT1OFF clears, so this stop also ends tuning started
    ''' from the zone 1 button.
    ''' </summary>
    Private Sub Button_ATOFF_Click(sender As Object, e As EventArgs) Handles Button_ATOFF.Click
        If SerialPort1.IsOpen Then
            Dim msg As MsgBoxResult = MsgBox("オートチューニングを停止します。" & vbNewLine & "停止後も、熱風運転が継続されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してから停止を実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                ' Both timers are shared by every range, so they stop only when no other zone is
                ' still tuning.
                SetSV("0510", 0)
                ' "0510" is not read back because it was just written as 0. The timers keep
                ' running while "0514", "0518" or "051A" reads anything other than "0".
                If getPV("0514") = "0" And getPV("0518") = "0" And getPV("051A") = "0" Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Reads three hour counters: "2004" for the blower, "2002" for hot-air running and "2000" for
    ''' the heater, going by the label each one is joined to. They are shown stamped with the
    ''' current local time. Unlike the other handlers, this one does nothing and shows no message
    ''' when the port is closed.
    ''' </summary>
    Private Sub Button_total_Click(sender As Object, e As EventArgs) Handles Button_total.Click
        If SerialPort1.IsOpen Then
            Dim sum_fan As String = getPV("2004")
            Dim sum_all As String = getPV("2002")
            Dim sum_heater As String = getPV("2000")
            RichTextBox_totaltime.Text = Format(Now(), "yyyy/MM/dd HH:mm") & " 現在" & vbNewLine _
        & "送風機の積算運転時間 　： " & sum_fan & " 時間" & vbNewLine _
        & "熱風運転の積算運転時間 ： " & sum_all & " 時間" & vbNewLine _
        & "ヒーターの積算運転時間 ： " & sum_heater & " 時間"

            ' RichTextBox1 receives fixed help text for the counters, including the display range
            ' of 0 to 99999 hours, and is rewritten on every click.
            RichTextBox1.Text = " 〇運転積算時間" & vbNewLine & _
"送風機の積算運転時間 　 ：送風機に運転信号を出力している積算時間を表示します。" & vbNewLine _
& "熱風運転の積算運転時間 ：電磁接触器に運転信号を出力している積算時間を表示します。" & vbNewLine _
& "ヒーターの積算運転時間     ：SSRにON信号を出力している積算時間を表示します。" & vbNewLine _
& "表示範囲 ： 0～99999時間"
        Else
        End If

    End Sub

    ''' <summary>
    ''' Runs each time tab 9 is entered, so the timers and the enabled tab page match the values
    ''' read at that moment.
    ''' </summary>
    Private Sub TabPage9_Enter(sender As Object, e As EventArgs) Handles TabPage9.Enter
        If SerialPort1.IsOpen Then
            ' All four flags at "0" stop the timers, and any flag at "1" starts them. Any other
            ' combination, such as a flag returning unexpected text, leaves the timers as they
            ' were. Because And and Or evaluate every operand, up to eight flag reads happen here.
            If getPV("0510") = "0" And getPV("0514") = "0" And getPV("0518") = "0" And getPV("051A") = "0" Then
                Timer_getTemp.Enabled = False
                Timer_geterr.Enabled = False
            ElseIf getPV("0510") = "1" Or getPV("0514") = "1" Or getPV("0518") = "1" Or getPV("051A") = "1" Then
                Timer_getTemp.Enabled = True
                Timer_geterr.Enabled = True
            End If

            ' Mode "0" enables only TabPage5 and fills the single setpoint from "0002". Mode "1"
            ' enables only TabPage8 and fills the three zone setpoints from "050E", "0512" and
            ' "0516". Any other reading changes neither tab.
            If getPV("0500") = "0" Then
                TextBox_AT1_off.Text = getPVdecimal("0002")
                TabPage5.Enabled = True
                TabPage8.Enabled = False
            ElseIf getPV("0500") = "1" Then
                TextBox_AT1.Text = getPVdecimal("050E")
                TextBox_AT2.Text = getPVdecimal("0512")
                TextBox_AT3.Text = getPVdecimal("0516")
                TabPage5.Enabled = False
                TabPage8.Enabled = True
            End If
        Else
        End If

    End Sub

#Region "外部制御有効ON"
    ''' <summary>
    ''' Writes the zone 1 setpoint to "050E" after checking it lies between "0406" and "0506". The
    ''' zone bounds chain: zone 1 runs from "0406" to "0506", zone 2 from "0506" to "0508", and zone
    ''' 3 from "0508" to "0408". A value exactly on a shared bound is therefore accepted by both
    ''' neighbouring zones.
    ''' </summary>
    Private Sub Button_AT1SET_Click(sender As Object, e As EventArgs) Handles Button_AT1SET.Click
        If SerialPort1.IsOpen Then
            If IsNumeric(TextBox_AT1.Text) Then
                Dim msg As MsgBoxResult = MsgBox("低温ゾーンのオートチューニングを行う温度を設定します。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If msg = MsgBoxResult.Yes Then
                    ' Uses the same truncation and x10 scaling as the single-setpoint handler:
                    ' "80.57" becomes 80.5 and is written as "805".
                    Dim decimalData As Single = CSng(Math.Truncate(CDbl(TextBox_AT1.Text) * 10) / 10)
                    If (CDbl(getPVdecimal("0406")) <= decimalData And CDbl(decimalData) <= CDbl(getPVdecimal("0506"))) Then
                        SetSV("050E", CStr(decimalData * 10))
                    Else
                        MsgBox("［AT1］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf msg = MsgBoxResult.No Then
                End If
            Else
                ' An empty zone 1 box is refilled from "050E", and other non-numeric text is left
                ' unchanged.
                If TextBox_AT1.Text = "" Then
                    TextBox_AT1.Text = getPVdecimal("050E")
                End If
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Zone 1 start runs the same error, "0106" and "5008"/"0104" refusal checks as Button_ATON,
    ''' then writes 1 to "0510".
    ''' </summary>
    Private Sub Button_AT1ON_Click(sender As Object, e As EventArgs) Handles Button_AT1ON.Click
        If SerialPort1.IsOpen Then
            err_code = getPV("5010")
            Dim m1 As Int16 = Convert.ToInt32(err_code, 10)
            Dim cc1 As String = Convert.ToString(m1, 2).PadLeft(8, "0")
            err_code2 = getPV("5012")
            Dim m2 As Int16 = Convert.ToInt32(err_code2, 10)
            Dim cc2 As String = Convert.ToString(m2, 2).PadLeft(8, "0")
            Dim msg As MsgBoxResult = MsgBox("低温ゾーンのオートチューニングを開始します。" & vbNewLine & "実行した場合、熱風運転が開始されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してからオートチューニングを実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                If Mid(cc1, 8, 1) = "1" Or Mid(cc1, 7, 1) = "1" Or Mid(cc1, 6, 1) = "1" Or Mid(cc1, 5, 1) = "1" _
                 Or Mid(cc1, 4, 1) = "1" Or Mid(cc1, 3, 1) = "1" Or Mid(cc1, 2, 1) = "1" Or Mid(cc1, 1, 1) = "1" _
                 Or Mid(cc2, 8, 1) = "1" Or Mid(cc2, 7, 1) = "1" Or Mid(cc2, 6, 1) = "1" Then
                    MsgBox("異常発生中のため、オートチューニング実行できません。")
                ElseIf getPV("0106") = "1" Then
                    MsgBox("外部温調有効設定がONのため、オートチューニング実行できません。")
                ElseIf getPV("5008") = "1" And getPV("0104") = "1" Then
                    MsgBox("外部制御有効設定がONでプログラム運転実行中のため、オートチューニング実行できません。")
                Else
                    SetSV("0510", 1)
                    Timer_getTemp.Enabled = True
                    Timer_geterr.Enabled = True
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Zone 1 stop clears "0510" and then checks the other three flags, exactly like Button_ATOFF.
    ''' </summary>
    Private Sub Button_AT1OFF_Click(sender As Object, e As EventArgs) Handles Button_AT1OFF.Click
        If SerialPort1.IsOpen Then
            Dim msg As MsgBoxResult = MsgBox("低温ゾーンのオートチューニングを停止します。" & vbNewLine & "停止後も、熱風運転が継続されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してから停止を実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                SetSV("0510", 0)
                If getPV("0514") = "0" And getPV("0518") = "0" And getPV("051A") = "0" Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Writes the zone 2 setpoint, bounded by "0506" and "0508", to "0512" in tenths.
    ''' </summary>
    Private Sub Button_AT2SET_Click(sender As Object, e As EventArgs) Handles Button_AT2SET.Click
        If SerialPort1.IsOpen Then
            If IsNumeric(TextBox_AT2.Text) Then
                Dim msg As MsgBoxResult = MsgBox("中温ゾーンのオートチューニングを行う温度を設定します。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If msg = MsgBoxResult.Yes Then
                    Dim decimalData As Single = CSng(Math.Truncate(CDbl(TextBox_AT2.Text) * 10) / 10)
                    If (CDbl(getPVdecimal("0506")) <= decimalData And CDbl(decimalData) <= CDbl(getPVdecimal("0508"))) Then
                        SetSV("0512", CStr(decimalData * 10))
                    Else
                        MsgBox("［AT2］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf msg = MsgBoxResult.No Then
                End If
            Else
                If TextBox_AT2.Text = "" Then
                    TextBox_AT2.Text = getPVdecimal("0512")
                End If
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Zone 2 start writes 1 to "0514" after the same refusal checks as zone 1.
    ''' </summary>
    Private Sub Button_AT2ON_Click(sender As Object, e As EventArgs) Handles Button_AT2ON.Click
        If SerialPort1.IsOpen Then
            err_code = getPV("5010")
            Dim m1 As Int16 = Convert.ToInt32(err_code, 10)
            Dim cc1 As String = Convert.ToString(m1, 2).PadLeft(8, "0")
            err_code2 = getPV("5012")
            Dim m2 As Int16 = Convert.ToInt32(err_code2, 10)
            Dim cc2 As String = Convert.ToString(m2, 2).PadLeft(8, "0")
            Dim msg As MsgBoxResult = MsgBox("中温ゾーンのオートチューニングを開始します。" & vbNewLine & "実行した場合、熱風運転が開始されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してからオートチューニングを実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                If Mid(cc1, 8, 1) = "1" Or Mid(cc1, 7, 1) = "1" Or Mid(cc1, 6, 1) = "1" Or Mid(cc1, 5, 1) = "1" _
                 Or Mid(cc1, 4, 1) = "1" Or Mid(cc1, 3, 1) = "1" Or Mid(cc1, 2, 1) = "1" Or Mid(cc1, 1, 1) = "1" _
                 Or Mid(cc2, 8, 1) = "1" Or Mid(cc2, 7, 1) = "1" Or Mid(cc2, 6, 1) = "1" Then
                    MsgBox("異常発生中のため、オートチューニング実行できません。")
                ElseIf getPV("0106") = "1" Then
                    MsgBox("外部温調有効設定がONのため、オートチューニング実行できません。")
                ElseIf getPV("5008") = "1" And getPV("0104") = "1" Then
                    MsgBox("外部制御有効設定がONでプログラム運転実行中のため、オートチューニング実行できません。")
                Else
                    SetSV("0514", 1)
                    Timer_getTemp.Enabled = True
                    Timer_geterr.Enabled = True
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Zone 2 stop clears "0514", and the timers stop only when "0510", "0518" and "051A" all read
    ''' "0".
    ''' </summary>
    Private Sub Button_AT2OFF_Click(sender As Object, e As EventArgs) Handles Button_AT2OFF.Click
        If SerialPort1.IsOpen Then
            Dim msg As MsgBoxResult = MsgBox("中温ゾーンのオートチューニングを停止します。" & vbNewLine & "停止後も、熱風運転が継続されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してから停止を実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                SetSV("0514", 0)
                If getPV("0510") = "0" And getPV("0518") = "0" And getPV("051A") = "0" Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Writes the zone 3 setpoint to "0516" in tenths. Its upper bound is "0408", the same upper
    ''' limit the single-setpoint handler uses.
    ''' </summary>
    Private Sub Button_AT3SET_Click(sender As Object, e As EventArgs) Handles Button_AT3SET.Click
        If SerialPort1.IsOpen Then
            If IsNumeric(TextBox_AT3.Text) Then
                Dim msg As MsgBoxResult = MsgBox("高温ゾーンのオートチューニングを行う温度を設定します。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If msg = MsgBoxResult.Yes Then
                    Dim decimalData As Single = CSng(Math.Truncate(CDbl(TextBox_AT3.Text) * 10) / 10)
                    If (CDbl(getPVdecimal("0508")) <= decimalData And CDbl(decimalData) <= CDbl(getPVdecimal("0408"))) Then
                        SetSV("0516", CStr(decimalData * 10))
                    Else
                        MsgBox("［AT3］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf msg = MsgBoxResult.No Then
                End If
            Else
                If TextBox_AT3.Text = "" Then
                    TextBox_AT3.Text = getPVdecimal("0516")
                End If
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Zone 3 start writes 1 to "0518" after the same refusal checks.
    ''' </summary>
    Private Sub Button_AT3ON_Click(sender As Object, e As EventArgs) Handles Button_AT3ON.Click
        If SerialPort1.IsOpen Then
            err_code = getPV("5010")
            Dim m1 As Int16 = Convert.ToInt32(err_code, 10)
            Dim cc1 As String = Convert.ToString(m1, 2).PadLeft(8, "0")
            err_code2 = getPV("5012")
            Dim m2 As Int16 = Convert.ToInt32(err_code2, 10)
            Dim cc2 As String = Convert.ToString(m2, 2).PadLeft(8, "0")
            Dim msg As MsgBoxResult = MsgBox("高温ゾーンのオートチューニングを開始します。" & vbNewLine & "実行した場合、熱風運転が開始されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してからオートチューニングを実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                If Mid(cc1, 8, 1) = "1" Or Mid(cc1, 7, 1) = "1" Or Mid(cc1, 6, 1) = "1" Or Mid(cc1, 5, 1) = "1" _
                 Or Mid(cc1, 4, 1) = "1" Or Mid(cc1, 3, 1) = "1" Or Mid(cc1, 2, 1) = "1" Or Mid(cc1, 1, 1) = "1" _
                 Or Mid(cc2, 8, 1) = "1" Or Mid(cc2, 7, 1) = "1" Or Mid(cc2, 6, 1) = "1" Then
                    MsgBox("異常発生中のため、オートチューニング実行できません。")
                ElseIf getPV("0106") = "1" Then
                    MsgBox("外部温調有効設定がONのため、オートチューニング実行できません。")
                ElseIf getPV("5008") = "1" And getPV("0104") = "1" Then
                    MsgBox("外部制御有効設定がONでプログラム運転実行中のため、オートチューニング実行できません。")
                Else
                    SetSV("0518", 1)
                    Timer_getTemp.Enabled = True
                    Timer_geterr.Enabled = True
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

    ''' <summary>
    ''' Zone 3 stop clears "0518". Every stop handler also checks "051A", although no handler in
    ''' this class writes that flag.
    ''' </summary>
    Private Sub Button_AT3OFF_Click(sender As Object, e As EventArgs) Handles Button_AT3OFF.Click
        If SerialPort1.IsOpen Then
            Dim msg As MsgBoxResult = MsgBox("高温ゾーンのオートチューニングを停止します。" & vbNewLine & "停止後も、熱風運転が継続されます。" & vbNewLine & "熱風発生機やその周辺状況を確認し、安全であることを確認してから停止を実行してください。", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
            If msg = MsgBoxResult.Yes Then
                SetSV("0518", 0)
                If getPV("0510") = "0" And getPV("0514") = "0" And getPV("051A") = "0" Then
                    Timer_getTemp.Enabled = False
                    Timer_geterr.Enabled = False
                End If
            ElseIf msg = MsgBoxResult.No Then
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If
    End Sub

#End Region

End Class
