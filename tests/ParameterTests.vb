''' <summary>The parameter pages, the hour counters and the resets, driven from their own buttons.</summary>
Public Class ParameterTests

    ''' <summary>
    ''' Reads the operation page, writes two entries back, then checks that read-all refills cleared
    ''' cells from what was written.
    ''' </summary>
    <Fact>
    Public Sub Job10_OperationScreenReadWriteAndReadAll()
        Using app = Program.Connected("0010 7", "3004 0", "000E 123", "050E 77")
            ' Column 3 holds values read from the controller; rows 3 and 7 are the ones the seeded
            ' registers fill.
            Dim cells = Function(f As HAPmonitor_v2.HAPmonitor_v1) {f.DataGridView_opdisp.Rows(3).Cells(3).Value, f.DataGridView_opdisp.Rows(3).Cells(5).Value, f.DataGridView_opdisp.Rows(7).Cells(3).Value}
            app.Do(Sub(f) Program.Press(f.Button_read_opdisp))
            ' 3004 0 shows as the OFF choice text, and 000E 123 as 12.3 with one implied decimal.
            Assert.Equal({"7", "OFF：非表示", "12.3"}, app.Read(cells))

            app.Do(Sub(f)
                       ' Column 4 is where a new value is typed for the write button to send.
                       f.DataGridView_opdisp.Rows(2).Cells(4).Value = "15"
                       f.DataGridView_opdisp.Rows(3).Cells(6).Value = "ON：表示"
                       Program.Press(f.Button_write_opdisp)
                   End Sub)
            ' The typed 15 lands in 0006, and the ON choice is stored in 3004 as 1.
            Assert.Equal({"15", "1"}, app.Read(Function(f) {f.getPV("0006"), f.getPV("3004")}))

            app.Do(Sub(f)
                       ' The cells are blanked so that only the read-all press can fill them
                       ' again.
                       f.DataGridView_opdisp.Rows(2).Cells(3).Value = ""
                       f.DataGridView_opdisp.Rows(3).Cells(5).Value = ""
                       f.DataGridView_SET5.Rows(7).Cells(3).Value = ""
                       Program.Press(f.Button_read_all)
                   End Sub)
            ' With ZonE 0 (one zone), At1 is the SV at 0002, not 050E.
            Assert.Equal({"15", "ON：表示", "50.0"}, app.Read(Function(f) {f.DataGridView_opdisp.Rows(2).Cells(3).Value, f.DataGridView_opdisp.Rows(3).Cells(5).Value, f.DataGridView_SET5.Rows(7).Cells(3).Value}))
        End Using
    End Sub

    <Fact>
    Public Sub Job11_EachSetPageReadsFromAndWritesToItsRegisters()
        Using app = Program.Connected("0102 45", "0212 45", "0310 900", "040A 35", "050E 77")
            Dim results = app.Read(
                Function(f)
                    ' Each tuple gives a page's grid and buttons, the row whose read value is
                    ' checked, the row typed into, the text typed and the register it should
                    ' reach.
                    Dim pages As (Grid As DataGridView, Read As Button, Write As Button, ReadRow As Integer, WriteRow As Integer, Typed As String, Register As String)() =
                        {(f.DataGridView_SET1, f.Button_read_SET1, f.Button_write_SET1, 1, 1, "90", "0102"),
                         (f.DataGridView_SET2, f.Button_read_SET2, f.Button_write_SET2, 9, 7, "12.5", "020E"),
                         (f.DataGridView_SET3, f.Button_read_SET3, f.Button_write_SET3, 8, 1, "30", "0302"),
                         (f.DataGridView_SET4, f.Button_read_SET4, f.Button_write_SET4, 5, 6, "55", "040C"),
                         (f.DataGridView_SET5, f.Button_read_SET5, f.Button_write_SET5, 7, 11, "240", "051E")}
                    ' All presses run inside one Read call, so each page is read and then written
                    ' in turn on the UI thread.
                    Return pages.Select(Function(p)
                                            Program.Press(p.Read)
                                            Dim shown = CStr(p.Grid.Rows(p.ReadRow).Cells(3).Value)
                                            p.Grid.Rows(p.WriteRow).Cells(4).Value = p.Typed
                                            Program.Press(p.Write)
                                            ' Each result pairs the text shown after reading with
                                            ' the raw value the write left in the register.
                                            Return shown & " " & f.getPV(p.Register)
                                        End Function).ToArray()
                End Function)
            ' Scaling differs by row: 0212 45 shows 4.5 and a typed 12.5 is stored as 125, 0310
            ' 900 shows 90.0, while 0102 45 shows 45 and a typed 90 stays 90.
            Assert.Equal({"45 90", "4.5 125", "90.0 300", "35 55", "50.0 240"}, results)
        End Using
    End Sub

    <Fact>
    Public Sub Job17_HourCountersReadAndTheHeaterCounterResets()
        Using app = Program.Connected("2000 120", "2002 80", "2004 300")
            app.Do(Sub(f) Program.Press(f.Button_total))
            ' The counters appear in the reverse of register order: 2004 (300) first, 2002 (80)
            ' next, 2000 (120) last.
            Assert.Matches("送風機.*： 300 時間\s+熱風.*： 80 時間\s+ヒーター.*： 120 時間", app.Read(Function(f) f.RichTextBox_totaltime.Text))

            app.Do(Sub(f)
                       Program.Show(f.Label41)
                       ' These double-clicks on Label41 and Label_total_rese_on come before the
                       ' check that Button3, Button4 and Button5 are all visible.
                       Program.Raise(f.Label41, "OnDoubleClick")
                       Program.Raise(f.Label_total_rese_on, "OnDoubleClick")
                       Program.Show(f.Button4)
                   End Sub)
            Assert.True(app.Read(Function(f) f.Button3.Visible And f.Button4.Visible And f.Button5.Visible))
            app.Answer(DialogResult.Yes)
            ' Button4 is pressed by raising OnMouseClick with a left click at 5,5, not by
            ' PerformClick.
            app.Do(Sub(f) Program.Raise(f.Button4, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
            Assert.Contains("ヒーター通電積算時間を初期化します。", app.Messages)
            Assert.Equal({"0", "80", "300"}, app.Read(Function(f) {f.getPV("2000"), f.getPV("2002"), f.getPV("2004")}))
        End Using
    End Sub

    <Fact>
    Public Sub Job18_BlindResetWritesTheDisplayFlagsAndInitialiseReloadsTheControllerAndDisconnects()
        Using app = Program.Connected("3008 1", "3510 0")
            ' Reads the two display flags the test seeds plus 310E, which the blind reset also
            ' sets.
            Dim flags = Function(f As HAPmonitor_v2.HAPmonitor_v1) {f.getPV("3008"), f.getPV("3510"), f.getPV("310E")}
            app.Answer(DialogResult.Yes)
            app.Do(Sub(f) Program.Press(f.Button_blind_rese))
            ' After the blind reset 3008 drops from 1 to 0, and 3510 and 310E both read 1.
            Assert.Equal({"0", "1", "1"}, app.Read(flags))

            app.Answer(DialogResult.Yes)
            app.Do(Sub(f) Program.Press(f.Button_rese))
            Assert.Equal({"TabPage1"}, app.Read(Function(f) f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(t) t.Name).ToArray()))
            Assert.False(app.Read(Function(f) f.SerialPort1.IsOpen))
            app.Do(Sub(f) f.Button_COMconnect.PerformClick())
            Assert.Equal({"1", "0", "0"}, app.Read(flags))
        End Using
    End Sub

End Class
