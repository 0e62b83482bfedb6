Public Class ConnectTests

    ''' <summary>
    ''' Names of the tabs now in TabControl1, in their order, so a test can compare the whole set
    ''' the form shows at once.
    ''' </summary>
    Private Shared Function Pages(f As HAPmonitor_v2.HAPmonitor_v1) As String()
        Return f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()
    End Function

    <Fact>
    Public Sub Job4_ConnectShowsPagesLocksSettingsFillsGrids_DisconnectRestores()
        Using app = Program.Connected()
            Assert.Contains("接続しました。", app.Messages)
            ' Connecting adds the six other pages in exactly this order after TabPage1.
            Assert.Equal({"TabPage1", "TabPage2", "TabPage3", "TabPage7", "TabPage4", "TabPage9", "TabPage6"}, app.Read(AddressOf Pages))
            ' Or evaluates all three, so False means the baud rate, slave address and port boxes
            ' are all disabled.
            Assert.False(app.Read(Function(f) f.ComboBox_BaudRate.Enabled Or f.NumericUpDown_slaveAdr.Enabled Or f.ComboBox_comport.Enabled))
            Assert.True(app.Read(Function(f) f.Timer_getTemp.Enabled))
            Assert.Equal("SV", app.Read(Function(f) f.DataGridView_opdisp.Rows(0).Cells(1).Value))
            Assert.NotNull(app.Read(Function(f) f.DataGridView_SET1.Rows(0).Cells(0).Value))

            ' The same button disconnects when it is pressed while connected.
            app.Do(Sub(f) f.Button_COMconnect.PerformClick())
            Assert.Equal({"TabPage1"}, app.Read(AddressOf Pages))
            Assert.True(app.Read(Function(f) f.ComboBox_comport.Enabled And Not f.SerialPort1.IsOpen))

            ' The line drops while connected: every read now throws, and the error poll must still
            ' find the drop.
            app.Do(Sub(f) f.Button_COMconnect.PerformClick())
            Program.StopController()
            ' The error poll gets up to WaitFor's default 30 seconds to close the port and fall
            ' back to TabPage1.
            app.WaitFor(Function(f) Not f.SerialPort1.IsOpen And f.TabControl1.TabPages.Count = 1)
            Assert.Contains(app.Messages, Function(m) m.StartsWith("通信が切断されました。"))
        End Using
    End Sub

    <Fact>
    Public Sub Job4_PortWithoutComInItsNameIsNotOpened()
        Using app As New Program()
            ' The stand-in's own pseudo-terminal opens as a port, but has no "COM" in its name.
            Program.StartController()
            Dim pty = Process.Start(New ProcessStartInfo("readlink", Program.Port) With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd().Trim()
            app.Do(Sub(f)
                       f.ComboBox_comport.Items.Add(pty)
                       f.ComboBox_comport.SelectedItem = pty
                       f.Button_COMconnect.PerformClick()
                   End Sub)
            Assert.False(app.Read(Function(f) f.SerialPort1.IsOpen))
            Assert.Equal({"TabPage1"}, app.Read(AddressOf Pages))
            ' The caption stays 接続 because no connection was made.
            Assert.Equal("接続", app.Read(Function(f) f.Button_COMconnect.Text))
        End Using
    End Sub

End Class
