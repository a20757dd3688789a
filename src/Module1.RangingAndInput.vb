' Controls measuring instruments through the RS_ helper routines and draws on Form03. It steps and
' applies per-channel vertical ranges and Y magnification, and pulls waveform memory from each
' instrument as binary or ASCII blocks. The range routines change Vl and ymg in place and pass
' them to RangeSet, which sends a command ending in *OPC? and polls up to 5 seconds for the reply
' "1". With k0 nonzero, the setting is copied to channel V+1. Dftstep fills pl with fractional
' sample positions per instrument and must run before sampling: BDftinput calls it itself, reads
' 200-point binary blocks and interpolates linearly, while Dftinput reads 40-value comma-separated
' blocks. Both readers share the module buffers Bdt and RcvData and the status stsL, and count
' consecutive failures in er.
Partial Module Module1


    ''' <summary>
    ''' Draws an arrow from (x1,y1) to (x2,y2) in coordinates whose y grows upward, turning them
    ''' into screen rows with 400 - y. The shaft uses line style L; the two head strokes use style 0
    ''' and are 5 units long at ±0.5 rad.
    ''' </summary>
    Sub yajirusi(ByRef x1 As Object, ByRef y1 As Object, ByRef x2 As Object, ByRef y2 As Object, ByRef c As Object, ByRef L As Object)
        Dim y1r, y2r As Short
        y1r = 400 - y1
        y2r = 400 - y2
        F03_Ds = L
        Form03.F3_Lin(x1, y1r, x2, y2r, F03_Ds, c, "")
        Dim th As Single
        ' The tiny term keeps a vertical arrow from dividing by zero. CShort(True) is -1, so pi is
        ' subtracted when x2 >= x1 and th points from the tip back toward the start. For a
        ' horizontal arrow to the right, atan gives 0 and th becomes -pi, so cos(-pi±0.5) ≈ -0.88
        ' places both strokes left of the tip.
        th = Math.Atan((y2 - y1) / (x2 - x1 + 0.00000000000000000001)) + CShort(x2 >= x1) * pi
        F03_Ds = 0
        ' The sine is subtracted because screen rows run opposite to the y of the inputs.
        Form03.F3_Lin(x2, y2r, x2 + 5 * Math.Cos(th + 0.5), y2r - 5 * Math.Sin(th + 0.5), F03_Ds, c, "")
        Form03.F3_Lin(x2, y2r, x2 + 5 * Math.Cos(th - 0.5), y2r - 5 * Math.Sin(th - 0.5), F03_Ds, c, "")
    End Sub

    ''' <summary>
    ''' Moves channel V one notch down the 1-2-5 sequence and applies it. With k0 nonzero, it copies
    ''' range and magnification to channel V+1 after a 500 ms pause.
    ''' </summary>
    Sub RngDun(ByRef V As Short, ByRef Vl() As Single, ByRef CH() As Short, ByRef k0 As Short, ByRef ymg() As Single, ByRef GP As Object)   'レンジダウン
        Form03.Label2.Text = "測定レンジ調整中" : Application.DoEvents()
        'V = カーソル位置
        'k0= 二現象へのコピーSW

        If InStr(Str(Vl(V)), "5") > 0 Then

            ' Str gives the value's digits, so 5 and 0.5 are divided by 2.5 (to 2 and 0.2), while
            ' 2, 1 or 10 are halved (to 1, 0.5 and 5).
            Vl(V) = Vl(V) / 2.5
        Else
            Vl(V) = Vl(V) / 2
        End If

        RangeSet(CH(V), Vl(V), GP, ymg(V))
        If k0 = 0 Then Exit Sub

        Rs232cCont.Wait(500)
        Vl(V + 1) = Vl(V)
        ymg(V + 1) = ymg(V)
        ' The paired channel gets the values just copied, passed through V's entries.
        RangeSet(CH(V + 1), Vl(V), GP, ymg(V))
    End Sub
    ''' <summary>
    ''' Mirror of RngDun one notch up; the paired-channel copy works the same way.
    ''' </summary>
    Sub RngUp(ByRef V As Short, ByRef Vl() As Single, ByRef CH() As Short, ByRef k0 As Short, ByRef ymg() As Single, ByRef GP As Object)   'レンジアップ
        Form03.Label2.Text = "測定レンジ調整中" : Application.DoEvents()
        ' A value whose text contains 2 steps up by 2.5 (2 to 5, 0.2 to 0.5); any other doubles
        ' (1 to 2, 5 to 10), keeping the 1-2-5 sequence.
        If InStr(Str(Vl(V)), "2") > 0 Then
            Vl(V) = Vl(V) * 2.5
        Else
            Vl(V) = Vl(V) * 2
        End If

        RangeSet(CH(V), Vl(V), GP, ymg(V))
        If k0 = 0 Then Exit Sub

        Wait(500)
        Vl(V + 1) = Vl(V)
        ymg(V + 1) = ymg(V)
        RangeSet(CH(V + 1), Vl(V), GP, ymg(V))
    End Sub
    ''' <summary>
    ''' Sets Y magnification 2 on channel V, and on V+1 when k0 is nonzero, resending the unchanged
    ''' range from Vl(V).
    ''' </summary>
    Sub RngYbUp(ByRef V As Short, ByRef Vl() As Single, ByRef CH() As Short, ByRef k0 As Short, ByRef ymg() As Single, ByRef GP As Object)   'Y軸倍率
        Form03.Label2.Text = "測定レンジ調整中" : Application.DoEvents()
        RangeSet(CH(V), Vl(V), GP, 2)
        ymg(V) = 2
        If k0 = 0 Then Exit Sub
        ymg(V + 1) = 2
        RangeSet(CH(V + 1), Vl(V), GP, 2)
    End Sub

    ''' <summary>
    ''' Sends range, then Y magnification, to instrument GP. Each poll ends on the reply "1" or
    ''' after 5 seconds, and a timeout is not reported, so callers continue either way.
    ''' </summary>
    Sub RangeSet(ByRef CH As Short, ByRef Rng As Object, ByRef GP As Object, ByRef L As Single)
        '垂直感度の設定
        Dim ads, Cmd As String
        Dim strtm As Single
        Cmd = ":UNIT:RANG CH" & CH & "," & Rng & ";*OPC?"
        stsL = RS_wrt(RSAdrs(GP), Cmd)

        strtm = DateAndTime.Timer
        ' Math.Abs keeps the limit finite if Timer wraps to zero at midnight, since the difference
        ' then jumps near 86400.
        Do
            ads = RS_T_Red(GP)
        Loop Until (ads = "1" Or Math.Abs(DateAndTime.Timer - strtm) > 5)

        ads = ""

        ' L follows "X1_", so magnification 2 gives "X1_2".
        Cmd = ":DISP:YMAG CH" & CH & ",X1_" & L & ";*OPC?"
        stsL = RS_wrt(RSAdrs(GP), Cmd)

        strtm = DateAndTime.Timer
        Do
            ads = RS_T_Red(GP)
        Loop Until (ads = "1" Or Math.Abs(DateAndTime.Timer - strtm) > 5)
    End Sub

    ''' <summary>
    ''' Reads each selected trace from waveform memory in binary 200-point blocks. It resamples P+1
    ''' points into row jj of d and stores the trace's largest absolute value in mxd(trp).
    ''' </summary>
    Sub BDftinput(ByRef k0 As Object, ByRef CH() As Short, ByRef d(,) As Single, ByRef MST As Single, ByRef MSE As Single,
                  ByRef P As Short, GP As Short, ByRef mxd() As Short, ByRef er As Short)
        Dim CSt, strtm, CSE As Single
        Dim Bdtdc() As Short
        Dim Rsp As String
        Dim Cmd As String
        Dim i, j, jj, mx, n, trp, ep As Short     'トレースデータカウント
        Dim stLp As Short
        Dim cp As Short

        stLp = GpSc
        'GPIB 機器クリア
        GP = 0
        Do While GP <= stLp
            RS_ByIN(RSAdrs(GP))
            GP = GP + 1
        Loop

        'スタート位置の取り込み度数計算
        Dftstep(MST, MSE, P, pl)
        'データの読込先頭位置計算
        ep = FidMax * 2 + 3 '最大取り込み点数
        ' k0 = 1 reads every trace index from 0 to FidMax*2+3; k0 = 0 reads only the even ones.
        cp = 2 - k0    '読み込むchの間隔

        For trp = 0 To ep Step cp
            ' Row in d is trp plus half of trp rounded down: 0→0, 2→3, 4→6.
            jj = trp + trp \ 2          'pl の配列指定位置  １chあたりの取込数=Ｐを3倍した数

            GP = GPIBCH(trp)            '被測定器取得
            ' Start and end are scaled by 0.8 when this instrument's BiTyp class (zero or nonzero)
            ' differs from instrument 0's, matching Dftstep. For example, MST 100 becomes 125 one
            ' way and 80 the other.
            If (BiTyp(0) = 0 And BiTyp(GP) = 0) Or (BiTyp(0) > 0 And BiTyp(GP) > 0) Then
                'テスタ波形メモリ測定
                CSt = MST : CSE = MSE
                ' The 202 spare slots hold the last 200-point block, which may run past CSE.
                ReDim Bdtdc(CSE - CSt + 202)
            ElseIf BiTyp(0) = 0 And BiTyp(GP) > 0 Then
                'バイタル波形メモリ測定
                CSt = MST / 0.8 : CSE = MSE / 0.8
                ReDim Bdtdc(CSE - CSt + 202)
            Else
                'バイタル波形引き込み
                CSt = MST * 0.8 : CSE = MSE * 0.8
                ReDim Bdtdc(CSE - CSt + 202)
            End If
            mx = 0

            ' Positions memory at the integer start and requests the first 200 points; the later
            ' blocks are requested ahead by the prefetch below.
            Cmd = ":MEM:POIN CH" & CH(trp) & "," & Int(CSt) & ";:MEM:BDAT? 200"

            '取り込みデータの読込
            stsL = RS_ByWrt(RSAdrs(GPIBCH(trp)), Cmd)
            Wait(10)
            i = 0
            Form03.Label2.Text = SetF & "  測定器=" & GPIBCH(trp) + 1 & " CH=" & CH(trp) & "データ転送中"

            For J = 0 To Int(CSE) - Int(CSt) + 1 Step 200   '測定1cycleのデータ数

                'イベントエラー
                If stsL > 0 Then
                    Debug.Print("要求err; ") : J = CSE + 210
                    GoTo ModeOUT
                End If

                Do
                    ' Busy-waits up to 0.2 s for reply bytes to arrive.
                    strtm = DateAndTime.Timer
                    Do
                    Loop While Math.Abs(DateAndTime.Timer - strtm) < 0.2 And RS_InBufferCount(GPIBCH(trp)) = 0
                    If RS_InBufferCount(GPIBCH(trp)) > 0 Then
                        ' A block is 403 bytes; its 200 two-byte samples start at byte 3. A
                        ' negative status counts as success and leaves the retry loop.
                        stsL = RS_tfrin(RSAdrs(GPIBCH(trp)), 403)
                    Else
                        stsL = 0
                    End If
                    ' After more than three consecutive failures, the instrument is aborted, set
                    ' to single trigger on CH(0), and has every channel's range and the time base
                    ' resent. J is then pushed to the end, so this trace's remaining blocks are
                    ' skipped and it is resampled from whatever Bdtdc holds.
                    If er > 3 Then
                        Cmd = ":ABORT"
                        stsL = RS_wrt(RSAdrs(GPIBCH(trp)), Cmd)
                        Wait(200)

                        Cmd = ":TRIG:MODE SING"
                        stsL = RS_wrt(RSAdrs(GPIBCH(trp)), Cmd)

                        Cmd = ":TRIG:KIND CH" & CH(0) & ",LEVE"
                        stsL = RS_wrt(RSAdrs(GPIBCH(trp)), Cmd)


                        'レンジ設定の復帰
                        For n = 0 To FidMax * 2 + 3
                            RangeSet(CH(n), Vl(n), GPIBCH(n), ymg(n))
                        Next

                        Cmd = ":CONF:TDIV " & T_Div & "E-3;:CONF:SHOT " & S_Div & ";:CONF:FORM " & fom & ";:DISP:XMAG X1_2;*OPC?"                 '時間軸範囲（ｍｓ）
                        stsL = RS_wrt(RSAdrs(GPIBCH(trp)), Cmd)

                        er = 0
                        strtm = DateAndTime.Timer
                        Do
                            Rsp = RS_T_Red(GP)
                        Loop Until (Rsp = "1" Or Math.Abs(DateAndTime.Timer - strtm) > 5)

                        If er > 3 Then GoTo RtnAbtErr1

                        J = CSE - CSt

                        GoTo ModeOUT
                    End If

                    If stsL < 0 Then   'GPIB受信バイト数記録
                        Exit Do
                    Else
                        Form03.Label2.Text = "データ転送エラー 測定器=" & GPIBCH(trp) + 1 & " CH=" & CH(trp) & "ﾃﾞｰﾀ位置" & Str(J) & "連続エラー数=" & Str(er) & "受信データ数=" & stsL

                        RS_BCls(RSAdrs(GPIBCH(trp)))

                        ' Re-requests the same block at CSt+J after clearing the interface,
                        ' counting the attempt in er.
                        Cmd = ":MEM:POIN CH" & CH(trp) & "," & Int(CSt + J) & ";:MEM:BDAT? 200"                 'データ取得
                        stsL = RS_ByWrt(RSAdrs(GPIBCH(trp)), Cmd)
                        er = er + 1
                        Wait(10)


                    End If
                    'アベイラブル受信ステータス10000000
                Loop
                er = 0
                'データを追加で取り込む
                If J + 198 <= CSE - CSt Then
                    Cmd = ":MEM:BDAT? 200"
                    stsL = RS_ByWrt(RSAdrs(GPIBCH(trp)), Cmd)
                End If


                ' Type 3 samples are 16-bit big-endian offset by &H2000, so bytes &H20,&H00 give
                ' 0.
                If BiTyp(GPIBCH(trp)) = 3 Then
                    For n = 0 To 199
                        Bdtdc(J + n) = Bdt(n * 2 + 3) * 256 + Bdt(n * 2 + 4) - &H2000
                    Next
                Else
                    For n = 0 To 199
                        ' Other types are 12-bit two's complement with the sign in bit 3 of the
                        ' high byte: &H0F,&HFF gives (7-8)*256+255 = -1, and &H07,&HFF gives 2047.
                        Bdtdc(J + n) = ((Bdt(n * 2 + 3) And &H7) - (Bdt(n * 2 + 3) And &H8)) * &H100 + Bdt(n * 2 + 4)
                    Next
                End If
ModeOUT:
                '途中でデータ取込を中止した場合を考慮
            Next
            'まず読み込んだデータを一旦格納する。 そのあとで取り込み度数とサンプリング度数を換算して取り込む。
            For i = 0 To P
                ' Interpolates at the fractional position from Dftstep, where index 0 is the
                ' sample at Int(CSt). For example, pl 10.25 gives Bdtdc(10) +
                ' 0.25*(Bdtdc(11)-Bdtdc(10)).
                d(jj, i) = Bdtdc(Int(pl(GP, i))) + ((Bdtdc(Int(pl(GP, i)) + 1) - Bdtdc(Int(pl(GP, i)))) * (pl(GP, i) - Int(pl(GP, i))))
                If mx < Math.Abs(d(jj, i)) Then mx = Math.Abs(d(jj, i))
            Next
            mxd(trp) = mx
            Application.DoEvents()
        Next
        GP = 0
RtnAbtErr1:
    End Sub
    ''' <summary>
    ''' For each instrument 0..GpSc, fills pl(j, 0..P) with evenly spaced positions from the scaled
    ''' start to the scaled end, measured from Int(CSt). For example, CSt 100.5, CSE 300.5 and P 4
    ''' give 0.5, 50.5, 100.5, 150.5 and 200.5.
    ''' </summary>
    Sub Dftstep(ByRef MST As Single, ByRef MSE As Single, ByRef P As Object, ByRef pl(,) As Single)
        Dim CSt, CSE As Single
        Dim i, j As Short
        For j = 0 To GpSc
            If (BiTyp(0) = 0 And BiTyp(j) = 0) Or (BiTyp(0) > 0 And BiTyp(j) > 0) Then
                'SDH波形メモリ測定100.80%未満は合わせる
                CSt = MST : CSE = MSE
            ElseIf BiTyp(0) = 0 And BiTyp(j) > 0 Then
                'バイタル波形メモリ測定
                CSt = MST / 0.8 : CSE = MSE / 0.8
            Else
                'バイタル波形引き込み
                CSt = MST * 0.8 : CSE = MSE * 0.8
            End If
            For i = 0 To P
                pl(j, i) = (((CSE - CSt) / P) * i + CSt) - Int(CSt)
            Next
        Next
    End Sub


    ''' <summary>
    ''' Reads one trace of instrument GP as ASCII, 40 comma-separated values per request, into row
    ''' DtCh of d. Each output point takes the value at the rounded offset pl(GP, i) - NPt within
    ''' the current block.
    ''' </summary>
    Sub Dftinput(ByRef k0 As Object, ByRef CH() As Object, ByRef d(,) As Single, ByRef ST As Object, ByRef SE As Object,
                  ByRef P As Object, ByRef GP As Object, ByRef DtCh As Short, ByRef J As Short, ByRef pl(,) As Single, ByRef er As Short)


        Dim i, Cfg As Short

        'バイタル用代数調整
        If BiTyp(GP) = 0 Then
            ' 2048 is subtracted from values of a type-0 instrument; other types are used as read.
            Cfg = 2048
        Else
            Cfg = 0
        End If



        'データ読み込み
        Form03.Label2.Text = "ｱｽｷｰ取込中" : Application.DoEvents()


        ' This local pi is a counter that hides the module-level pi used by yajirusi.
        Dim prt, NPt, pi As Short
        Dim pct() As Short
        stsL = RS_clr(RSAdrs(GP))
        Wait(100)
        prt = 2
        ' pct holds comma positions, and pct(0) stays 0, so field k lies between pct(k) and
        ' pct(k+1).
        ReDim pct(2 * 20 + 2)

        stsL = RS_wrt(RSAdrs(GP), ":MEM:POIN CH" & CH(J) & "," & Str(ST))
        Wait(50)

        i = 0
        stsL = RS_wrt(RSAdrs(GP), ":MEM:ADAT? 40")

        If stsL > 0 Then
            Debug.Print("ﾖｳｷｭｳerr")
            NPt = SE + 200
            GoTo RdEnd
        End If

        Wait(20)


        'データ読込Do-Loop Start
        For NPt = 0 To SE - ST Step 40
Rtreedata:
            RcvData = "" : Wait(15)
            RcvData = RS_T_Red(RSAdrs(GP))  'データ読込

            'アベイラブル受信データ数
            If stsL > 1 And er Mod 2 = 0 Then
                ' While er is even and stsL exceeds 1, the reply is read again once, which also
                ' makes er odd.
                er = er + 1 : GoTo Rtreedata
            End If

            pi = 0 : prt = 0

            ' A full block of 40 values has 39 commas, so pi reaches 40 when the scan ends (prt =
            ' 0), and that slot becomes stsL+1, the end of the last field.
            If stsL > 70 Then
                Do
                    'データコンマカウントとコンマ位置記録
                    prt = InStr(prt + 1, RcvData, ",")                      'コンマカウント
                    pi = pi + 1 : pct(pi) = prt 'コンマ位置記録
                Loop While Not (prt = 0 Or pi > 40)                         'End
                pct(pi) = stsL + 1
            End If

            '受信ステータスNG
            If pi = 40 Then GoTo Datareadkt

            ' Any other count is a failed block. The first failure only re-reads; later ones clear
            ' the device, reposition at ST+NPt and re-request. After more than three failures the
            ' sub returns with d partly filled.
            stsL = RS_wrt(RSAdrs(GP), ":ABORT") : Wait(200)
            stsL = RS_wrt(RSAdrs(GP), "*CLS")

            If er < 1 Then
                Debug.Write("ｱｽｷｰDT受信エラー:受信ﾊﾞｲﾄ数=" & stsL & "Ch=" & CH(J) & " DT =" & NPt)

                Debug.Print("受信リトライ") : er = er + 1 : GoTo Rtreedata  'データ再読み込み
            Else
                If er > 3 Then Exit Sub
                stsL = RS_clr(RSAdrs(GP)) : Wait(100)
                Debug.Write("ｱｽｷｰDT受信エラー" & er)

                If stsL = 0 Then     'SDC送信成功
                    Wait(100)
                    Debug.Write("SDC")
                Else
                    Debug.Write("リセットコマンドの送信に失敗しました。")
                End If

                Debug.Write("送信リトライ")

                stsL = RS_wrt(RSAdrs(GP), "*CLS") : Wait(500)
                stsL = RS_wrt(RSAdrs(GP), ":MEM:POIN CH" & CH(J) & "," & ST + NPt)

                Wait(10)
                stsL = RS_wrt(RSAdrs(GP), ":MEM:ADAT? 40")
                Wait(10)
                er = er + 1
                GoTo Rtreedata  'データ再読み込み
            End If

Datareadkt:
            stsL = RS_wrt(RSAdrs(GP), ":MEM:ADAT? 40")
            er = 0

            ' i carries over between blocks. For example, NPt 40 and pl 52.4 select field 12, the
            ' text from pct(12)+1 to pct(13)-1, converted with Val.
            Do
                'バイタル測定ch

                d(DtCh, i) = Val(Mid(RcvData, pct(CInt(pl(GP, i) - NPt)) + 1, pct(CInt(pl(GP, i) - NPt + 1)) - pct(CInt(pl(GP, i) - NPt)) - 1)) - Cfg
                i = i + 1
            Loop While CInt(pl(GP, i) - NPt) < 40 And i <= P
        Next

RdEnd:
        Wait(50)
        ' Reads one more reply, taking off the line the answer to the request made at Datareadkt.
        RcvData = RS_T_Red(RSAdrs(GP))  'データ読込

    End Sub

End Module
