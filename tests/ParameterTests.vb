''' <summary>The parameter pages, the hour counters and the resets, driven from their own buttons.</summary>
Public Class ParameterTests

    <Fact>
    Public Sub Job10_OperationScreenReadWriteAndReadAll()
        Using app = Program.Connected("0010 7", "3004 0", "000E 123")
            Dim cells = Function(f As HAPmonitor_v2.HAPmonitor_v1) {f.DataGridView_opdisp.Rows(3).Cells(3).Value, f.DataGridView_opdisp.Rows(3).Cells(5).Value, f.DataGridView_opdisp.Rows(7).Cells(3).Value}
            app.Do(Sub(f) Program.Press(f.Button_read_opdisp))
            Assert.Equal({"7", "OFF：非表示", "12.3"}, app.Read(cells))

            app.Do(Sub(f)
                       f.DataGridView_opdisp.Rows(2).Cells(4).Value = "15"
                       f.DataGridView_opdisp.Rows(3).Cells(6).Value = "ON：表示"
                       Program.Press(f.Button_write_opdisp)
                   End Sub)
            Assert.Equal({"15", "1"}, app.Read(Function(f) {f.getPV("0006"), f.getPV("3004")}))

            app.Do(Sub(f)
                       f.DataGridView_opdisp.Rows(2).Cells(3).Value = ""
                       f.DataGridView_opdisp.Rows(3).Cells(5).Value = ""
                       Program.Press(f.Button_read_all)
                   End Sub)
            Assert.Equal({"15", "ON：表示"}, app.Read(Function(f) {f.DataGridView_opdisp.Rows(2).Cells(3).Value, f.DataGridView_opdisp.Rows(3).Cells(5).Value}))
        End Using
    End Sub

End Class
