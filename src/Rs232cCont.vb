''' <summary>
''' Drives up to four serial ports on CommForm, chosen by an address from 0 to 3. It writes CR LF
''' terminated commands and reads replies either as text lines or as raw bytes. Text replies are
''' taken from the per-address string RS_RedDT, while binary reads go straight from the port into
''' Bdt. Every wait pumps messages with DoEvents and ends when CommForm.Timer1 or Timer2 is found
''' disabled, so these routines share those timers. Rs_inp_Mod, switched by RS_ByIN and RS_ByOut,
''' decides which read path RS_T_Red takes.
''' </summary>
Module Rs232cCont

    ''' <summary>
    ''' Each entry holds received text for one address, and readers remove one CR LF terminated line
    ''' at a time from its front.
    ''' </summary>
    Public RS_RedDT(3) As String  'インターフェース毎の受信データー
    Public RSAdrs(3) As Integer 'インターフェースのアドレス(同じインターフェースは、同じアドレスを持つ)

    ''' <summary>
    ''' RS_tfrin stores bytes from index 1 onward, so at most 1000 bytes fit after index 0.
    ''' </summary>
    Public Bdt(1000) As Byte 'バイナリデーター
    Public MemCard(3) As Single '直線補完用中間データー
    ''' <summary>
    ''' 0 means line mode; RS_ByIN sets 1, RS_ByOut sets 0, and RS_T_Red picks its read path from
    ''' this value.
    ''' </summary>
    Public Rs_inp_Mod(3) As Short        '  1:バイナリーモード
    Public T_Div As Short, S_Div As Short
    ' ｒｅｄ実行前に、ＲＳ用受信データーを頭だしする
    Public Function RS_clr(ByVal Adrs As Integer) As Integer
        RS_RedDT(Adrs) = ""
        Return 0
    End Function
    ''' <summary>
    ''' Blocks for about W milliseconds while keeping the form responsive, by starting Timer2 and
    ''' pumping messages until Timer2 is disabled elsewhere.
    ''' </summary>
    Public Sub Wait(ByRef W As Short)
        CommForm.Timer2.Interval = W
        CommForm.Timer2.Enabled = True
        System.Windows.Forms.Application.DoEvents()
        ' The loop has no other exit, so it returns only once Timer2.Enabled becomes False outside
        ' this routine.
        Do While CommForm.Timer2.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        Loop
    End Sub

    ' RSアドレスに対しWrtDataのデーターを書き込む
    Public Function RS_wrt(ByVal Adrs As Integer, ByRef WrtData As String) As Integer

        If Adrs < 0 Then Exit Function 'RS232C番号が－1の場合は処理を行わない
        ' An address above 3 matches no case, so nothing is sent and 0 is still returned.
        Select Case Adrs
            Case 0
                ' CR LF is appended to every command, so callers pass the bare text.
                CommForm.SerialPort1.Write(WrtData + vbCrLf)
            Case 1
                CommForm.SerialPort2.Write(WrtData + vbCrLf)
            Case 2
                CommForm.SerialPort3.Write(WrtData + vbCrLf)
            Case 3
                CommForm.SerialPort4.Write(WrtData + vbCrLf)
        End Select
        Return 0

    End Function
    ' ＲＤ アスキー形式データー通信
    Public Function RS_red(ByVal Adrs As Integer, ByRef RedDat As String, ByRef Dami As Short) As Integer
        Application.DoEvents()
        ' For a buffer of "12.5" CR LF "OK" CR LF, p is 5, RedDat becomes "12.5" and "OK" CR LF is
        ' left for the next call.
        Dim p As Short = InStr(RS_RedDT(Adrs), vbCrLf)
        If p > 0 Then
            RedDat = Microsoft.VisualBasic.Left(RS_RedDT(Adrs), p - 1)
            ' Mid from p + 2 skips both the CR and the LF, so the next line starts at its first
            ' character.
            RS_RedDT(Adrs) = Mid(RS_RedDT(Adrs), p + 2)
            Return 0
        End If
        ' Timer1 runs with whatever Interval was set last, and its being disabled elsewhere is
        ' what marks the timeout.
        CommForm.Timer1.Enabled = True
        Do
            Application.DoEvents()
            p = InStr(RS_RedDT(Adrs), vbCrLf)
            If p > 0 Then
                RedDat = Microsoft.VisualBasic.Left(RS_RedDT(Adrs), p - 1)
                RS_RedDT(Adrs) = Mid(RS_RedDT(Adrs), p + 2)
                RS_red = 0
                CommForm.Timer1.Enabled = False
                Exit Do
            End If
            If CommForm.Timer1.Enabled = False Then
                RedDat = "TimeOut"
                RS_red = -1
                Exit Do
            End If
        Loop
        ' Only the waiting path reaches this trace, because the fast path returns earlier.
        Debug.Print(Adrs & "=" & RedDat)
    End Function
    ''' <summary>
    ''' Waits on a 300 ms Timer1 for exactly RedCnt - 1 bytes and reads them into Bdt from index 1.
    ''' For example, RedCnt = 11 waits for 10 bytes and returns -10. If more bytes are pending, it
    ''' returns that count as a positive number without reading. On timeout it returns the pending
    ''' count or 0 and puts the address in binary mode.
    ''' </summary>
    Public Function RS_tfrin(ByVal Adrs As Integer, ByRef RedCnt As Integer) As Integer

        Dim IBC As Integer
        CommForm.Timer1.Interval = 300
        CommForm.Timer1.Enabled = True
        Dim IBC1 As Integer
        Do
            IBC = RS_InBufferCount(Adrs)
            If IBC = (RedCnt - 1) Then
                Select Case Adrs
                    Case 0
                        If CommForm.SerialPort1.BytesToRead > 0 Then
                            IBC1 = CommForm.SerialPort1.Read(Bdt, 1, (RedCnt - 1))
                        End If
                    Case 1
                        If CommForm.SerialPort2.BytesToRead > 0 Then
                            IBC1 = CommForm.SerialPort2.Read(Bdt, 1, (RedCnt - 1))
                        End If
                    Case 2
                        If CommForm.SerialPort3.BytesToRead > 0 Then
                            IBC1 = CommForm.SerialPort3.Read(Bdt, 1, RedCnt - 1)
                        End If
                    Case 3
                        If CommForm.SerialPort4.BytesToRead > 0 Then
                            IBC1 = CommForm.SerialPort4.Read(Bdt, 1, (RedCnt - 1))
                        End If
                End Select
                CommForm.Timer1.Enabled = False
                ' The negative sign sets a completed read apart from the positive pending counts
                ' returned by the other exits.
                RS_tfrin = IBC1 * -1
                Exit Do
            End If

            ' The excess bytes stay in the port buffer for the caller.
            If IBC > RedCnt - 1 Then
                RS_tfrin = IBC
                Exit Do
            End If
            ' Both timeout exits call RS_ByIN, so after a short or empty read the address stays in
            ' binary mode until RS_ByOut is called.
            If (CommForm.Timer1.Enabled = False) Then
                If IBC > 0 Then  ' １バイト以上の時
                    RS_tfrin = IBC
                    RS_ByIN(Adrs)
                    Exit Do
                End If
                RS_ByIN(Adrs)
                RS_tfrin = 0
                Exit Do
            End If
            Application.DoEvents()
        Loop
        CommForm.Timer1.Enabled = False

    End Function
    ''' <summary>
    ''' Raises the port's DataReceived threshold to 1000 bytes while data is read directly, and
    ''' marks the address as binary; a repeat call does nothing.
    ''' </summary>
    Public Sub RS_ByIN(ByVal Adrs As Integer) ' RSインプットバイナリーモードにする
        If Rs_inp_Mod(Adrs) = 1 Then Exit Sub
        Select Case Adrs
            Case 0
                CommForm.SerialPort1.ReceivedBytesThreshold = 1000
            Case 1
                CommForm.SerialPort2.ReceivedBytesThreshold = 1000
            Case 2
                CommForm.SerialPort3.ReceivedBytesThreshold = 1000
            Case 3
                CommForm.SerialPort4.ReceivedBytesThreshold = 1000
        End Select
        Rs_inp_Mod(Adrs) = 1
    End Sub
    ''' <summary>
    ''' Sets the threshold back to 1 so each arriving byte can raise DataReceived again, and marks
    ''' the address as line mode.
    ''' </summary>
    Public Sub RS_ByOut(ByVal Adrs As Integer)
        If Rs_inp_Mod(Adrs) = 0 Then Exit Sub
        Select Case Adrs
            Case 0
                CommForm.SerialPort1.ReceivedBytesThreshold = 1
            Case 1
                CommForm.SerialPort2.ReceivedBytesThreshold = 1
            Case 2
                CommForm.SerialPort3.ReceivedBytesThreshold = 1
            Case 3
                CommForm.SerialPort4.ReceivedBytesThreshold = 1
        End Select
        Rs_inp_Mod(Adrs) = 0
    End Sub
    ' ＲＳ ｗｒｔ実行後、直接RS_redできない場合実行 ver.1
    Public Function RS_ByWrt(ByVal Adrs As Integer, ByRef WrtData As String) As Integer
        Select Case Adrs
            Case 0
                CommForm.SerialPort1.Write(WrtData + vbCrLf)
            Case 1
                CommForm.SerialPort2.Write(WrtData + vbCrLf)
            Case 2
                CommForm.SerialPort3.Write(WrtData + vbCrLf)
            Case 3
                CommForm.SerialPort4.Write(WrtData + vbCrLf)
        End Select
        Return 0
    End Function
    Public Sub rs_lcl(ByVal Adrs As Integer)  '  ｒｓ　ローカルモード
        If Adrs < 0 Then Exit Sub 'RS232C番号が−1の場合は処理を行わない
        Select Case Adrs

            Case 0
                CommForm.SerialPort1.Close()
            Case 1
                CommForm.SerialPort2.Close()
            Case 2
                CommForm.SerialPort3.Close()
            Case 3
                CommForm.SerialPort4.Close()
        End Select
    End Sub

    Public Sub RS_DTRchSet(ByRef CH As Short)
    End Sub
    ''' <summary>
    ''' Drops bytes waiting in the port and then the text buffer, so leftovers from earlier traffic
    ''' are not read as the next reply.
    ''' </summary>
    Public Sub RS_BCls(ByVal CH As Short)
        ' 入力バッファークリア ver.1.0
        Select Case CH
            Case 0
                If CommForm.SerialPort1.BytesToRead > 0 Then
                    CommForm.SerialPort1.ReadExisting()
                End If
            Case 1
                If CommForm.SerialPort2.BytesToRead > 0 Then
                    CommForm.SerialPort2.ReadExisting()
                End If
            Case 2
                If CommForm.SerialPort3.BytesToRead > 0 Then
                    CommForm.SerialPort3.ReadExisting()
                End If
            Case 3
                If CommForm.SerialPort4.BytesToRead > 0 Then
                    CommForm.SerialPort4.ReadExisting()
                End If
        End Select
        ' Rs_RedDT is the same array as RS_RedDT, because Visual Basic names ignore case.
        Rs_RedDT(CH) = ""
    End Sub
    ''' <summary>
    ''' In line mode it works like RS_red but returns "" on timeout. In binary mode it reads text
    ''' straight from the port until a CR LF appears after the first character, or it returns
    ''' whatever arrived once Timer1 is disabled.
    ''' </summary>
    Public Function RS_T_Red(ByVal CH As Short) As String
        Dim DT As String = ""
        Dim DR As Short
        If Rs_inp_Mod(CH) = 0 Then
            Application.DoEvents()
            DR = InStr(Rs_RedDT(CH), vbCrLf)
            If DR > 0 Then
                DT = Microsoft.VisualBasic.Left(Rs_RedDT(CH), DR - 1)
                Rs_RedDT(CH) = Mid(Rs_RedDT(CH), DR + 2)
            Else
                CommForm.Timer1.Enabled = True
                Do
                    Application.DoEvents()
                    DR = InStr(Rs_RedDT(CH), vbCrLf)
                    If DR > 0 Then
                        DT = Microsoft.VisualBasic.Left(Rs_RedDT(CH), DR - 1)
                        Rs_RedDT(CH) = Mid(Rs_RedDT(CH), DR + 2)
                        CommForm.Timer1.Enabled = False
                        Exit Do
                    End If
                    If CommForm.Timer1.Enabled = False Then
                        DT = ""
                        Exit Do
                    End If
                Loop
            End If

        Else
            CommForm.Timer1.Enabled = True
            Do
                Select Case CH
                    Case 0
                        If CommForm.SerialPort1.BytesToRead > 0 Then
                            DT = DT & CommForm.SerialPort1.ReadExisting
                        End If
                    Case 1
                        If CommForm.SerialPort2.BytesToRead > 0 Then
                            DT = DT & CommForm.SerialPort2.ReadExisting
                        End If
                    Case 2
                        If CommForm.SerialPort3.BytesToRead > 0 Then
                            DT = DT & CommForm.SerialPort3.ReadExisting
                        End If
                    Case 3
                        If CommForm.SerialPort4.BytesToRead > 0 Then
                            DT = DT & CommForm.SerialPort4.ReadExisting
                        End If
                End Select
                Application.DoEvents()
                ' InStrRev finds the last CR LF: "A" CR LF "B" CR LF gives DR = 5 and DT = "A" CR
                ' LF "B", while a lone leading CR LF (DR = 1) keeps the loop waiting.
                DR = InStrRev(DT, vbCrLf)
                If DR > 1 Then
                    DT = Microsoft.VisualBasic.Left(DT, DR - 1)
                    Exit Do
                End If
                If CommForm.Timer1.Enabled = False Then
                    Exit Do
                End If
            Loop
        End If
        Return DT
    End Function
    ''' <summary>
    ''' An address outside 0 to 3 leaves IBC at 0.
    ''' </summary>
    Public Function RS_InBufferCount(ByVal CH As Short) As Short ' 入力バッファー内の文字数を返す(RS)
        Dim IBC As Short
        Select Case CH
            Case 0
                IBC = CommForm.SerialPort1.BytesToRead
            Case 1
                IBC = CommForm.SerialPort2.BytesToRead
            Case 2
                IBC = CommForm.SerialPort3.BytesToRead
            Case 3
                IBC = CommForm.SerialPort4.BytesToRead
        End Select
        Return IBC
    End Function
End Module
