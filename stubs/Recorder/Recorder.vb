' Stand-in for one HIOKI memory recorder (8808, 8835, 8841, 8842 or MR8880) on RS-232C, for a
' machine that has none. socat joins its standard input and output to a pseudo-terminal that the
' program opens as a serial port. It answers the commands the program sends and records every
' command it gets in a log file, so that a run can be checked.
'
'   Recorder.exe MODEL LOGFILE [CHn=RMS[@DEG][,ORDER:PCT]...[/RANGE]]... [FREE=BYTES] [HZ=50]
'
' Each channel measures RMS volts of fundamental at phase DEG plus the harmonics given in percent
' of it, and starts on RANGE (volts per division). CH1 rises through 0 at the pre-trigger point.
' The recorder has four input channels, or as many as the highest CHn given.
Imports System.IO

Module Recorder
    Private ReadOnly ranges As New Dictionary(Of Integer, Double)
    Private ReadOnly ymag As New Dictionary(Of Integer, String)
    Private ReadOnly waves As New Dictionary(Of Integer, List(Of Double()))
    Private model As String, log As StreamWriter, output As Stream
    Private tdiv As Double = 0.002, shot As Integer = 20, pret As Double = 5, hz As Double = 50
    Private free As String = "3145728", pointCh As Integer = 1, point As Integer

    Sub Main(args() As String)
        model = args(0)
        log = New StreamWriter(args(1), True) With {.AutoFlush = True}
        For Each a In args.Skip(2)
            Dim kv = a.Split("="c)
            If kv(0) = "FREE" Then free = kv(1) : Continue For
            If kv(0) = "HZ" Then hz = Val(kv(1)) : Continue For
            Dim ch As Integer = Val(kv(0).Substring(2))
            Dim spec = kv(1).Split("/"c)
            If spec.Length > 1 Then ranges(ch) = Val(spec(1))
            Dim parts = spec(0).Split(","c)
            Dim f = parts(0).Split("@"c)
            Dim w As New List(Of Double()) From {New Double() {1, Val(f(0)), If(f.Length > 1, Val(f(1)), 0)}}
            For Each h In parts.Skip(1)
                Dim o = h.Split(":"c)
                w.Add(New Double() {Val(o(0)), Val(f(0)) * Val(o(1)) / 100, If(f.Length > 1, Val(f(1)), 0) * Val(o(0))})
            Next
            waves(ch) = w
        Next
        output = Console.OpenStandardOutput()
        Dim input = Console.OpenStandardInput()
        Dim line As New Text.StringBuilder
        Do
            Dim b As Integer
            Try
                b = input.ReadByte()
            Catch ex As IOException
                b = -1
            End Try
            If b < 0 Then Exit Do
            If b = 10 Then
                Dim cmd = line.ToString().TrimEnd(vbCr)
                line.Clear()
                log.WriteLine(cmd)
                For Each c In cmd.Split(";"c)
                    Answer(c.Trim())
                Next
            Else
                line.Append(ChrW(b))
            End If
        Loop
    End Sub

    Private Sub Reply(answer As String)
        Send(Text.Encoding.ASCII.GetBytes(answer & vbCrLf))
    End Sub

    ''' <summary>Writes to the line; once the far end has gone the stand-in ends.</summary>
    Private Sub Send(bytes() As Byte)
        Try
            output.Write(bytes, 0, bytes.Length)
            output.Flush()
        Catch ex As IOException
            End
        End Try
    End Sub

    Private Function Channel(arg As String) As Integer
        Return Val(arg.Substring(arg.IndexOf("CH") + 2))
    End Function

    Private Function RangeOf(ch As Integer) As Double
        Return If(ranges.ContainsKey(ch), ranges(ch), 10)
    End Function

    Private Sub Answer(c As String)
        Dim sp = c.IndexOf(" "c)
        Dim head = If(sp < 0, c, c.Substring(0, sp)).TrimStart(":"c).ToUpperInvariant()
        Dim arg = If(sp < 0, "", c.Substring(sp + 1).Trim())
        Select Case head
            Case "*IDN?" : Reply("HIOKI," & model & ",0,V1.00")
            Case "*OPT?" : Reply(String.Concat(Enumerable.Repeat("1,", Math.Max(4, If(waves.Count = 0, 0, waves.Keys.Max())))))
            Case "FDISK:FREE?" : Reply(free)
            Case "*OPC?" : Reply("1")
            Case "STAR" : Threading.Thread.Sleep(CInt(shot * tdiv * 1000) + 100)
            Case "CONF:TDIV" : tdiv = Val(arg)
            Case "CONF:SHOT" : shot = Val(arg)
            Case "TRIG:PRET" : pret = Val(arg)
            Case "UNIT:RANG" : ranges(Channel(arg)) = Val(arg.Split(","c)(1))
            Case "UNIT:RANG?" : Reply("CH" & Channel(arg) & "," & RangeOf(Channel(arg)))
            Case "DISP:YMAG" : ymag(Channel(arg)) = arg.Split(","c)(1)
            Case "DISP:YMAG?" : Reply(If(ymag.ContainsKey(Channel(arg)), ymag(Channel(arg)), "X1"))
            Case "MEM:POIN"
                pointCh = Channel(arg)
                point = Val(arg.Split(","c)(1))
            Case "MEM:BDAT?" : Samples(CInt(Val(arg)))
        End Select
    End Sub

    ''' <summary>Two header bytes and n samples from the memory pointer on, which then moves on by n.</summary>
    Private Sub Samples(n As Integer)
        Dim perDiv As Integer = If(model = "8808", 80, 100)
        ' Counts per volt of range, as the program's FFT divides them out.
        Dim keta As Integer = If(model.EndsWith("8880"), 640, If(model = "8841" Or model = "8842", 80, 160))
        Dim buf(2 * n + 1) As Byte
        buf(0) = Asc("#") : buf(1) = Asc("0")
        For i = 0 To n - 1
            Dim t As Double = (point + i - shot * perDiv * pret / 100) * tdiv / perDiv
            Dim v As Double = 0
            If waves.ContainsKey(pointCh) Then
                For Each h In waves(pointCh)
                    v += h(1) * Math.Sqrt(2) * Math.Sin(2 * Math.PI * h(0) * hz * t - h(2) * Math.PI / 180)
                Next
            End If
            Dim s As Integer = CInt(Math.Round(v / RangeOf(pointCh) * keta))
            If keta = 640 Then
                s = Math.Max(-8192, Math.Min(8191, s)) + &H2000
                buf(2 + 2 * i) = s \ 256 : buf(3 + 2 * i) = s Mod 256
            Else
                s = Math.Max(-2048, Math.Min(2047, s))
                buf(2 + 2 * i) = (s >> 8) And &HF : buf(3 + 2 * i) = s And &HFF
            End If
        Next
        point += n
        Send(buf)
    End Sub
End Module
