Imports HAPmonitor_v2

Public Class ProgramStepTests

    ''' <summary>
    ''' Searches every nested control for the step grid named by its number and takes the first
    ''' match, so a step with no grid fails here with an index error rather than returning Nothing.
    ''' </summary>
    Private Shared Function Grid(f As HAPmonitor_v1, n As Integer) As DataGridView
        Return CType(f.Controls.Find("DataGridView_STP" & n, True)(0), DataGridView)
    End Function

    Private Shared Sub Press(f As HAPmonitor_v1, n As Integer, action As String)
        ' The button name is built the same way: action "read" or "write" and step 3 give
        ' Button_write_STP3.
        Program.Press(CType(f.Controls.Find("Button_" & action & "_STP" & n, True)(0), Button))
    End Sub

    <Fact>
    Public Sub Job14_Steps2To7_ReadThenWriteTheStepTime()
        ' Each string pairs a register address with its starting value: steps 2 to 7 get 12 to 17
        ' at 1300 to 1800.
        Using app = Program.Connected("1300 12", "1400 13", "1500 14", "1600 15", "1700 16", "1800 17")
            For n = 2 To 7
                ' Copies the loop variable so every lambda below captures a value fixed for this
                ' pass.
                Dim stp = n
                ' Hex gives the four-digit key getPV uses: step 2 gives &H1100 + &H200 = &H1300,
                ' shown as "1300".
                Dim address = Hex(&H1100 + stp * &H100)
                app.Do(Sub(f) Press(f, stp, "read"))
                Assert.Equal(CStr(10 + stp), app.Read(Function(f) Grid(f, stp).Rows(0).Cells(3).Value))

                ' Column 4 takes the entry and column 3 shows the current value, so after the
                ' write both the register and the grid must hold 100 + step, e.g. "105" at 1600
                ' for step 5.
                app.Do(Sub(f)
                           Grid(f, stp).Rows(0).Cells(4).Value = CStr(100 + stp)
                           Press(f, stp, "write")
                       End Sub)
                Assert.Equal(CStr(100 + stp), app.Read(Function(f) f.getPV(address)))
                Assert.Equal(CStr(100 + stp), app.Read(Function(f) Grid(f, stp).Rows(0).Cells(3).Value))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Job14_StepTimeOutOfRangeIsRefusedAndNotWritten()
        ' Step 3 keeps its time at 1400, so its seeded 14 must survive a refused write.
        Using app = Program.Connected("1400 14")
            app.Do(Sub(f)
                       Grid(f, 3).Rows(0).Cells(4).Value = "6000"
                       Press(f, 3, "write")
                   End Sub)
            Assert.Contains("ステップ3［PtM］設定範囲外です。正しい値を入力してください。", app.Messages)
            Assert.Equal("14", app.Read(Function(f) f.getPV("1400")))
        End Using
    End Sub

    <Fact>
    Public Sub Job15_EnteringAStep4CellShowsThatRowsHelp()
        Using app = Program.Connected()
            app.Do(Sub(f)
                       Program.Show(f.DataGridView_STP4)
                       ' Moving the current cell to row 1 of step 4 is what puts that row's help
                       ' into RichTextBox1.
                       f.DataGridView_STP4.CurrentCell = f.DataGridView_STP4.Rows(1).Cells(4)
                   End Sub)
            Assert.StartsWith("名称：ステップ4 運転状態設定（Con）", app.Read(Function(f) f.RichTextBox1.Text))
        End Using
    End Sub

End Class
