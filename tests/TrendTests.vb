Imports System.IO

Public Class TrendTests

    <Fact>
    Public Sub Job19_LogNineSamplesThenSaveTheCsv()
        Dim csv As String = Path.Combine(Path.GetTempPath(), $"trend-{Guid.NewGuid()}.csv")
        Using app = Program.Connected("0000 31", "0008 29", "000E 456", "500A 2", "5010 5")
            app.Do(Sub(f)
                       f.TabControl1.SelectedTab = f.TabPage6
                       f.ComboBox_interval.SelectedItem = "2s"
                   End Sub)
            Assert.Equal(2000, app.Read(Function(f) f.Timer_log.Interval))
            app.Do(Sub(f)
                       f.ComboBox_interval.SelectedItem = "1s"
                       f.Button_start_log.PerformClick()
                   End Sub)
            Dim samples = GetType(HAPmonitor_v2.HAPmonitor_v1).GetField("data_time", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            app.WaitFor(Function(f) CType(samples.GetValue(f), List(Of Double)).Count >= 9, 60)
            Assert.Matches("^\d+ s$", app.Read(Function(f) f.Label_time_elapsed.Text))
            app.Do(Sub(f) f.Button_start_log.PerformClick())
            Assert.False(app.Read(Function(f) f.Timer_log.Enabled))

            app.SaveAs = csv
            app.Do(Sub(f) f.Button_savefile.PerformClick())
        End Using

        Dim lines = File.ReadAllLines(csv)
        File.Delete(csv)
        Assert.Equal("日付,経過時間 [s],温度PV [℃],警報用センサーALPV[℃],MV[%],運転状態,エラー", lines(0))
        Assert.True(lines.Length > 9, "one row a sample")
        Dim elapsed = -1
        For Each row In lines.Skip(1)
            Dim cells = row.Split(","c)
            Assert.True(Date.TryParseExact(cells(0), "yyyy.MM.dd HH:mm:ss", Nothing, Globalization.DateTimeStyles.None, Nothing), cells(0))
            Assert.True(CInt(cells(1)) >= elapsed, row)
            elapsed = CInt(cells(1))
            Assert.Equal({"31", "29", "456", "2", "00000101"}, cells.Skip(2))
        Next
    End Sub

End Class
