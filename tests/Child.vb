''' <summary>
''' Runs a measurement from start to end in a process of its own, since the program ends it with
''' End: Child.exe OUTPUT MODE [print] [card] [wave] [two] [60Hz] [angles] [instant] against the recorder on /dev/ttyUSB0 (two:
''' and the one on /dev/ttyUSB1, with two feeders; 60Hz: 同期検出 60Hz固定; angles: 重畳角保存; instant: 瞬時値), with a PT of 1, the period of the screen's
''' defaults (this minute) and MODE the 測定種別 index;
''' Child.exe quit presses 終了 on the settings screen instead.
''' </summary>
Public Module Child
    Sub Main(args() As String)
        Dim rig As New Rig() With {.SaveAs = args(0)}
        Dim f = Rig.Settings(If(args.Contains("two"), 2, 1))
        If args(0) = "quit" Then f.Command5.PerformClick()
        If args.Contains("two") Then f.Combo1.SelectedIndex = 1
        f.Text2(0).Text = "1"
        f.Option2(CShort(args(1))).Checked = True
        If args.Contains("print") Then f.Option11(0).Checked = True
        If args.Contains("card") Then f.Option10(5).Checked = True
        If args.Contains("wave") Then f.Check1.Checked = True
        If args.Contains("60Hz") Then f.Option13(2).Checked = True
        If args.Contains("angles") Then f.Option8(1).Checked = True
        If args.Contains("instant") Then f.Option7(1).Checked = True
        f.Command10.PerformClick()
        Rig.WaitFor(Function() f.Command4.Enabled, 10)
        f.Command4.PerformClick()
        Dim check = H88xxRS_Net.My.MyProject.Forms.Form02
        Rig.WaitFor(Function() check.Label2.Text.EndsWith("結線はこのままでよいですか"), 30)
        check._Command1_1.PerformClick()
        Application.Run()
    End Sub
End Module
