Imports H88xxRS_Net

Public Class CommFormTests
    <Fact>
    Public Sub TwoRecordersOfDifferentModelsAreIdentifiedAndSetUp()
        Using New Rig("8808", "MR8880")
            Dim f = Rig.Connect(2)
            f.Command1.PerformClick()
            Assert.Equal({"8808", "8880"}, {f.Label5(0).Text, f.Label5(1).Text})
            Assert.Equal({"4", "4"}, {f.Label11(0).Text, f.Label11(1).Text})
            Assert.Equal("3.0MB", f.Label13(0).Text)
            ' The two models must give different BiTyp codes, 0 for the 8808 and 3 for the MR8880.
            Assert.Equal({0S, 3S}, {Module1.BiTyp(0), Module1.BiTyp(1)})
            Assert.Equal(1, Module1.GpSc)
            Assert.True(H88xxRS_Net.My.MyProject.Forms.Form01.Visible)
            ' LogOf(1) is the second recorder's log, so the setup command must have reached the
            ' MR8880 as well.
            Assert.Contains(":FUNM MEM", IO.File.ReadAllLines(Rig.LogOf(1)))
        End Using
    End Sub

    <Fact>
    Public Sub ASlotWithoutRecorderOrPortStopsTheStart()
        Using rig As New Rig("8808", "")
            Dim f = Rig.Connect(2)
            f.Command1.PerformClick()
            ' The empty model leaves slot 2's line silent, so the start stops with a message
            ' naming slot 2, and that slot's port stays closed.
            Assert.Equal("2の測定器が確認できません.測定器のアドレスと設定があっているかを確認して下さい．", rig.Messages.Single())
            Assert.False(f.SerialPort2.IsOpen)
            f.SerialPort2.PortName = "/dev/ttyUSB7"
            f.Command1.PerformClick()
            Assert.Equal("Commポートがありません.ポートのアドレスを確認して下さい．", rig.Messages.Last())
            Assert.False(H88xxRS_Net.My.MyProject.Forms.Form01.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub AnEmptyIntervalBoxKeepsTheLastInterval()
        Using New Rig()
            Dim f = Rig.Connect(0)
            f.Text3.Text = "250"
            ' Clearing the box after 250 must leave Timer1 at 250 rather than resetting or
            ' failing.
            f.Text3.Text = ""
            Assert.Equal(250, f.Timer1.Interval)
        End Using
    End Sub
End Class
