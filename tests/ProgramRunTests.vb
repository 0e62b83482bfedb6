Imports HAPmonitor_v2

Public Class ProgramRunTests

    <Fact>
    Public Sub Job12_ProgramScreenShowsTheRunningStep()
        Using app = Program.Connected("0544 1", "500A 3", "5008 1", "500E 3", "0014 42", "0016 5", "000E 250", "1404 800", "0008 31", "141C 1", "0514 1")
            app.Do(Sub(f)
                       Program.Show(f.Label_step_n)
                       For Each box In {f.CheckBox_ALPV_prog, f.CheckBox_isel_prog, f.CheckBox_opMode_prog, f.CheckBox_pro_con, f.CheckBox_MV_prog, f.CheckBox_step_n, f.CheckBox_step_m, f.CheckBox_re_pro}
                           box.Checked = True
                       Next
                   End Sub)
            ' The repeat label ends in 回 once it has been polled, and only then are the labels
            ' read.
            app.WaitFor(Function(f) f.Label_re_pro.Text.EndsWith("回"))
            ' 000E 250 shows as 25%, 1404 800 as 80.0, 0016 5 as 5回, 0014 42 as 42分 and 500E 3 as
            ' step 3.
            Assert.Equal({"25℃", "31℃", "プログラム運転中", "実行中", "25%", "3", "42分", "5回", "80.0"},
                         app.Read(Function(f) {f.Label_measureTemp_prog.Text, f.Label_measureTemp_ALPV_prog.Text, f.Label_opMode_prog.Text, f.Label_pro_con.Text, f.Label_output_prog.Text,
                                               f.Label_step_n.Text, f.Label_step_m.Text, f.Label_re_pro.Text, f.Label_pro_SV.Text}))
            Assert.Contains("（ISEL ： 1）", app.Read(Function(f) f.Label_ISEL_prog.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Job13_ProgramScreenRunsBlowerHotAirAndStops()
        Using app = Program.Connected("0544 1", "5004 1", "5006 1", "500A 2")
            Dim states As New List(Of String)
            ' The blower press asks for confirmation while 500A is 2; answering No leaves 500A at
            ' 2.
            app.Answer(DialogResult.No)
            Assert.Equal("2", app.Read(Function(f)
                                           Program.Press(f.Button_blower_prog)
                                           Return f.getPV("500A")
                                       End Function))
            Assert.Equal("熱風運転中です。" & vbCrLf & "送風運転へ移行します。", app.Messages.Last())
            ' Each button name is built from the loop value, and each press is answered Yes.
            For Each name In {"run", "blower", "hotair", "stopAll"}
                Dim button = name & "_prog"
                app.Answer(DialogResult.Yes)
                states.Add(app.Read(Function(f)
                                        ' Find with True searches all nested controls, since the
                                        ' buttons sit inside tab pages.
                                        Program.Press(CType(f.Controls.Find("Button_" & button, True)(0), Button))
                                        Return f.getPV("500A")
                                    End Function))
            Next
            Assert.Equal({"3", "1", "2", "0"}, states)
            Assert.Contains("熱風運転を停止しました。", app.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Job14_ProgramPagesReadWriteAndReadAll()
        ' page, row, register, value shown on read, value typed, value stored
        Dim pages = {({"opdisp_prg", "0", "1000", "65.5", "70.2", "702"}), ({"SETP", "4", "1008", "2.5", "3.5", "35"}),
                     ({"STP0", "0", "1100", "11", "21", "21"}), ({"STP1", "2", "1204", "60.0", "61.5", "615"}),
                     ({"STP8", "3", "1906", "45", "50", "50"})}
        ' Each register is seeded with the read value minus its point, e.g. 1000 655 for 65.5,
        ' since the registers hold scaled integers.
        Using app = Program.Connected(pages.Select(Function(p) p(2) & " " & Replace(p(3), ".", "")).ToArray())
            ' Finds the page's grid by name and returns a cell of the given row; column 3 shows
            ' read values and column 4 takes typed ones.
            Dim cell = Function(f As HAPmonitor_v1, p As String(), column As Integer) CType(f.Controls.Find("DataGridView_" & p(0), True)(0), DataGridView).Rows(CInt(p(1))).Cells(column)
            Dim press = Sub(f As HAPmonitor_v1, name As String) Program.Press(CType(f.Controls.Find(name, True)(0), Button))
            For Each p In pages
                app.Do(Sub(f) press(f, "Button_read_" & p(0)))
                Assert.Equal(p(3), app.Read(Function(f) cell(f, p, 3).Value))
                app.Do(Sub(f)
                           cell(f, p, 4).Value = p(4)
                           press(f, "Button_write_" & p(0))
                       End Sub)
                ' The typed value is stored without its point: 70.2 becomes 702 and 3.5 becomes
                ' 35.
                Assert.Equal(p(5), app.Read(Function(f) f.getPV(p(2))))
            Next
            app.Do(Sub(f)
                       ' Column 3 is cleared on every page, so only read-all can refill it.
                       For Each p In pages
                           cell(f, p, 3).Value = ""
                       Next
                       press(f, "Button_read_all_prg")
                   End Sub)
            ' Read-all must now show the typed values, since the registers now hold them.
            Assert.Equal(pages.Select(Function(p) p(4)), app.Read(Function(f) pages.Select(Function(p) CStr(cell(f, p, 3).Value)).ToArray()))
        End Using
    End Sub

    <Fact>
    Public Sub Job16_AutoTuningSingleRangeZoneAndAll()
        Using app = Program.Connected("0500 0", "0002 500", "0512 2000")
            ' Queues a Yes, then presses the button and reads the register within the same UI
            ' call.
            Dim confirm = Function(button As Func(Of HAPmonitor_v1, Button), register As String)
                              app.Answer(DialogResult.Yes)
                              Return app.Read(Function(f)
                                                  Program.Press(button(f))
                                                  Return f.getPV(register)
                                              End Function)
                          End Function
            app.Do(Sub(f) Program.Show(f.TextBox_AT1_off))
            ' 0002 500 shows as 50.0.
            Assert.Equal("50.0", app.Read(Function(f) f.TextBox_AT1_off.Text))
            app.Do(Sub(f) f.TextBox_AT1_off.Text = "60.5")
            ' 60.5 is stored as 605 in 0002; ATON sets 0510 to 1 and ATOFF sets it back to 0.
            Assert.Equal({"605", "1", "0"}, {confirm(Function(f) f.Button_ATSET, "0002"), confirm(Function(f) f.Button_ATON, "0510"), confirm(Function(f) f.Button_ATOFF, "0510")})

            app.Do(Sub(f)
                       f.SetSV("0500", "1")
                       f.TabControl1.SelectedTab = f.TabPage1
                       Program.Show(f.TextBox_AT2)
                   End Sub)
            ' With 0500 set to 1, TextBox_AT2 shows 0512's 2000 as 200.0.
            Assert.Equal("200.0", app.Read(Function(f) f.TextBox_AT2.Text))
            app.Do(Sub(f) f.TextBox_AT2.Text = "150.5")
            ' 150.5 is stored as 1505 in 0512; AT2ON and ATallON set 0514 and 051A to 1, and
            ' AT2OFF clears 0514.
            Assert.Equal({"1505", "1", "1", "0"}, {confirm(Function(f) f.Button_AT2SET, "0512"), confirm(Function(f) f.Button_AT2ON, "0514"), confirm(Function(f) f.Button_ATallON, "051A"),
                                                   confirm(Function(f) f.Button_AT2OFF, "0514")})
            ' Both poll timers must be running again after these presses.
            Assert.True(app.Read(Function(f) f.Timer_getTemp.Enabled AndAlso f.Timer_geterr.Enabled))
            Assert.Equal("0", confirm(Function(f) f.Button_ATallOFF, "051A"))
        End Using
    End Sub

End Class
