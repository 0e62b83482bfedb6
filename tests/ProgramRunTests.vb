Imports HAPmonitor_v2

Public Class ProgramRunTests

    <Fact>
    Public Sub Job12_ProgramScreenShowsTheRunningStep()
        Using app = Program.Connected("0544 1", "500A 3", "5008 1", "500E 3", "0014 42", "0016 5", "000E 250", "1404 800")
            app.Do(Sub(f)
                       Program.Show(f.Label_step_n)
                       For Each box In {f.CheckBox_opMode_prog, f.CheckBox_pro_con, f.CheckBox_MV_prog, f.CheckBox_step_n, f.CheckBox_step_m, f.CheckBox_re_pro}
                           box.Checked = True
                       Next
                   End Sub)
            app.WaitFor(Function(f) f.Label_re_pro.Text.EndsWith("回"))
            Assert.Equal({"25℃", "プログラム運転中", "実行中", "25%", "3", "42分", "5回", "80.0"},
                         app.Read(Function(f) {f.Label_measureTemp_prog.Text, f.Label_opMode_prog.Text, f.Label_pro_con.Text, f.Label_output_prog.Text,
                                               f.Label_step_n.Text, f.Label_step_m.Text, f.Label_re_pro.Text, f.Label_pro_SV.Text}))
        End Using
    End Sub

    <Fact>
    Public Sub Job13_ProgramScreenRunsBlowerHotAirAndStops()
        Using app = Program.Connected("0544 1")
            Dim states As New List(Of String)
            app.Do(Sub(f) Program.Show(f.GroupBox8))
            For Each name In {"run", "blower", "hotair", "stopAll"}
                Dim button = name & "_prog"
                app.Answer(DialogResult.Yes)
                states.Add(app.Read(Function(f)
                                        Program.Press(CType(f.Controls.Find("Button_" & button, True)(0), Button))
                                        Return f.getPV("500A")
                                    End Function))
            Next
            Assert.Equal({"3", "1", "2", "0"}, states)
            Assert.Contains("熱風運転を停止しました。", app.Messages)
        End Using
    End Sub

End Class
