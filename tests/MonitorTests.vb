Public Class MonitorTests

    <Fact>
    Public Sub Job5_RunScreenShowsTheControllersValues()
        Using app = Program.Connected("0000 25", "0008 31", "0300 1", "500A 1", "000E 123", "5000 1", "0010 7")
            app.Do(Sub(f)
                       f.TabControl1.SelectedTab = f.TabPage3
                       For Each box In {f.CheckBox_ALPV, f.CheckBox_isel, f.CheckBox_con, f.CheckBox_tmcon, f.CheckBox_tm_m, f.CheckBox_MV}
                           box.Checked = True
                       Next
                   End Sub)
            app.WaitFor(Function(f) f.Label_output.Text.EndsWith("%"))
            ' 000E 123 shows as 12.3%, with one implied decimal.
            Assert.Equal({"25℃", "31℃", "送風運転中", "タイマー運転中", "7分", "12.3%"},
                         app.Read(Function(f) {f.Label_measureTemp.Text, f.Label_measureTemp_ALPV.Text, f.Label_opMode.Text, f.Label_tmMode.Text, f.Label_tm_m.Text, f.Label_output.Text}))
            Assert.Contains("（ISEL ： 1）", app.Read(Function(f) f.Label_ISEL.Text))
            app.Do(Sub(f)
                       f.SetSV("5008", "1")
                       f.SetSV("0514", "1")
                   End Sub)
            app.WaitFor(Function(f) f.Label_opMode.Text = "プログラム運転中")
        End Using
    End Sub

End Class
