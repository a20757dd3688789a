Imports System.IO

Public Class MeasurementTests
    Private Shared Function Output(name As String) As String
        Dim out = Path.Combine(Path.GetTempPath(), name)
        File.Delete(out)
        Return out
    End Function

    <Fact>
    Public Sub AMeasurementSavesPrintsSavesTheRecorderMemoryAndEnds()
        Using New Rig("8808")
            Dim out = Output("measure.dat")
            Dim waves = Directory.GetFiles(Path.GetTempPath(), "*Wev.Sdat")
            Assert.Equal(0, Rig.Measure(out, "0", "print", "card", "wave"))
            Using r As New BinaryReader(File.OpenRead(out))
                Assert.Equal(CSng(Format(Now, "yyMMdd")), r.ReadSingle())
                r.ReadInt16()
                Dim vt = Enumerable.Range(1, 256).Select(Function(k) r.ReadSingle()).ToArray()
                Assert.Equal(100.0, vt(0), 0)
                Assert.Equal(5.0, vt(4), 1)
                Assert.Equal(0.0, vt(2), 1)
            End Using
            Dim log = File.ReadAllLines(Rig.LogOf(0))
            Assert.Contains(":PRIN", log)
            Assert.Contains(log, Function(l) l.StartsWith(":FDISK:SAVE '") And l.EndsWith(".MEM',Bin,ALL"))
            Assert.NotEmpty(Directory.GetFiles(Path.GetTempPath(), "*Wev.Sdat").Except(waves))
        End Using
    End Sub

    <Fact>
    Public Sub ThreePhaseThreeMeterSavesItsRmsBlock()
        Using New Rig("8808")
            Dim out = Output("measure3m.dat")
            Assert.Equal(0, Rig.Measure(out, "4"))
            Dim d = File.ReadAllBytes(out)
            ' One record: date, time, 256 voltages, 256 currents and angles, 25 voltage angles, 3 + 3 RMS values.
            Assert.Equal(6 + 256 * 4 + 256 * 6 + 25 * 2 + 6 * 4, d.Length)
            ' Feeder 1's currents in the order 0, 2, 1: 10 A and their sum, each with 10 % of fifth harmonic.
            Dim irms = Enumerable.Range(0, 3).Select(Function(i) BitConverter.ToSingle(d, d.Length - 12 + 4 * i)).ToArray()
            Assert.Equal(10 * Math.Sqrt(1.01), irms(0), 0.02)
            Assert.Equal(17.32 * Math.Sqrt(1.01), irms(1), 0.02)
            Assert.Equal(10 * Math.Sqrt(1.01), irms(2), 0.02)
            Assert.DoesNotContain(File.ReadAllLines(Rig.LogOf(0)), Function(l) l.StartsWith(":FDISK:SAVE"))
        End Using
    End Sub
End Class
