Imports System.IO.Ports

Public Class StartTests

    <Fact>
    Public Sub Job1_SplashThenMainWindowWithConnectionPageAndClock()
        ' Without Connected there is no link yet, so only the connection page, TabPage1, is
        ' present.
        Using app As New Program()
            Assert.Equal("HAPmonitor_ver.02.00", app.Read(Function(f) f.Text))
            Assert.Equal({"TabPage1"}, app.Read(Function(f) f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()))
            ' Both lists are sorted before comparing, because the combo box may list ports in a
            ' different order.
            Assert.Equal(SerialPort.GetPortNames().OrderBy(Function(p) p), app.Read(Function(f) f.ComboBox_comport.Items.Cast(Of String).OrderBy(Function(p) p).ToArray()))
            ' The window manager may add a pixel or two of frame to the size the program sets.
            Dim size = app.Read(Function(f) f.Size)
            ' Accepts 1098 to 1109 in width and 701 to 712 in height.
            Assert.True(size.Width >= 1098 And size.Width < 1110 And size.Height >= 701 And size.Height < 713, size.ToString())
            ' Waits for the first clock tick before checking the full date and time format.
            app.WaitFor(Function(f) f.Label_time.Text.Contains(":"))
            Assert.Matches("^\d{4}/\d\d/\d\d \d\d:\d\d:\d\d$", app.Read(Function(f) f.Label_time.Text))
        End Using
    End Sub

End Class
