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

    <Fact>
    Public Sub FeederTwoOnAnMR8880ReadsItsOwnCurrents()
        ' Feeder 2 takes the MR8880's CH1 and CH2 (100 V, and 90 V at 60 degrees) at 10 A a volt, as feeder 1.
        ' Main_loop (単相2線) saves CH1's fundamental; Main_Loop3M (三相3M) the mean of both and their sum.
        Dim i1 = 1000, i2 = 900, i3 = Math.Sqrt(1000 ^ 2 + 900 ^ 2 + 1000 * 900)
        For Each m In {"0", "4"}
            Using New Rig("8808", "MR8880")
                Dim out = Output("measure2f.dat")
                Assert.Equal(0, Rig.Measure(out, m, "two"))
                Dim d = File.ReadAllBytes(out)
                ' Date, time, 256 voltages, then each feeder's 256 currents and 256 angles.
                Assert.Equal(If(m = "0", i1, (i1 + i2 + i3) / 3), BitConverter.ToSingle(d, 6 + 256 * 4 + 256 * 6), 1.0)
                If m = "4" Then
                    ' The RMS block ends with feeder 2's currents in the order 0, 2, 1, each with 5 % of fifth harmonic.
                    Dim irms = Enumerable.Range(0, 3).Select(Function(i) BitConverter.ToSingle(d, d.Length - 12 + 4 * i)).ToArray()
                    Assert.Equal(i1 * Math.Sqrt(1.0025), irms(0), 1.0)
                    Assert.Equal(i3 * Math.Sqrt(1.0025), irms(1), 1.0)
                    Assert.Equal(i2 * Math.Sqrt(1.0025), irms(2), 1.0)
                End If
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AFixedFrequencyTakesOnePeriodOfIt()
        ' An 8841 (100 samples a division) at 60 Hz with 60Hz固定: 100 V line voltages, balanced, with
        ' 5 % of fifth harmonic. Main_loop (単相2線) saves CH1's; Main_Loop3M (三相3M) the phase voltage.
        For Each m In {"0", "4"}
            Using New Rig(Rig.Waves.Replace("CH2=90", "CH2=100") & " HZ=60", {"8841"})
                Dim out = Output("measurefixed.dat")
                Assert.Equal(0, Rig.Measure(out, m, "60Hz"))
                Dim d = File.ReadAllBytes(out)
                Dim v = If(m = "0", 100, 100 / Math.Sqrt(3))
                Assert.Equal(v, BitConverter.ToSingle(d, 6), 0.1)
                Assert.Equal(v / 20, BitConverter.ToSingle(d, 6 + 4 * 4), 0.05)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub AnInstantaneousReadingSavesTheAngleAnAverageOfItDoes()
        ' Two feeders with 重畳角保存: a record ends with the current angles, which take every feeder's power.
        Dim angles = Function(args() As String)
                         Using New Rig("8808", "MR8880")
                             Dim out = Output("measureangles.dat")
                             Assert.Equal(0, Rig.Measure({out, "0", "two", "angles"}.Concat(args).ToArray()))
                             Dim d = File.ReadAllBytes(out)
                             Return d.Skip(d.Length - 25 * 2).ToArray()
                         End Using
                     End Function
        Assert.Equal(angles({}), angles({"instant"}))
    End Sub

    <Fact>
    Public Sub TheWiringCheckRangesEachCurrentPairTogether()
        ' 三相2M: feeder 1's 5 A currents at 30 and 90 degrees give a third of 8.66 A; it saves their mean.
        ' Feeder 2's 900 and 1000 A on the MR8880 are over the limit at the wiring check.
        Using New Rig(Rig.Waves.Replace("CH3=1", "CH3=0.5").Replace("CH4=1", "CH4=0.5"), {"8808", "MR8880"})
            Dim out = Output("measure2m.dat")
            Assert.Equal(0, Rig.Measure(out, "2", "two"))
            Assert.Equal((5 + 5 + 8.66) / 3, BitConverter.ToSingle(File.ReadAllBytes(out), 6 + 256 * 4), 0.05)
        End Using
    End Sub
End Class
