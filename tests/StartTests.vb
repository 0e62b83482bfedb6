Imports System.IO.Ports

Public Class StartTests

    <Fact>
    Public Sub Job1_SplashThenMainWindowWithConnectionPageAndClock()
        Using app As New Program()
            Assert.Equal("HAPmonitor_ver.02.00", app.Read(Function(f) f.Text))
            Assert.Equal({"TabPage1"}, app.Read(Function(f) f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()))
            Assert.Equal(SerialPort.GetPortNames().OrderBy(Function(p) p), app.Read(Function(f) f.ComboBox_comport.Items.Cast(Of String).OrderBy(Function(p) p).ToArray()))
            Assert.Equal(New Drawing.Size(1098, 701), app.Read(Function(f) f.Size))
            app.WaitFor(Function(f) f.Label_time.Text.Contains(":"))
            Assert.Matches("^\d{4}/\d\d/\d\d \d\d:\d\d:\d\d$", app.Read(Function(f) f.Label_time.Text))
        End Using
    End Sub

End Class
