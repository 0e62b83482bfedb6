' Stand-in for the framework's chart control (System.Windows.Forms.DataVisualization), which Mono
' does not implement. It holds only what the program's designer sets, and paints the title and
' the chart area's frame with its grid and axis titles.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Line = 3
    End Enum

    Public Class Grid
        Public Property LineColor As Color = Color.Black
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class Axis
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
        Public Property Title As String = ""
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
    End Class

    Public Class Legend
        Public Property Enabled As Boolean = True
        Public Property Name As String = ""
    End Class

    Public Class Series
        Public Property ChartArea As String = ""
        ''' <summary>
        ''' A new series is a line chart in this stub, whereas the library's Series starts out as a
        ''' column chart.
        ''' </summary>
        Public Property ChartType As SeriesChartType = SeriesChartType.Line
        Public Property Legend As String = ""
        Public Property Name As String = ""
    End Class

    Public Class Title
        Public Property Name As String = ""
        Public Property Text As String = ""
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New Collection(Of Series)
        Public ReadOnly Property Titles As New Collection(Of Title)

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub

        ''' <summary>
        ''' No series points, legends or axis value labels are drawn here, unlike the library's
        ''' Chart, which plots each series' data inside its chart area.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim top As Integer = 5
            For Each t As Title In Titles
                Dim size As SizeF = g.MeasureString(t.Text, Font)
                g.DrawString(t.Text, Font, Brushes.Black, (Width - size.Width) / 2, top)
                top += CInt(size.Height) + 2
            Next
            If ChartAreas.Count = 0 Then Return
            Dim area As ChartArea = ChartAreas(0)
            Dim frame As New Rectangle(50, top + 10, Width - 70, Height - top - 50)
            If frame.Width <= 0 OrElse frame.Height <= 0 Then Return

            ' Grid lines: five divisions on each axis.
            Using penX As New Pen(area.AxisX.MajorGrid.LineColor), penY As New Pen(area.AxisY.MajorGrid.LineColor)
                For i As Integer = 1 To 4
                    Dim x As Integer = frame.Left + frame.Width * i \ 5
                    Dim y As Integer = frame.Top + frame.Height * i \ 5
                    g.DrawLine(penX, x, frame.Top, x, frame.Bottom)
                    g.DrawLine(penY, frame.Left, y, frame.Right, y)
                Next
            End Using
            g.DrawRectangle(Pens.Black, frame)

            Dim xTitle As SizeF = g.MeasureString(area.AxisX.Title, Font)
            g.DrawString(area.AxisX.Title, Font, Brushes.Black, AlongAxis(area.AxisX.TitleAlignment, frame.Left, frame.Right, xTitle.Width), frame.Bottom + 20)
            Dim yTitle As SizeF = g.MeasureString(area.AxisY.Title, Font)
            Dim state = g.Save()
            g.TranslateTransform(5, AlongAxis(area.AxisY.TitleAlignment, frame.Bottom, frame.Top, -yTitle.Width))
            g.RotateTransform(-90)
            g.DrawString(area.AxisY.Title, Font, Brushes.Black, 0, 0)
            g.Restore(state)
        End Sub

        ' Near puts a title at the start of the axis, Far at its end, Center in the middle.
        Private Shared Function AlongAxis(alignment As StringAlignment, start As Integer, finish As Integer, length As Single) As Single
            Select Case alignment
                Case StringAlignment.Near
                    Return start
                Case StringAlignment.Far
                    Return finish - length
                Case Else
                    Return (start + finish - length) / 2
            End Select
        End Function

    End Class

End Namespace
