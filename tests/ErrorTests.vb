''' <summary>
''' Checks that double-clicking Label_EMS_on shows Button_EMS and Button_re, that Button_EMS
''' answered Yes clears register 5010, and that Button_re turns Timer_getTemp back on.
''' </summary>
Public Class ErrorTests

    <Fact>
    Public Sub Job6_ReleaseShowsItsButtonsClearsTheControllersErrorsAndResumesPolling()
        Using app = Program.Connected("5010 1")
            app.Do(Sub(f) Program.Raise(f.Label_EMS_on, "OnDoubleClick"))
            Assert.True(app.Read(Function(f) f.Button_EMS.Visible And f.Button_re.Visible))

            app.Answer(DialogResult.Yes)
            app.Do(Sub(f) f.Button_EMS.PerformClick())
            Assert.Contains("エラー解除しました。", app.Messages)
            Assert.Equal("0", app.Read(Function(f) f.getPV("5010")))

            app.Do(Sub(f)
                       f.TabControl1.SelectedTab = f.TabPage3
                       f.Timer_getTemp.Enabled = False
                       f.Button_re.PerformClick()
                   End Sub)
            Assert.True(app.Read(Function(f) f.Timer_getTemp.Enabled))
        End Using
    End Sub

End Class
