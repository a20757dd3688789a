Imports H88xxRS_Net

Public Class Form01Tests
    <Fact>
    Public Sub TheScreenOpensOnTodayAndWaitsForTimer1AndAFileName()
        Using New Rig("8808")
            Dim f = Rig.Settings()
            Assert.Equal(Format(Now, "yyyy/MM/dd"), f.Text5(0).Text)
            Assert.Equal(Format(Now, "HH:mm"), f.Text6(1).Text)
            Assert.Equal(9, f.Combo1.Items.Count)
            Assert.Equal(0S, Module1.FidMax)
            ' Command5 must go disabled within 2 s and come back within 7 s; Command4 stays off
            ' because no file has been named yet.
            Assert.True(Rig.WaitFor(Function() Not f.Command5.Enabled, 2))
            Assert.True(Rig.WaitFor(Function() f.Command5.Enabled, 7))
            Assert.False(f.Command4.Enabled)
            Assert.True(f.Label4.Visible)
            ' QBColor(12) is a VB colour index, and FromOle turns it into the Color that the
            ' button's BackColor must hold.
            Assert.Equal(Drawing.ColorTranslator.FromOle(QBColor(12)), f.Command10.BackColor)
        End Using
    End Sub

    <Fact>
    Public Sub TheOptionsSetWhatTheMeasurementReads()
        Using New Rig("8808")
            Dim f = Rig.Settings()
            ' The designer's defaults: 512 points, 三相2M, 平均値, 256 orders, zero cross, no card, no print.
            Assert.Equal({512S, 9S, 2S, 2S, 1S, 4S, 0S, 0S, 0S}, {Module1.P, Module1.l0, Module1.Q(2), Module1.k2, Module1.Q(14), Module1.Q(15), Module1.X_ClosMod, Module1.ic, Module1.sm})
            Assert.Equal({1S, 2S, 3S, 4S}, Module1.CH.Take(4))
            ' Option1(2) sets the point count P to 1024, and Option2(3) changes l0, Q(2) and k2
            ' together.
            f.Option1(2).Checked = True
            f.Option2(3).Checked = True
            Assert.Equal({1024S, 10S, 3S, 0S}, {Module1.P, Module1.l0, Module1.Q(2), Module1.k2})
            f.Option2(1).Checked = True
            Assert.Equal(1S, Module1.k2)
            ' With Option3(1) and Option6(0) the first four CH entries go from 1, 2, 3, 4 to 2, 2,
            ' 3, 1.
            f.Option3(1).Checked = True
            f.Option6(0).Checked = True
            Assert.Equal({2S, 2S, 3S, 1S}, Module1.CH.Take(4))
            f.Option7(1).Checked = True
            Assert.Equal(0S, Module1.Q(14))
            f.Option7(3).Checked = True
            Assert.Equal(3S, Module1.Q(14))
            f.Option8(2).Checked = True
            f.Option13(2).Checked = True
            Assert.Equal({2S, 2S}, {Module1.Q(15), Module1.X_ClosMod})
            f.Option10(5).Checked = True
            f.NumericUpDown1.Value = 10
            Assert.Equal({5S, 10S}, {Module1.ic, Module1.ICm})
            Assert.True(f.NumericUpDown1.Enabled)
            ' Option11(0) sets sm to 60 before NumericUpDown2 is touched; Option11(1) then sets it
            ' to 0 and disables that box.
            f.Option11(0).Checked = True
            Assert.Equal(60S, Module1.sm)
            f.NumericUpDown2.Value = 30
            Assert.Equal(30S, Module1.sm)
            f.Option11(1).Checked = True
            Assert.Equal(0S, Module1.sm)
            Assert.False(f.NumericUpDown2.Enabled)
            f.NumericUpDown3.Value = 5
            Assert.Equal(5S, Module1.ms)
            f.Option12(1).Checked = True
            Assert.True(f.Text1(1).Enabled)
            Assert.False(f.Text1(0).Enabled)
            ' Combo1 index 2 gives FidMax 2, shows Frame16 and Frame15, and hides Frame11.
            f.Combo1.SelectedIndex = 2
            Assert.Equal(2S, Module1.FidMax)
            Assert.True(f.Frame16.Visible And f.Frame15.Visible And Not f.Frame11.Visible)
            Assert.True(f.Label23(3).Enabled)
            Assert.False(f.Label23(4).Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyOrZeroConversionFallsBack()
        Using New Rig("8808")
            Dim f = Rig.Settings()
            ' On leaving, an empty PT box is refilled with 60, and Module1.PT becomes 60.
            f.Text2(0).Text = ""
            Rig.Leave(f.Text2(0))
            Assert.Equal({"60", "60"}, {f.Text2(0).Text, CStr(Module1.PT)})
            ' A 0 in Text1(0) is replaced by 0.1 on leaving; Text1(1) then shows 2 and Ir(0) takes
            ' 0.1.
            f.Text1(0).Text = "0"
            Rig.Leave(f.Text1(0))
            Assert.Equal({"0.1", "2"}, {f.Text1(0).Text, f.Text1(1).Text})
            Assert.Equal(0.1F, Module1.Ir(0))
            ' Emptying Text11(3) is checked through Text11(8) and Ir(8), which become 0.1 and 2.
            f.Text11(3).Text = ""
            Rig.Leave(f.Text11(3))
            Assert.Equal("0.1", f.Text11(8).Text)
            Assert.Equal(2.0F, Module1.Ir(8))
            ' A 0 in Text10(6) leaves both CT(6) and CT(8) at 1.
            f.Text10(6).Text = "0"
            Rig.Leave(f.Text10(6))
            Assert.Equal({1S, 1S}, {Module1.CT(6), Module1.CT(8)})
        End Using
    End Sub

    <Fact>
    Public Sub ThePlusAndMinusButtonsStepThePeriod()
        Using New Rig("8808")
            Dim f = Rig.Settings()
            Dim start = Module1.StartDat
            ' Command2(0) adds a minute to StartDat and each Command1(0) takes one away, so one
            ' plus and two minus leave it a minute early.
            f.Command2(0).PerformClick()
            Assert.Equal(start.AddMinutes(1), Module1.StartDat)
            f.Command1(0).PerformClick()
            f.Command1(0).PerformClick()
            Assert.Equal(start.AddMinutes(-1), Module1.StartDat)
            ' Together, the two Command3(1) presses and the one Command8(1) press must put EndDat
            ' a day after the StartDat read before any press, with Text5(1) showing that date.
            f.Command3(1).PerformClick()
            f.Command3(1).PerformClick()
            f.Command8(1).PerformClick()
            Assert.Equal(start.AddDays(1), Module1.EndDat)
            Assert.Equal(Format(start.AddDays(1), "yyyy/MM/dd"), f.Text5(1).Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheEndButtonEndsTheProgram()
        Using New Rig("8808")
            ' Child.exe quit presses Command5 in a process of its own, because ending the program
            ' ends that process. An exit code of 0 and the mode command in recorder 0's log are
            ' expected.
            Assert.Equal(0, Rig.Measure("quit"))
            Assert.Contains(":FUNM MEM", IO.File.ReadAllLines(Rig.LogOf(0)))
        End Using
    End Sub

    <Fact>
    Public Sub ANamedFileLetsTheMeasurementStart()
        Using rig As New Rig("8808")
            Dim f = Rig.Settings()
            ' Rig answers the save-file dialog with SaveAs, and deleting that file first means the
            ' later Exists check sees only this run's file.
            rig.SaveAs = IO.Path.Combine(IO.Path.GetTempPath(), "form01.dat")
            IO.File.Delete(rig.SaveAs)
            f.Command10.PerformClick()
            Assert.Equal(rig.SaveAs, f.Label7.Text)
            ' PasName takes the chosen file's folder, including the trailing separator that
            ' GetTempPath returns.
            Assert.Equal(IO.Path.GetTempPath(), Module1.PasName)
            Assert.True(Rig.WaitFor(Function() f.Command4.Enabled And f.Command5.Enabled, 7))
            f.Command4.PerformClick()
            Assert.True(IO.File.Exists(rig.SaveAs))
            Assert.Equal(Module1.StartDat, Module1.PrtDat)
            Assert.True(H88xxRS_Net.My.MyProject.Forms.Form02.Visible)
            Assert.False(f.Visible)
            ' Closes VB file number 2 before the rig disposes the forms.
            FileClose(2)
        End Using
    End Sub
End Class
