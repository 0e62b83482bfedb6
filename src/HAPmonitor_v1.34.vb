' Lets the operator change three device settings from text boxes, each through the same sequence:
' require SerialPort1 open, require numeric text, ask for Yes/No confirmation, truncate the value,
' check it against a range, write it with SetSV, then read the register back into the display
' label. An empty text box skips the write and only refreshes the label from the device, while
' non-numeric text does nothing. Each handler ends with a 50 ms sleep on the UI thread, whatever
' path it took.
#Region "Importing directives"
Imports System.IO.Ports
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting

#End Region

Partial Public Class HAPmonitor_v1
    Inherits System.Windows.Forms.Form


#Region "Global Variable"

#End Region


#Region "Button Click Event"

    Private Sub Button_SV_Click_(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SV.Click '設定温度　SV

        If SerialPort1.IsOpen Then

            If IsNumeric(TextBox_SV.Text) Then

                Dim stTextBoxSV As DialogResult = MsgBox("SV値を変更します。", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
                If stTextBoxSV = Windows.Forms.DialogResult.Yes Then

                    Dim tbsv = TextBox_SV.Text                                      '１桁未満切り捨て
                    ' Keeps one decimal place, truncating toward zero: "25.37" gives 253.7, then
                    ' 253, then 25.3, and "-1.57" gives -1.5.
                    Dim tsv As Single = System.Math.Truncate(tbsv * 10) / 10

                    ' Because And does not short-circuit, both bounds are read from the device on
                    ' every click; the inclusive range runs from the value at 0406 to the value at
                    ' 0408.
                    If getPVdecimal("0406") <= tsv And tsv <= getPVdecimal("0408") Then 'SV設定範囲確認
                        ' The device receives tenths, so 25.3 is sent as 253.
                        SetSV("0002", tsv * 10)                                     '整数化

                        ' The label is read back from the device instead of echoing the input, so
                        ' it shows what the device holds.
                        Label_SV.Text = getPVdecimal("0002") & "℃"
                    Else
                        MsgBox("［SV］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf stTextBoxSV = Windows.Forms.DialogResult.No Then

                End If

            ElseIf TextBox_SV.Text = "" Then
                Label_SV.Text = getPVdecimal("0002") & "℃"
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

        Thread.Sleep(50)

    End Sub

    Private Sub Button_Fr_Click_(sender As Object, e As EventArgs) Handles Button_Fr.Click

        If SerialPort1.IsOpen Then

            If IsNumeric(TextBox_Fr.Text) Then

                Dim stTextBoxFr As DialogResult = MsgBox("送風機の運転周波数を変更します。", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
                If stTextBoxFr = Windows.Forms.DialogResult.Yes Then
                    Dim fr = TextBox_Fr.Text                                    '１桁未満切り捨て
                    ' Multiplying and dividing by 1 leaves only the truncation, so "50.9" is
                    ' written as 50.
                    Dim frValue As Single = System.Math.Truncate(fr * 1) / 1

                    If getPV("040A") <= frValue And frValue <= getPV("040C") Then   'SV設定範囲確認
                        SetSV("0004", frValue)

                        Label_Fr.Text = getPV("0004") & "Hz"
                    Else
                        MsgBox("［Fr］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf stTextBoxFr = Windows.Forms.DialogResult.No Then

                End If

            ElseIf TextBox_Fr.Text = "" Then
                Label_Fr.Text = getPV("0004") & "Hz"
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

        Thread.Sleep(50)

    End Sub

    Private Sub Button_tM_Click(sender As Object, e As EventArgs) Handles Button_tM.Click

        If SerialPort1.IsOpen Then

            If IsNumeric(TextBox_tM.Text) Then

                Dim stTextBoxtM As DialogResult = MsgBox("タイマー設定時間を変更します。", MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.Critical)
                If stTextBoxtM = Windows.Forms.DialogResult.Yes Then

                    Dim tm = TextBox_tM.Text                                    '１桁未満切り捨て
                    Dim tmValue As Single = System.Math.Truncate(tm * 1) / 1

                    ' This range is fixed in code instead of read from the device; "14399.8"
                    ' truncates to 14399 and passes.
                    If 0 <= tmValue And tmValue <= 14399 Then
                        SetSV("0006", tmValue)

                        Label_tm.Text = getPV("0006") & "分"
                    Else
                        MsgBox("［TM］設定範囲外です。正しい値を入力してください。")
                    End If
                ElseIf stTextBoxtM = Windows.Forms.DialogResult.No Then

                End If

            ElseIf TextBox_tM.Text = "" Then
                Label_tm.Text = getPV("0006") & "分"
            End If
        Else
            MsgBox("USB通信ポート接続されていません。")
        End If

        Thread.Sleep(50)

    End Sub

#End Region


End Class
