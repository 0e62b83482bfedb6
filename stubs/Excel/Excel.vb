' Stand-in for Excel's interop assembly (Microsoft.Office.Interop.Excel): there is no Excel and no
' COM here. It keeps the cells it is given, and SaveAs writes them as text rows, one line a row,
' the cells separated by commas.
Imports System.IO

Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Public Property DisplayAlerts As Boolean = True
        Public ReadOnly Property Workbooks As New Workbooks

        ''' <summary>
        ''' Quit does nothing in this stub, while Excel's Quit shuts the application down.
        ''' </summary>
        Public Sub Quit()
        End Sub
    End Class

    Public Class Workbooks
        Public Function Add() As _Workbook
            Return New _Workbook
        End Function
    End Class

    Public Class _Workbook
        Public ReadOnly Property Worksheets As New Sheets

        Public Sub SaveAs(fileName As String)
            Using writer As New StreamWriter(fileName)
                For Each sheet As _Worksheet In Worksheets.Items
                    Dim rows As Integer = 0, columns As Integer = 0
                    For Each key As Tuple(Of Integer, Integer) In sheet.Values.Keys
                        rows = Math.Max(rows, key.Item1)
                        columns = Math.Max(columns, key.Item2)
                    Next
                    For row As Integer = 1 To rows
                        Dim line(columns - 1) As String
                        For column As Integer = 1 To columns
                            line(column - 1) = Convert.ToString(sheet.Cells(row, column))
                        Next
                        writer.WriteLine(String.Join(",", line))
                    Next
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Close does nothing here either; in Excel it closes the workbook.
        ''' </summary>
        Public Sub Close()
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Items As New List(Of _Worksheet) From {New _Worksheet}

        ' Sheets are numbered from 1, as in Excel.
        Public Function Item(index As Integer) As _Worksheet
            Return Items(index - 1)
        End Function
    End Class

    Public Class _Worksheet
        Friend ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Object)

        Public Property Cells(row As Integer, column As Integer) As Object
            Get
                Dim value As Object = Nothing
                Values.TryGetValue(Tuple.Create(row, column), value)
                Return value
            End Get
            Set(value As Object)
                Values(Tuple.Create(row, column)) = value
            End Set
        End Property
    End Class

End Namespace
