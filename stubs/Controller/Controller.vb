' Stand-in for the hot-air generator's temperature controller (a device): NOT the real thing.
' It answers the Modbus ASCII frames of the monitor program (as getPV and SetSV in
' src/HAPmonitor_v1.5.vb write them) from a table of registers, so the program can be run
' without the device.
'
' Usage: mono Controller.exe registers.txt
' Frames are read from standard input and each reply is written to standard output in one write.

Imports System.Collections.Generic
Imports System.IO

Module Controller

    Private regs As New Dictionary(Of Integer, Integer)
    Private dataFile As String

    ' Reads the data file: one register per line, "ADDR VALUE" (ADDR in hex, VALUE signed decimal);
    ' blank lines, lines starting with # and anything after the value are ignored.
    Private Sub LoadRegisters()
        regs.Clear()
        For Each raw As String In File.ReadAllLines(dataFile)
            Dim line As String = raw.Trim()
            If line = "" OrElse line.StartsWith("#") Then Continue For
            Dim parts() As String = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            regs(Convert.ToInt32(parts(0), 16)) = Integer.Parse(parts(1))
        Next
    End Sub

    Private Function GetReg(addr As Integer) As Integer
        Dim v As Integer = 0
        regs.TryGetValue(addr, v)
        Return v
    End Function

    ' Stores a written value and applies the few rules the program reads back.
    Private Sub SetReg(addr As Integer, value As Integer)
        regs(addr) = value
        Select Case addr
            Case &H5004, &H5006, &H5008
                If value = 1 Then
                    regs(&H500A) = (addr - &H5004) \ 2 + 1
                ElseIf value = 0 Then
                    regs(&H500A) = 0
                End If
            Case &H5014
                If value = 1 Then
                    regs(&H5010) = 0
                    regs(&H5012) = 0
                End If
            Case &H2006, &H2008, &H200A
                If value = 1 Then regs(addr - 6) = 0
            Case &H546
                If value = 1 Then LoadRegisters()
        End Select
    End Sub

    ' Builds ":" + hex of the bytes + LRC + CR LF.
    Private Function MakeFrame(data As List(Of Byte)) As Byte()
        Dim sum As Integer = 0
        Dim sb As New System.Text.StringBuilder(":")
        For Each b As Byte In data
            sum += b
            sb.Append(b.ToString("X2"))
        Next
        sb.Append(((256 - (sum And &HFF)) And &HFF).ToString("X2"))
        sb.Append(vbCrLf)
        Return System.Text.Encoding.ASCII.GetBytes(sb.ToString())
    End Function

    ' Returns the reply to one frame (text between ":" and CR LF), or Nothing for no reply.
    Private Function Answer(hex As String) As Byte()
        If hex.Length < 8 OrElse hex.Length Mod 2 <> 0 Then Return Nothing
        Dim b As New List(Of Byte)
        Dim sum As Integer = 0
        For i As Integer = 0 To hex.Length - 2 Step 2
            Dim v As Byte
            If Not Byte.TryParse(hex.Substring(i, 2), Globalization.NumberStyles.AllowHexSpecifier, Nothing, v) Then Return Nothing
            b.Add(v)
            sum += v
        Next
        If (sum And &HFF) <> 0 Then Return Nothing ' wrong LRC: no reply
        b.RemoveAt(b.Count - 1)

        Dim slave As Byte = b(0)
        Dim func As Byte = b(1)
        Dim addr As Integer = b(2) * 256 + b(3)
        Dim reply As New List(Of Byte) From {slave, func}
        If func = &H3 AndAlso b.Count = 6 Then
            Dim value As Integer = GetReg(addr)
            reply.Add(4)
            reply.Add(CByte((value >> 8) And &HFF))
            reply.Add(CByte(value And &HFF))
            reply.Add(CByte((value >> 24) And &HFF))
            reply.Add(CByte((value >> 16) And &HFF))
        ElseIf func = &H10 AndAlso b.Count = 11 Then
            Dim low As Integer = b(7) * 256 + b(8)
            Dim high As Integer = b(9) * 256 + b(10)
            SetReg(addr, (high << 16) Or low)
            reply.AddRange(New Byte() {b(2), b(3), b(4), b(5)})
        Else
            Return Nothing
        End If
        Return MakeFrame(reply)
    End Function

    Sub Main(args() As String)
        dataFile = If(args.Length > 0, args(0), "registers.txt")
        LoadRegisters()
        Dim input As Stream = Console.OpenStandardInput()
        Dim output As Stream = Console.OpenStandardOutput()
        Dim line As New System.Text.StringBuilder()
        Dim inFrame As Boolean = False
        Dim buf(255) As Byte
        Do
            Dim n As Integer = input.Read(buf, 0, buf.Length)
            If n <= 0 Then Exit Do
            For i As Integer = 0 To n - 1
                Dim c As Char = ChrW(buf(i))
                If c = ":"c Then
                    line.Clear() ' a new frame starts
                    inFrame = True
                ElseIf Not inFrame Then
                    ' bytes outside a frame are ignored
                ElseIf c = vbLf AndAlso line.Length > 0 AndAlso line(line.Length - 1) = vbCr Then
                    Dim reply() As Byte = Answer(line.ToString(0, line.Length - 1))
                    If reply IsNot Nothing Then
                        output.Write(reply, 0, reply.Length)
                        output.Flush()
                    End If
                    line.Clear()
                    inFrame = False
                Else
                    line.Append(c)
                End If
            Next
        Loop
    End Sub

End Module
