Imports System.IO

Public Class TrendTests

    <Fact>
    Public Sub Job19_LogWhileAnErrorIsReleasedSaveTheCsvAndADisconnectEndsLogging()
        ' A unique temp name keeps runs from sharing a file. The file is deleted once it has been
        ' read.
        Dim csv As String = Path.Combine(Path.GetTempPath(), $"trend-{Guid.NewGuid()}.csv")
        ' Each CSV row must later show 31, 29, 63.7 (637 in tenths) and 2 from these registers,
        ' plus error bits 00000101 from 5010 = 5.
        Using app = Program.Connected("0000 31", "0008 29", "000E 637", "500A 2", "5010 5")
            ' Logging starts only after error polling has shown the code, so the first rows carry
            ' it.
            app.WaitFor(Function(f) f.Label_er2.ForeColor = Drawing.Color.Red)
            app.Do(Sub(f)
                       f.TabControl1.SelectedTab = f.TabPage6
                       f.ComboBox_interval.SelectedItem = "2s"
                   End Sub)
            ' "2s" sets the log timer to 2000 ms. Logging then starts at "1s".
            Assert.Equal(2000, app.Read(Function(f) f.Timer_log.Interval))
            app.Do(Sub(f)
                       f.ComboBox_interval.SelectedItem = "1s"
                       f.Button_start_log.PerformClick()
                   End Sub)
            ' The private data_time list holds one entry a sample, so its count measures how many
            ' samples have been logged.
            Dim samples = GetType(HAPmonitor_v2.HAPmonitor_v1).GetField("data_time", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            Dim count = Function(f As HAPmonitor_v2.HAPmonitor_v1) CType(samples.GetValue(f), List(Of Double)).Count
            app.WaitFor(Function(f) count(f) >= 4, 60)
            app.Answer(DialogResult.Yes)
            ' Releases the error by double-clicking Label_EMS_on and then pressing Button_EMS,
            ' with Yes queued. The count taken at that moment makes the next wait demand four
            ' samples after the release.
            Dim released = app.Read(Function(f)
                                        Program.Raise(f.Label_EMS_on, "OnDoubleClick")
                                        f.Button_EMS.PerformClick()
                                        Return count(f)
                                    End Function)
            app.WaitFor(Function(f) count(f) >= released + 4, 60)
            Assert.Matches("^\d+ s$", app.Read(Function(f) f.Label_time_elapsed.Text))
            ' A second click on the log button stops logging.
            app.Do(Sub(f) f.Button_start_log.PerformClick())
            Assert.False(app.Read(Function(f) f.Timer_log.Enabled))

            ' The save dialog is answered with this path. The CSV is written, logging is
            ' restarted, and connect is pressed twice; after that the button must read 記録開始 again.
            app.SaveAs = csv
            app.Do(Sub(f)
                       f.Button_savefile.PerformClick()
                       f.Button_start_log.PerformClick()
                       Program.Press(f.Button_COMconnect)
                       Program.Press(f.Button_COMconnect)
                   End Sub)
            Assert.Equal("記録開始", app.Read(Function(f) f.Button_start_log.Text))
        End Using

        Dim lines = File.ReadAllLines(csv)
        File.Delete(csv)
        Assert.Equal("日付,経過時間 [s],温度PV [℃],警報用センサーALPV[℃],MV[%],運転状態,エラー", lines(0))
        ' At least eight samples were awaited, four before and four after the release, plus the
        ' header line.
        Assert.True(lines.Length > 8, "one row a sample")
        Dim elapsed = -1
        Dim errors As New List(Of String)
        For Each row In lines.Skip(1)
            Dim cells = row.Split(","c)
            ' A null format provider means the current culture.
            Assert.True(Date.TryParseExact(cells(0), "yyyy.MM.dd HH:mm:ss", Nothing, Globalization.DateTimeStyles.None, Nothing), cells(0))
            ' Elapsed seconds may repeat between rows but never go back.
            Assert.True(CInt(cells(1)) >= elapsed, row)
            elapsed = CInt(cells(1))
            Assert.Equal({"31", "29", "63.7", "2"}, cells.Skip(2).Take(4))
            errors.Add(cells(6))
        Next
        ' The code set before the release shows on the first rows, the cleared code on the rest.
        Assert.Equal({"00000101", "00000000"}, errors.Distinct())
    End Sub

End Class
