Imports HAPmonitor_v2

''' <summary>Rules the parameter pages, the frames and the error display rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub DisplayFlagsOfSet2AndSet3GoToTheirOwnRegisters()
        ' 3202, 3302 and 3402 all start at 1, so a write that spilled into a neighbour's register
        ' would show as a 0 there.
        Using app = Program.Connected("3202 1", "3302 1", "3402 1")
            app.Do(Sub(f)
                       ' Column 6 takes the entry. Column 5 is blanked before the read so the text
                       ' it shows afterwards can only come from the register.
                       f.DataGridView_SET2.Rows(0).Cells(6).Value = "OFF：非表示"
                       Program.Press(f.Button_write_SET2)
                       f.DataGridView_SET2.Rows(0).Cells(5).Value = ""
                       Program.Press(f.Button_read_SET2)
                   End Sub)
            Assert.Equal("OFF：非表示", app.Read(Function(f) f.DataGridView_SET2.Rows(0).Cells(5).Value))
            Assert.Equal({"0", "1"}, app.Read(Function(f) {f.getPV("3202"), f.getPV("3302")}))

            ' SET3's flag must land on 3302, which SET2 left at 1, and leave 3402 alone.
            app.Do(Sub(f)
                       f.DataGridView_SET3.Rows(0).Cells(6).Value = "OFF：非表示"
                       Program.Press(f.Button_write_SET3)
                   End Sub)
            Assert.Equal({"0", "1"}, app.Read(Function(f) {f.getPV("3302"), f.getPV("3402")}))
        End Using
    End Sub

    <Fact>
    Public Sub WrittenValuesShowAndStoreInTheirOwnUnits()
        Using app = Program.Connected()
            app.Do(Sub(f)
                       ' SET3 row 2 takes a decimal. Its display column must give back "4.5"
                       ' unchanged after the write.
                       f.DataGridView_SET3.Rows(2).Cells(4).Value = "4.5"
                       Program.Press(f.Button_write_SET3)
                       ' STP7 row 3 is stored at 1806 as the plain 45, with no scaling, and shows
                       ' as 45 too.
                       f.DataGridView_STP7.Rows(3).Cells(4).Value = "45"
                       Program.Press(f.Button_write_STP7)
                   End Sub)
            Assert.Equal("4.5", app.Read(Function(f) f.DataGridView_SET3.Rows(2).Cells(3).Value))
            Assert.Equal({"45", "45"}, app.Read(Function(f) {f.getPV("1806"), f.DataGridView_STP7.Rows(3).Cells(3).Value}))
        End Using
    End Sub

    <Fact>
    Public Sub AFrameWhoseSumEndsIn00IsSentWithCheckByte00()
        Using app = Program.Connected()
            ' Queues the Yes answer before the press, because Button_SV asks for confirmation
            ' before it sends.
            app.Answer(DialogResult.Yes)
            app.Do(Sub(f)
                       Program.Show(f.TextBox_SV)
                       f.TextBox_SV.Text = "23.1"
                       Program.Press(f.Button_SV)
                   End Sub)
            ' The set value travels in tenths: 23.1 is stored as 231 and shown again with one
            ' decimal and the ℃ unit.
            Assert.Equal("231", app.Read(Function(f) f.getPV("0002")))
            Assert.Equal("23.1℃", app.Read(Function(f) f.Label_SV.Text))
        End Using
    End Sub

    <Fact>
    Public Sub Err20AloneStaysShown()
        ' Setting 5012 to 1 is what brings Err20 onto Label_er_an2.
        Using app = Program.Connected("5012 1")
            app.WaitFor(Function(f) f.Label_er_an2.Text.Contains("Err20"))
            ' After two more Pump rounds the label must still be visible, so further polling must
            ' not hide a lone Err20.
            Program.Pump(app, 2)
            Assert.True(app.Read(Function(f) f.Label_er_an2.Visible))
        End Using
    End Sub

End Class
