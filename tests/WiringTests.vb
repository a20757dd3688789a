Imports System.IO
Imports H88xxRS_Net

Public Class WiringTests
    ''' <summary>Form01 with a named output file, ready to start, with the recorders of the first n slots.</summary>
    Private Shared Function Ready(rig As Rig, Optional n As Integer = 1) As Form01
        Dim f = Rig.Settings(n)
        rig.SaveAs = Path.Combine(Path.GetTempPath(), "wiring.dat")
        File.Delete(rig.SaveAs)
        f.Command10.PerformClick()
        Rig.WaitFor(Function() f.Command4.Enabled, 7)
        Return f
    End Function

    Private Shared Function Checked(w As Form02) As Boolean
        Return Rig.WaitFor(Function() w.Label2.Text.EndsWith("結線はこのままでよいですか"), 30)
    End Function

    ''' <summary>Form03, once f's period is ten minutes longer and its wiring check is accepted.</summary>
    Private Shared Function Measuring(f As Form01) As Form03
        For i = 1 To 10
            f.Command2(1).PerformClick()
        Next
        f.Command4.PerformClick()
        Dim w = H88xxRS_Net.My.MyProject.Forms.Form02
        Assert.True(Checked(w))
        w._Command1_1.PerformClick()
        Return H88xxRS_Net.My.MyProject.Forms.Form03
    End Function

    <Fact>
    Public Sub TheWiringCheckMeasuresAndCancelArmsTheRecordersForAnotherStart()
        Using rig As New Rig("8808")
            Dim f = Ready(rig)
            f.Command4.PerformClick()
            Dim w = H88xxRS_Net.My.MyProject.Forms.Form02
            Assert.True(Checked(w))
            Assert.Equal("基本波周波数 50.00Hz", w.Label4.Text)
            ' PT 60 times 100 V with 5 % of fifth harmonic; 1 V on the 0.1 Ω shunt with 10 %.
            Assert.Equal(6007.5, Val(Mid(w.Label2.Text, InStr(w.Label2.Text, "Vr-s=") + 5)), 3.0)
            Assert.Equal(10.05, Val(Mid(w.Label2.Text, InStr(w.Label2.Text, "I1r=") + 4)), 0.1)
            Assert.True(w.Picture1.Visible)
            Assert.Contains(":TRIG:MODE SING;:TRIG:PRET 5;*OPC?", File.ReadAllLines(Rig.LogOf(0)))
            w._Command1_0.PerformClick()
            Assert.True(f.Visible)
            Assert.False(w.Visible)
            Assert.Contains(":FUNM MEM;:CONF:TDIV 2E-3;:CONF:SHOT 20", File.ReadAllLines(Rig.LogOf(0)))
            w.Label2.Text = ""
            Assert.True(Rig.WaitFor(Function() f.Command4.Enabled, 7))
            f.Command4.PerformClick()
            Assert.True(Checked(w))
            FileClose(2)
        End Using
    End Sub

    <Fact>
    Public Sub TheWiringCheckSpansOneCycleAt60Hz()
        Using rig As New Rig(Rig.Waves & " HZ=60", {"8808"})
            Ready(rig).Command4.PerformClick()
            Dim w = H88xxRS_Net.My.MyProject.Forms.Form02
            Assert.True(Checked(w))
            Assert.Equal("基本波周波数 60.00Hz", w.Label4.Text)
            FileClose(2)
        End Using
    End Sub

    <Fact>
    Public Sub RangingUpFromTwoTenthsGoesToHalfAVolt()
        Using rig As New Rig(Rig.Waves.Replace("1@30,5:10/0.5", "2@30,5:10/0.2").Replace("1@90,5:10/0.5", "2@90,5:10/0.2"), {"8808"})
            Ready(rig).Command4.PerformClick()
            Assert.True(Checked(H88xxRS_Net.My.MyProject.Forms.Form02))
            Dim log = Function() File.ReadAllText(Rig.LogOf(0))
            Assert.True(Rig.WaitFor(Function() log().Contains(":UNIT:RANG CH3,"), 10))
            Assert.Contains(":UNIT:RANG CH3,0.5", log())
            Assert.DoesNotContain(",0.4", log())
            FileClose(2)
        End Using
    End Sub

    Private Class StopLoop
        Inherits Exception
    End Class

    Private Shared Function Drawn(pic As PictureBox, colour As Integer) As Integer
        Dim bmp = DirectCast(pic.Image, Drawing.Bitmap)
        Dim c = Drawing.ColorTranslator.FromOle(QBColor(colour)).ToArgb()
        Dim n = 0
        For x = 0 To bmp.Width - 1 Step 2
            For y = 0 To bmp.Height - 1 Step 2
                If bmp.GetPixel(x, y).ToArgb() = c Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub AcceptedWiringStartsTheLoopWhichShowsEachDisplay()
        Using rig As New Rig("8808")
            Dim f = Ready(rig)
            f.Text2(0).Text = "1"
            Dim s = Measuring(f)
            Assert.True(s.Visible And Module1.fom03go)
            ' Data_print draws on a new image each pass; once a pass has shown one display the next is chosen.
            ' The loop leaves only through End, so a timer's exception takes the test out of it.
            Dim seen As New Dictionary(Of Integer, String())
            Dim shown As Object = s.Picture1.Image
            Dim watch As New Timer With {.Interval = 20, .Enabled = True}
            AddHandler watch.Tick, Sub()
                                       If s.Picture1.Image Is shown Then Exit Sub
                                       Dim i = s.Combo1.SelectedIndex
                                       Dim g = s.Grid01
                                       seen(Module1.pfdt) = If(g.Visible, {g(0, 0).Value, g(1, 0).Value, g(2, 0).Value, g(3, 0).Value, g(1, 2).Value, g(2, 2).Value}.Select(Function(v) CStr(v)).ToArray(),
                                           {CStr(Drawn(s.Picture1, 1) + Drawn(s.Picture1, 12) + Drawn(s.Picture1, 0)), CStr(Drawn(s.Picture1, 10))})
                                       If i = s.Combo1.Items.Count - 1 Then Throw New StopLoop()
                                       s.Combo1.SelectedIndex = i + 1
                                       shown = s.Picture1.Image
                                   End Sub
            Assert.Throws(Of StopLoop)(Sub() Rig.WaitFor(Function() False, 120))
            watch.Dispose()
            FileClose(2)
            Assert.Equal(95.1, Module1.vt(1), 1)
            Assert.Equal(5.0, Module1.vh(5), 1)
            Assert.EndsWith("50.00Hz", s.Label1.Text)
            ' Each current carries 10 % of fifth harmonic and nothing else.
            Assert.Contains("I= 10.0%", s.Label1.Text)
            Assert.Equal({"1次", "95.1V", "100.0%", "12.4A", "4.8V", "5.0%"}, seen(2))
            Assert.Equal({"1次", "100.0V", "90.0V", "95.4V"}, seen(3).Take(4))
            Assert.Equal({"1次", "10.0A", "10.0A", "17.3A"}, seen(4).Take(4))
            For Each picture In {0, 6, 7, 8}
                Assert.InRange(CInt(seen(picture)(0)), 200, 100000)
            Next
            Assert.InRange(CInt(seen(9)(1)), 20, 100000)
        End Using
    End Sub

    <Fact>
    Public Sub NineFeedersOnTwentyChannelsAreChecked()
        ' An 8841 with 16 channels, CH5 to CH16 measuring as CH3 and CH4, then an 8808: feeder 9 is the 8808's CH3 and CH4.
        Dim waves = Rig.Waves & String.Concat(Enumerable.Range(5, 12).Select(Function(c) $" CH{c}=1@{If(c Mod 2 = 1, 30, 90)},5:10/0.5"))
        Using rig As New Rig(waves, {"8841", "8808"})
            Dim f = Ready(rig, 2)
            f.Combo1.SelectedIndex = 8
            f.Command4.PerformClick()
            Dim w = H88xxRS_Net.My.MyProject.Forms.Form02
            Assert.True(Checked(w))
            Assert.Equal(10.05, Val(Mid(w.Label2.Text, InStr(w.Label2.Text, "I9t=") + 4)), 0.1)
            Assert.Empty(rig.Messages)
            FileClose(2)
        End Using
    End Sub

    <Fact>
    Public Sub EachFeedersHarmonicPowerAngleIsItsOwn()
        ' Two feeders in 単相3線 (Main_loop) and 三相2M (Main_Loop3M), CH2 200 degrees behind CH1. Feeder 1's 200 A
        ' currents carry 60 % of fifth harmonic; feeder 2's are the MR8880's CH1 and CH2, shaped as the voltages, so
        ' its harmonic power is in phase. The voltages' fundamental is at 0 degrees to itself.
        For Each m In {1S, 2S}
            Using rig As New Rig(Rig.Waves.Replace("CH2=90@60", "CH2=90@200").Replace("1@30,5:10/0.5", "20@30,5:60/10").Replace("1@90,5:10/0.5", "20@90,5:60/10"), {"8808", "MR8880"})
                Dim f = Ready(rig, 2)
                f.Combo1.SelectedIndex = 1
                f.Option2(m).Checked = True
                Dim s = Measuring(f)
                Dim watch As New Timer With {.Interval = 20, .Enabled = True}
                AddHandler watch.Tick, Sub()
                                           If s.Label1.Text.StartsWith("基本波") Then Throw New StopLoop()
                                       End Sub
                Assert.Throws(Of StopLoop)(Sub() Rig.WaitFor(Function() False, 120))
                watch.Dispose()
                FileClose(2)
                Assert.Equal({0S, 0S}, {Module1.rht(1), Module1.rt0(1)})
            End Using
        Next
    End Sub
End Class
