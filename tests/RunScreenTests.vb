''' <summary>Jobs of the window and the run screen (運転画面), done from their controls.</summary>
Public Class RunScreenTests

    Private Shared Function Ports(f As HAPmonitor_v2.HAPmonitor_v1) As String()
        ' Lists the port names the combo box offers, as strings.
        Return f.ComboBox_comport.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub Job2_TitleEditAndEmptyBoxRestoresDefault()
        Using app As New Program()
            app.Do(Sub(f)
                       f.TextBox_title.Text = "2号機"
                       Program.Press(f.Button_title)
                   End Sub)
            ' A title from the box is added after the fixed version text, inside "_［ ］".
            Assert.Equal("HAPmonitor_ver.02.00 _［ 2号機 ］", app.Read(Function(f) f.Text))
            ' An empty box sets the title back to the version text alone.
            app.Do(Sub(f)
                       f.TextBox_title.Text = ""
                       Program.Press(f.Button_title)
                   End Sub)
            Assert.Equal("HAPmonitor_ver.02.00", app.Read(Function(f) f.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Job3_RefreshListsALinkThatAppearedAfterStart()
        Using app As New Program()
            ' Program.Port is absent at start, so its appearance later can only come from the
            ' refresh button.
            Assert.DoesNotContain(Program.Port, app.Read(AddressOf Ports))
            Program.StartController()
            app.Do(Sub(f) Program.Press(f.Button_port_update))
            Assert.Contains(Program.Port, app.Read(AddressOf Ports))
            ' After the refresh the first entry is selected.
            Assert.Equal(0, app.Read(Function(f) f.ComboBox_comport.SelectedIndex))
        End Using
    End Sub

    <Fact>
    Public Sub Job6_ErrorBitShowsOnItsLabelAndErrorInfoClearClearsTheTexts()
        ' 5010 = 4 is binary 100, so only bit 2 is set and only Label_er2, index 2 of the eight
        ' labels, may turn red.
        Using app = Program.Connected("5010 4")
            ' The label objects are fetched once, so every later check looks at the same eight
            ' controls.
            Dim labels = app.Read(Function(f) {f.Label_er0, f.Label_er1, f.Label_er2, f.Label_er3, f.Label_er4, f.Label_er5, f.Label_er6, f.Label_er7})
            app.WaitFor(Function(f) f.Label_er2.Text.EndsWith("Err2：温度調節異常２"))
            Assert.Equal({False, False, True, False, False, False, False, False}, app.Read(Function(f) labels.Select(Function(l) l.ForeColor = Drawing.Color.Red).ToArray()))

            app.Answer(DialogResult.Yes)
            ' The press and the text check run in one call, so the texts are read straight after
            ' the clear. Distinct collapses eight "." texts into one element.
            Dim texts = app.Read(Function(f)
                                     Program.Press(f.Button2)
                                     Return labels.Select(Function(l) l.Text).Distinct().ToArray()
                                 End Function)
            Assert.Equal({"."}, texts)
        End Using
    End Sub

    <Fact>
    Public Sub Job7_FrAndTmAreSetAndAnOutOfRangeFrIsRefused()
        Using app = Program.Connected()
            ' One Yes for each of the three confirmations, because the refused Fr still asks
            ' first.
            app.Answer(DialogResult.Yes, DialogResult.Yes, DialogResult.Yes)
            app.Do(Sub(f)
                       Program.Show(f.TextBox_Fr)
                       f.TextBox_Fr.Text = "45"
                       Program.Press(f.Button_Fr)
                       f.TextBox_tM.Text = "30"
                       Program.Press(f.Button_tM)
                       f.TextBox_Fr.Text = "61"
                       Program.Press(f.Button_Fr)
                   End Sub)
            ' Fr is kept at 0004 and tM at 0006. The refused 61 leaves 0004 at 45.
            Assert.Equal({"45", "30"}, app.Read(Function(f) {f.getPV("0004"), f.getPV("0006")}))
            Assert.Equal({"45Hz", "30分"}, app.Read(Function(f) {f.Label_Fr.Text, f.Label_tm.Text}))
            Assert.Equal("［Fr］設定範囲外です。正しい値を入力してください。", app.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Job8_BlowerHotAirStopFollowOnTheController()
        Using app = Program.Connected()
            Dim buttons = app.Read(Function(f) {f.Button_blower, f.Button_hotair, f.Button_stopAll})
            Dim said = {"送風運転を開始しました。", "熱風運転を開始しました。", "熱風運転を停止しました。"}
            ' Blower, hot air and stop set 500A to 1, 2 and 0 in turn, each after its own queued
            ' Yes.
            For i = 0 To 2
                app.Answer(DialogResult.Yes)
                app.Do(Sub(f) Program.Press(buttons(i)))
                Assert.Equal({"1", "2", "0"}(i), app.Read(Function(f) f.getPV("500A")))
                Assert.Equal(said(i), app.Messages.Last())
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Job9_TimerRunThenTimerStop()
        Using app = Program.Connected()
            app.Answer(DialogResult.Yes)
            app.Do(Sub(f) Program.Press(f.Button_startTimer))
            ' Timer start sets 5000 to 1 and timer stop sets it to 2, each confirmed with Yes.
            Assert.Equal("1", app.Read(Function(f) f.getPV("5000")))
            Assert.StartsWith("タイマー運転を開始しました。", app.Messages.Last())

            app.Answer(DialogResult.Yes)
            app.Do(Sub(f) Program.Press(f.Button_stopTimer))
            Assert.Equal("2", app.Read(Function(f) f.getPV("5000")))
            Assert.StartsWith("タイマー停止カウントおよび熱風運転を開始しました。", app.Messages.Last())
        End Using
    End Sub

    <Fact>
    Public Sub Job20_TabHelpTextMinimiseRestoreAndCloseAnsweredNoKeepsTheWindow()
        Using app = Program.Connected()
            ' Both tab switches run in one call: the program tab's help is read first, then the
            ' run tab's. help(0) holds the run text and help(1) the program text.
            Dim help = app.Read(Function(f)
                                    f.TabControl1.SelectedTab = f.TabPage4
                                    Dim program As String = f.RichTextBox1.Text
                                    f.TabControl1.SelectedTab = f.TabPage3
                                    Return {f.RichTextBox1.Text, program}
                                End Function)
            Assert.Contains("タイマー残時間", help(0))
            Assert.Contains("繰り返し回数", help(1))

            ' Restored on the trend page, error polling restarts; on the run page, its polling too.
            For Each page In app.Read(Function(f) {f.TabPage6, f.TabPage3})
                app.Do(Sub(f) f.TabControl1.SelectedTab = page)
                ' xdotool minimises the window through the window manager, so the form's own
                ' minimise handling runs. Error polling must then stop.
                Process.Start("xdotool", "search --onlyvisible --name HAPmonitor windowminimize").WaitForExit()
                app.WaitFor(Function(f) Not f.Timer_geterr.Enabled)
                Process.Start("xdotool", "search --name HAPmonitor windowactivate").WaitForExit()
                ' After activation error polling must run again. Temperature polling is waived
                ' only when the trend page is selected.
                app.WaitFor(Function(f) f.Timer_geterr.Enabled And (f.Timer_getTemp.Enabled Or page Is f.TabPage6))
            Next

            ' Answering No to the exit warning must leave the window shown and the serial port
            ' still open.
            app.Answer(DialogResult.No)
            app.Do(Sub(f) f.Close())
            Assert.StartsWith("本ソフトを終了しても実行中の運転動作は継続します。", app.Messages.Last())
            Assert.True(app.Read(Function(f) f.Visible And f.SerialPort1.IsOpen))
        End Using
    End Sub

End Class
