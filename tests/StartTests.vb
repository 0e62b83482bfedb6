Imports System.IO.Ports

Public Class StartTests

    <Fact>
    Public Sub Job1_SplashThenMainWindowWithConnectionPageAndClock()
        Using app As New Program()
            Dim form = app.Form
            Assert.Equal("HAPmonitor_ver.02.00", form.Text)
            Assert.Equal({"TabPage1"}, form.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
            Assert.Equal(SerialPort.GetPortNames(), form.ComboBox_comport.Items.Cast(Of String))
            Assert.Equal(New Drawing.Size(1098, 701), form.Size)
            Program.Pump(200)
            Assert.Matches("^\d{4}/\d\d/\d\d \d\d:\d\d:\d\d$", form.Label_time.Text)
        End Using
    End Sub

End Class
