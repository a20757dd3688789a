' Sets up serial links to as many as four measuring instruments and gathers what the rest of the
' program needs about them before handing over to Form01. At load, the port boxes are filled with
' the port names present, and choosing a port sets that SerialPort's name and may enable the next
' check box. The connect button walks the checked boxes in order, opens each port and checks the
' identification reply. It then reads channel options, voltage ranges and free storage into shared
' arrays, and sends a fixed setup and the clock. Each port's DataReceived handler appends incoming
' text to the RS_RedDT slot with the same index.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class CommForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Set once at load to the number of port names found, and compared by the selection handlers
    ''' so a check box is only enabled when a further port exists.
    ''' </summary>
    Private MaxPot As Short ' ComBoboxの追加用用コマンドポートカウント用
    Private Sub Check1_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check1.CheckStateChanged
        Dim Index As Short = Check1.GetIndex(eventSender)
        ' A CheckState converts to False only when unchecked, so each extra port box follows its
        ' check box; box 1 has no entry here.
        cmbPortName2.Enabled = (Check1(1).CheckState)
        cmbPortName3.Enabled = (Check1(2).CheckState)
        cmbPortName4.Enabled = (Check1(3).CheckState)
    End Sub
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        Dim tmp1 As String
        Dim Param() As String
        Dim i, j, k, YoukouCh As Short
        Dim stsCls As Integer
        Dim dblStart As Single
        Cursor = Windows.Forms.Cursors.WaitCursor
        ' T_Div and S_Div are sent to each instrument in the :CONF command after identification,
        ' for example ":CONF:SHOT 20;:CONF:TDIV 2E-3".
        T_Div = 2 '連続取り込みの時間軸
        S_Div = 20
        ' Starts as the highest index to try and is narrowed after the first loop to the last
        ' connected instrument.
        GpSc = 3 '複数の測定器が接続されているとき測定器の数に合わせて変更する(0から始まり＋１していく事)
        i = 0

        For i = 0 To GpSc
            If Check1(i).CheckState = CheckState.Checked Then
                ' Each Open gets its own On Error GoTo L1, reset right after, so only a failure to
                ' open a port lands on the port message at L1.
                If i = 0 And SerialPort1.IsOpen = False Then
                    On Error GoTo L1
                    SerialPort1.Open()
                    On Error GoTo 0
                ElseIf i = 1 And SerialPort2.IsOpen = False Then
                    On Error GoTo L1
                    SerialPort2.Open()
                    On Error GoTo 0
                ElseIf i = 2 And SerialPort3.IsOpen = False Then
                    On Error GoTo L1
                    SerialPort3.Open()
                    On Error GoTo 0
                ElseIf i = 3 And SerialPort4.IsOpen = False Then
                    On Error GoTo L1
                    SerialPort4.Open()
                    On Error GoTo 0
                End If
                stsL = RS_wrt(RSAdrs(i), ":ABORT") 'データ送信要求の解除()
                Wait(200)

                stsL = RS_wrt(RSAdrs(i), ":CONF:ATSA OFF")
                stsL = RS_wrt(RSAdrs(i), "*IDN?") '測定器からの応答を作成する（クエリー応答）
                RcvData = ""
                RcvData = RS_T_Red(RSAdrs(i))
                Param = Split(RcvData, ",")
                ' A reply with no comma, including an empty one, splits into a single element, so
                ' the instrument is treated as absent and its port is closed.
                If UBound(Param) = 0 Then
                    MsgBox(i + 1 & "の測定器が確認できません." &
                           "測定器のアドレスと設定があっているかを確認して下さい．", MsgBoxStyle.OkOnly, "エラー")
                    Select Case i
                        Case 0
                            SerialPort1.Close()
                        Case 1
                            SerialPort2.Close()
                        Case 2
                            SerialPort3.Close()
                        Case 3
                            SerialPort4.Close()
                    End Select
                    Cursor = Windows.Forms.Cursors.Default
                    Exit Sub
                End If
                Label5(i).Text = Param(1)
            Else
                ' The first unchecked box ends the scan, so a box checked after an unchecked one
                ' is never used.
                RSAdrs(i) = -1
                Exit For
            End If
        Next i
        ' After a full loop i is GpSc + 1, so this keeps 3; if boxes 0 and 1 are checked and 2 is
        ' not, the exit at i = 2 gives GpSc = 1, and an unchecked box 0 gives -1.
        GpSc = i - 1
        If GpSc = -1 Then '測定器が見つからない処理
            MsgBox("測定器が確認できません." &
                         "測定器のアドレスと設定があっているかを確認して下さい．", MsgBoxStyle.OkOnly, "エラー")
            Cursor = Windows.Forms.Cursors.Default
            SerialPort1.Close()
            Exit Sub
        End If

        ' The second pass reopens any closed port, clears status with *CLS and asks for
        ' identification again, this time keeping the number from the reply.
        For k = 0 To GpSc
            i = k
            Select Case i
                Case 0
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                Case 1
                    If SerialPort2.IsOpen = False Then
                        SerialPort2.Open()
                    End If
                Case 2
                    If SerialPort3.IsOpen = False Then
                        SerialPort3.Open()
                    End If
                Case 3
                    If SerialPort4.IsOpen = False Then
                        SerialPort4.Open()
                    End If
            End Select
            stsCls = RS_wrt(RSAdrs(i), "*CLS")
            stsL = RS_wrt(RSAdrs(i), "*IDN?") '測定器からの応答を作成する（クエリー応答）
            RcvData = ""
            RcvData = RS_T_Red(RSAdrs(i))
            Param = Split(RcvData, ",")
            ' The number is read from the first "8" in the second reply field, with Val stopping
            ' at the first non-digit; a field of "X8835-01" gives 8835.
            KikiTip(k) = Val(Mid(Param(1), InStr(Param(1), "8")))
            Label5(k).Text = KikiTip(k)
            Label5(k).Enabled = True
            Label11(k).Enabled = True
            ' A failed *CLS or a number below 8808 stops setup with the ports left as they are.
            If stsCls <> 0 Or KikiTip(k) < 8808 Then
                MsgBox("測定器が初期化できません." &
                      "測定器のアドレスと設定があっているかを確認して下さい．", MsgBoxStyle.OkOnly, "エラー")
                Cursor = Windows.Forms.Cursors.Default
                Exit Sub
            End If
            ' BiTyp picks the display command sent later; a number not listed here leaves BiTyp as
            ' it was.
            If KikiTip(k) = 8808 Then
                BiTyp(k) = 0
            ElseIf KikiTip(k) = 8880 Then
                BiTyp(k) = 3
                ' This number skips the *OPT? query and uses four fixed option codes of 1, so
                ' channels 1 to 4 count as usable.
                RcvData = "1,1,1,1,"
                GoTo L0
            ElseIf KikiTip(k) = 8835 Then
                BiTyp(k) = 2
            ElseIf KikiTip(k) = 8841 Or KikiTip(k) = 8842 Then
                BiTyp(i) = 1
            End If
            stsL = RS_wrt(RSAdrs(i), "*OPT?")
            RcvData = ""
            RcvData = RS_T_Red(RSAdrs(i))
            If KikiTip(k) = 8808 Then
                ' Only the first eight characters are kept, which holds at most four option codes.
                RcvData = Mid(RcvData, 1, 8)
            End If
L0:
            YoukouCh = 0
            ' Padding with 32 zeros means every position read below exists, and any code missing
            ' from a short reply reads as 0.
            RcvData = RcvData & "00000000000000000000000000000000"
            For j = 0 To 15
                ' Codes sit at every other character, positions 1, 3, 5 and so on up to 31,
                ' skipping the separators; "1,4,0," gives codes 1, 4 and 0.
                KikiOPT(k, j) = Val(Mid(RcvData, (j * 2) + 1, 1))
            Next
            For j = 0 To 15
                ' Codes 1, 4 and 7 mark usable channels, which are appended to the shared CH and
                ' GPIBCH lists after the MaxCh entries already held; if the first instrument adds
                ' four, the next starts at index 4.
                If KikiOPT(k, j) = 1 Or KikiOPT(k, j) = 4 Or KikiOPT(k, j) = 7 Then
                    YoukouCh = YoukouCh + 1
                    CH(MaxCh + YoukouCh - 1) = j + 1
                    GPIBCH(MaxCh + YoukouCh - 1) = k
                End If
                ' These two numbers get the same range for all 16 slots whatever the option code,
                ' while the others get a range by code and 0 for unusable slots.
                If KikiTip(k) = 8808 Or KikiTip(k) = 8880 Then
                    VLMax(k, j) = 100 'V レンジ（1RangeMax）
                    VLMin(k, j) = 0.01       'V レンジ（1RangeMin）
                ElseIf KikiTip(k) = 8835 Then
                    If KikiOPT(k, j) = 1 Or KikiOPT(k, j) = 4 Then
                        VLMax(k, j) = 50 'V レンジ（1RangeMax）
                        VLMin(k, j) = 0.01       'V レンジ（1RangeMin）
                    ElseIf KikiOPT(k, j) = 7 Then
                        VLMax(k, j) = 5 'V レンジ（1RangeMax）
                        VLMin(k, j) = 0.02       'V レンジ（1RangeMin）
                    Else
                        VLMax(k, j) = 0 'V レンジ（1RangeMax）
                        VLMin(k, j) = 0          'V レンジ（1RangeMin）
                    End If
                Else
                    If KikiOPT(k, j) = 1 Or KikiOPT(k, j) = 4 Then
                        VLMax(k, j) = 20 'V レンジ（1RangeMax）
                        VLMin(k, j) = 0.005         'V レンジ（1RangeMin）
                    ElseIf KikiOPT(k, j) = 7 Then
                        VLMax(k, j) = 2 'V レンジ（1RangeMax）
                        VLMin(k, j) = 0.01       'V レンジ（1RangeMin）
                    Else
                        VLMax(k, j) = 0 'V レンジ（1RangeMax）
                        VLMin(k, j) = 0          'V レンジ（1RangeMin）
                    End If
                End If
            Next

            ' End closes the whole program, not only this form.
            If YoukouCh = 0 Then
                MsgBox("測定器" & KikiTip(k) & "で必要な入力チャンネルが確認できませんでした。プログラムを終了します。",
                       MsgBoxStyle.OkOnly, "エラー")
                Cursor = Windows.Forms.Cursors.Default
                End
            End If
            Label11(k).Text = YoukouCh

            stsL = RS_wrt(RSAdrs(i), ":FDISK:FREE?")
            RcvData = ""
            RcvData = RS_T_Red(RSAdrs(i))
            ' A reply of "T" counts as no storage; any other reply is taken as bytes and shown in
            ' megabytes, so 2097152 shows as 2.0MB.
            If RcvData = "T" Then
                MemCard(k) = 0
            Else
                MemCard(k) = Val(RcvData) / 1024 / 1024
            End If
            Label13(k).Text = VB6.Format(MemCard(k), "#,##0.0MB")
            Wait(500)
            ' MaxCh is only increased after this instrument's channels are stored, which keeps the
            ' CH index offset above correct.
            MaxCh = MaxCh + YoukouCh
        Next k
        Wait(1000)
        i = 0
        For i = 0 To GpSc
            stsL = RS_wrt(RSAdrs(i), ":HEAD OFF")
            stsL = RS_wrt(RSAdrs(i), ":FUNM MEM")
            stsL = RS_wrt(RSAdrs(i), ":CONF:SHOT " & S_Div & ";:CONF:TDIV " & T_Div & "E-3")
            If BiTyp(i) = 0 Then
                ' Both display commands end with *OPC?, so the instrument answers "1" once it is
                ' done, and the loop below waits for that.
                stsL = RS_wrt(RSAdrs(i), ":DISP:DIRE DISP;*OPC?")
            Else
                stsL = RS_wrt(RSAdrs(i), ":DISP:CHAN DISP;*OPC?")
            End If
            dblStart = DateAndTime.Timer
            ' RS_BCls is called just before the poll starts, with the instrument index rather than
            ' RSAdrs.
            RS_BCls(i)
            Do '完了チェック
                tmp1 = RS_T_Red(i)
            Loop Until tmp1 = "1" Or Math.Abs(DateAndTime.Timer - dblStart) > 1
            Debug.Print(DateAndTime.Timer - dblStart)
            ' The date is sent as a two-digit year, month and day separated by commas without
            ' leading zeros, and the time as hour, minute and second in the same form.
            stsL = RS_wrt(RSAdrs(i), ":SYST:DATE " & VB6.Format(Now, "yy,m,d")) '日
            stsL = RS_wrt(RSAdrs(i), ":SYST:TIME " & VB6.Format(Now, "h,m,s")) '時間
        Next i
        i = 0
        ' Only a complete pass through every connected instrument reaches the hand-over to Form01.
        Visible = False
        Form01.Show()
        Cursor = Windows.Forms.Cursors.Default
        Exit Sub
' Reached only through the On Error lines around each Open.
L1:
        MsgBox("Commポートがありません.ポートのアドレスを確認して下さい．", MsgBoxStyle.OkOnly, "エラー")
        Cursor = Windows.Forms.Cursors.Default
        Exit Sub
    End Sub

    Private Sub Command2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
        End
    End Sub

    Private Sub CommForm_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim Buf As String
        If IntPtr.Size = 4 Then
            ' The title's "XX" becomes 32 or 64 depending on the process pointer size.
            Text = Replace(Text, "XX", "32")
        ElseIf IntPtr.Size = 8 Then
            Text = Replace(Text, "XX", "64")
        End If
        For i As Short = 0 To 3
            ' Each instrument index is its own address, so instrument i is reached through
            ' RSAdrs(i) = i until the connect scan marks an unused one -1.
            RSAdrs(i) = i
        Next i

        Dim ports() As String = IO.Ports.SerialPort.GetPortNames()
        ' コンボボックスの項目をクリア
        cmbPortName1.Items.Clear()
        cmbPortName2.Items.Clear()
        cmbPortName3.Items.Clear()
        cmbPortName4.Items.Clear()
        MaxPot = ports.Length
        ' Box j is filled only when at least j ports exist, so two ports fill boxes 1 and 2 and
        ' leave boxes 3 and 4 empty.
        For j As Short = 1 To ports.Length
            Select Case j
                ' 取得したポート名をコンボボックスに追加
                Case 1
                    For Each Buf In ports
                        cmbPortName1.Items.Add(Buf)
                    Next

                Case 2
                    For Each Buf In ports
                        cmbPortName2.Items.Add(Buf)
                    Next

                Case 3
                    For Each Buf In ports
                        cmbPortName3.Items.Add(Buf)
                    Next

                Case 4
                    For Each Buf In ports
                        cmbPortName4.Items.Add(Buf)
                    Next
            End Select
        Next

    End Sub

    Private Sub Text3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text3.TextChanged
        ' A Timer takes no interval below 1 ms, so an empty or non-numeric box keeps the last one.
        If Val(Text3.Text) > 0 Then Timer1.Interval = Val(Text3.Text)
    End Sub


    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub


    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
    End Sub

    Private Sub _Label16_0_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub _Check1_0_CheckedChanged(sender As Object, e As EventArgs) Handles _Check1_0.CheckedChanged

    End Sub

    Private Sub cmbPortName1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPortName1.SelectedIndexChanged
        SerialPort1.PortName = cmbPortName1.SelectedItem.ToString
        ' Check box 1 is enabled only when a second port exists; the next two handlers do the same
        ' for boxes 2 and 3.
        If MaxPot > 1 Then
            Check1(1).Enabled = True
        End If
    End Sub

    Private Sub cmbPortName2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPortName2.SelectedIndexChanged
        SerialPort2.PortName = cmbPortName2.SelectedItem.ToString
        If MaxPot > 2 Then
            Check1(2).Enabled = True
        End If
    End Sub

    Private Sub cmbPortName3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPortName3.SelectedIndexChanged
        SerialPort3.PortName = cmbPortName3.SelectedItem.ToString
        If MaxPot > 3 Then
            Check1(3).Enabled = True
        End If
    End Sub

    Private Sub cmbPortName4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPortName4.SelectedIndexChanged
        SerialPort4.PortName = cmbPortName4.SelectedItem.ToString
    End Sub

    Private Sub SerialPort4_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort4.DataReceived
        ' The handler runs on a worker thread of the serial port and adds text to slot 3 only
        ' while Rs_inp_Mod(3) is 0; otherwise the data stays in the port buffer.
        If SerialPort4.BytesToRead > 0 And Rs_inp_Mod(3) = 0 Then
            RS_RedDT(3) = RS_RedDT(3) & SerialPort4.ReadExisting()
        End If
    End Sub

    Private Sub SerialPort3_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort3.DataReceived
        If SerialPort3.BytesToRead > 0 And Rs_inp_Mod(2) = 0 Then
            RS_RedDT(2) = RS_RedDT(2) & SerialPort3.ReadExisting()
        End If
    End Sub

    Private Sub SerialPort2_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort2.DataReceived
        If SerialPort2.BytesToRead > 0 And Rs_inp_Mod(1) = 0 Then
            RS_RedDT(1) = RS_RedDT(1) & SerialPort2.ReadExisting()
        End If
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        If SerialPort1.BytesToRead > 0 And Rs_inp_Mod(0) = 0 Then
            RS_RedDT(0) = RS_RedDT(0) & SerialPort1.ReadExisting()
        End If
    End Sub

    Private Sub _Check1_1_CheckedChanged(sender As Object, e As EventArgs) Handles _Check1_1.CheckedChanged

    End Sub
End Class
