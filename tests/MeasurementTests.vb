Imports System.IO

Public Class MeasurementTests
    ''' <summary>Runs Child in a process of its own against the rig; returns its exit code.</summary>
    Private Shared Function Measure(ParamArray args() As String) As Integer
        Dim si As New ProcessStartInfo("mono", Path.Combine(Rig.Dir, "H88xxRSNet.Tests.exe") & " " & String.Join(" ", args)) With {.UseShellExecute = False}
        Using p = Process.Start(si)
            If Not p.WaitForExit(180000) Then p.Kill()
            Return p.ExitCode
        End Using
    End Function

    <Fact>
    Public Sub AOneMinuteMeasurementSavesPrintsAndEnds()
        Using New Rig("8808")
            Dim out = Path.Combine(Path.GetTempPath(), "measure.dat")
            File.Delete(out)
            Assert.Equal(0, Measure(out, "0", "print", "card"))
            Using r As New BinaryReader(File.OpenRead(out))
                Assert.Equal(CSng(Format(Now, "yyMMdd")), r.ReadSingle())
                r.ReadInt16()
                Dim vt = Enumerable.Range(1, 256).Select(Function(k) r.ReadSingle()).ToArray()
                Assert.InRange(vt(0), 98, 102)
                Assert.InRange(vt(4), 4.5, 5.5)
                Assert.InRange(vt(2), 0, 0.5)
            End Using
            Dim log = File.ReadAllLines(Rig.LogOf(0))
            Assert.Contains(":PRIN", log)
            Assert.Contains(log, Function(l) l.StartsWith(":FDISK:SAVE '") And l.EndsWith(".MEM',Bin,ALL"))
        End Using
    End Sub
End Class
