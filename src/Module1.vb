' Holds the state shared by the forms and measurement routines, and the routines that read the
' recorders and process their results. The two read routines fetch recorder samples block by block
' through the RS_ calls and decode two bytes per sample, starting at Bdt index 3. x_clos2 refines
' a cycle length by maximising the single-cycle Fourier magnitude, and x_clos interpolates a
' rising zero crossing. star runs one acquisition, aver combines each new result into the
' averaging arrays as Q(14) directs, and cha and vectol draw on Form03.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module Module1
    ''' <summary>
    ''' sc equals 180/pi, so an angle in radians times sc gives degrees.
    ''' </summary>
    Public Const sc As Single = 57.29578
    Public Const pi As Single = 3.1415925
    Public ms As Short
    Public CH(19) As Short
    Public Q(18) As Short
    Public pr As String
    Public in_ch As Short
    ''' <summary>
    ''' FidMax is the highest phase index that aver runs over.
    ''' </summary>
    Public k0, FidMax, PT, prout As Short
    Public k2 As Short
    Public InStep As Short
    Public P, hr, comg_er, l0 As Short
    ' 32bit float 型の wr, wi, r, fti は配列にDim(n)する。
    Public in_dt As Object, br() As Short, wr() As Single, wi() As Single, fti() As Single, r() As Single
    Public pl(,) As Single ' 最大次数
    Public fom03go As Boolean
    Public Dat(,) As Single
    Public AV(,) As Single
    Public bV(,) As Single
    Public VDt(,) As Single
    Public aI(,,) As Single
    Public bI(,,) As Single
    Public aI0(,) As Single
    Public bI0(,) As Single
    Public IDt(,,) As Single
    Public Ir(8) As Single
    Public vt() As Single
    Public IT(,) As Single
    Public WT(,) As Single
    Public Rt(,) As Single
    Public rt0() As Short
    Public rt1(,) As Short
    Public vrt(,) As Single ' 単相３線の場合n, mは配列の数値ではなく、3線分ある
    Public vh() As Single
    Public Ih(,) As Single
    Public Wh(,) As Single
    Public va0() As Single ' スコープ用
    Public wt0() As Single '単相３線の場合n, mは配列の数値ではなく、3線分
    Public va1(,) As Single
    Public wt1(,) As Single
    Public CT(8) As Short
    Public mm(12) As Short
    Public e As Short
    Public vhm, Hvhm As Single
    Public Ihm(8), Whm(8) As Single
    Public pfdt As Short
    Public rht(8) As Short, iht(8) As Single
    ' １０ＭＳレコードパルス時間
    Public fc(25) As Short
    ''' <summary>
    ''' aver compares vht in mode 2, and iht(0) in mode 3, against the kept reading.
    ''' </summary>
    Public vht As Single

    Public av0(2), bv0(2), V1r(2) As Single ' Form03で使用
    Public Vrms3(2), Irms3(8, 2), Vrms(2), Irms(8, 2) As Single

    Public ymg(20), Vl(20) As Single ' 電力・電流スケール
    Public mxd(20) As Short
    Public VTotal(2) As Single
    Public ITotal(9, 2) As Single

    ''' <summary>
    ''' vta through vai are aver's targets: running sums of vt, IT, WT, vrt, wt0, wt1 (summed over
    ''' phases), va0 and va1, or a copy of them when one reading is kept.
    ''' </summary>
    Public vta() As Single
    Public ita(,) As Single ' 平均
    Public wta(,) As Single
    Public vrta(,) As Single
    Public wtv() As Single
    Public wti() As Single
    Public vav() As Single
    Public vai(,) As Single

    Public KikiTip(3) As Short
    Public KikiOPT(3, 15) As Object
    ''' <summary>
    ''' A BiTyp value of 3 selects the decoding with the 8192 offset; a nonzero BiTyp(GP) makes
    ''' x_clos2 read 125-sample blocks.
    ''' </summary>
    Public BiTyp(3) As Short
    Public VLMax(3, 15) As Short
    Public VLMin(3, 15) As Single
    Public GPIBCH(19) As Object
    Public icd, df, dd As String
    Public hd, hf, ich As String
    Public ic As Short
    Public sm As Short
    Public ICm As Short
    Public StartDat As Date
    Public EndDat As Date
    Public ICDat As Date
    Public PrtDat As Date

    Public FedCh As Short
    Public MaxCh As Short
    Public X_ClosMod As Short

    Public P3F As Short
    Public ChN As Short
    Public LoodFG As Short
    Public Tip As Short
    Public P1HS, P1WS As Single
    Public GP As Short
    Public GpSc As Short
    Public red As Short
    Public stsL As Integer
    Public PasName As String
    Public RcvData, SetF, fom As String
    Public GC As Short
    Public F03_Col As Short
    Public F03_Ds As Short

    Public Function x_clos2(ByRef f0 As Short, ByRef CH As Short, ByRef GP As Short, ByRef ST2 As Single) As Object
        Call RS_ByIN(RSAdrs(GP))
        ' These locals shadow the module fields k0 and k2; k0 counts consecutive failed reads of a
        ' block and starts at 0.
        Dim xx, i0, i3, k0, k2 As Short
        Dim samples(f0 + 300) As Short, ac2 As Short
        Dim s1, s2, a2, v1 As Single
        xx = 0

        ' The longest window searched ends at 200 + (f0 - 150) - 1 = f0 + 49, so reading up to ac2
        ' covers it.
        ac2 = f0 + 50
        stsL = RS_ByWrt(RSAdrs(GP), ":MEM:POIN CH" & CH & "," & xx)
        i0 = 0
        If BiTyp(GP) Then
            ''8/29/2023
            stsL = RS_ByWrt(RSAdrs(GP), ":MEM:BDAT? 125")
            ' Blocks run up to ac2 = f0 + 50. samples holds f0 + 300 values, so the overrun of the
            ' last block (at most f0 + 249) still fits.
            For k2 = 0 To ac2 - xx Step 125
                If stsL > 0 Then Debug.Print("要求err") : Return -1
                Do ' 構造体で　125bit(1500/12b)
                    ' A reply is 3 leading bytes plus two bytes per sample, 125 * 2 + 3 = 253.
                    stsL = RS_tfrin(RSAdrs(GP), 125 * 2 + 3)
                    If k0 > 3 Then Return -1
                    ' Only a negative return leaves the retry loop; otherwise the pointer is reset
                    ' to the block start and the block requested again after a wait; the read after a
                    ' fourth failure in a row returns -1.
                    If stsL < 0 Then Exit Do
                    Form03.Label2.Text = "データ転送エラー CH=" & CH & "ﾃﾞｰﾀ位置" & k2 & "連続エラー数=" & Str(k0) & "受信データ数=" & stsL
                    stsL = RS_ByWrt(RSAdrs(GP), ":MEM:POIN CH" & CH & "," & xx + k2)
                    stsL = RS_ByWrt(RSAdrs(GP), ":MEM:BDAT? 125")
                    k0 = k0 + 1
                    Call Wait(10)
                Loop
                k0 = 0
                ' The next block is requested here, before this one is decoded, and the next pass
                ' starts with its read; none is requested after the last block.
                If k2 + 125 <= ac2 - xx Then stsL = RS_ByWrt(RSAdrs(GP), ":MEM:BDAT? 125")
                For i3 = 0 To 124
                    ' This is 12-bit offset binary: bytes 0x08, 0x00 give 0, and 0x0F, 0xFF give
                    ' 4095 - 2048 = 2047.
                    samples(i3 + k2) = (Bdt(i3 * 2 + 3) And 15) * 256 + Bdt(i3 * 2 + 4) - 2048
                Next i3
            Next k2
        Else '' 8/29/2023 配列数値と転送数2バイトのため要注意「-」 PU3などACの時
            stsL = RS_ByWrt(RSAdrs(GP), ":MEM:BDAT? 200")
            For k2 = 0 To ac2 - xx Step 200
                If stsL > 0 Then Debug.Print("ﾖｳｷｭｳerr") : Return -1
                Do ' 構造体で　200bit(1500/12b)
                    stsL = RS_tfrin(RSAdrs(GP), 200 * 2 + 3)
                    If k0 > 3 Then Return -1
                    If stsL < 0 Then Exit Do
                    Form03.Label2.Text = "データ転送エラー CH=" & CH & "ﾃﾞｰﾀ位置" & Str(k2) & "連続エラー数=" & Str(k0) & "受信データ数=" & stsL
                    stsL = RS_ByWrt(RSAdrs(GP), ":MEM:POIN CH" & CH & "," & xx + k2)
                    stsL = RS_ByWrt(RSAdrs(GP), ":MEM:BDAT? 200")
                    k0 = k0 + 1
                    Call Wait(10)
                Loop
                k0 = 0
                If k2 + 200 <= ac2 - xx Then stsL = RS_ByWrt(RSAdrs(GP), ":MEM:BDAT? 200")
                If BiTyp(RSAdrs(GP)) = 3 Then
                    For i3 = 0 To 199
                        samples(i3 + k2) = Bdt(i3 * 2 + 3) * 256 + Bdt(i3 * 2 + 4) - 8192
                    Next i3
                Else
                    For i3 = 0 To 199
                        ' This is 12-bit two's complement, where bit 3 subtracts its weight: bytes
                        ' 0x0F, 0xFF give (7 - 8) * 256 + 255 = -1.
                        samples(i3 + k2) = ((Bdt(i3 * 2 + 3) And 7) - (Bdt(i3 * 2 + 3) And 8)) * 256 + Bdt(i3 * 2 + 4)
                    Next i3
                End If
            Next k2
        End If

        s1 = 6.283185
        ST2 = 200 ' ch2Trig
        ' The window starts at ST2 = 200 and ends at f0; for f0 = 1200 it first holds samples 200
        ' to 1199.
        i3 = f0 - 200
        a2 = 0
        s2 = 0
        For i0 = ST2 To ST2 + i3 - 1
            ' s1 is 2 pi, so a2 and s2 are the sine and cosine sums of one cycle across the
            ' window, and their magnitude peaks when the window spans one period.
            a2 = a2 + samples(i0) * Math.Sin(s1 * (i0 - ST2) / i3)
            s2 = s2 + samples(i0) * Math.Cos(s1 * (i0 - ST2) / i3)
        Next i0
        v1 = Math.Sqrt(a2 ^ 2 + s2 ^ 2)
        ' The window is lengthened one sample at a time while the magnitude rises; a rise reaching
        ' length f0 - 150 gives -1.
        While True ' 100%
            a2 = 0
            s2 = 0
            i3 = i3 + 1
            For i0 = ST2 To ST2 + i3 - 1
                a2 = a2 + samples(i0) * Math.Sin(s1 * (i0 - ST2) / i3)
                s2 = s2 + samples(i0) * Math.Cos(s1 * (i0 - ST2) / i3)
            Next i0
            If v1 < Math.Sqrt(a2 ^ 2 + s2 ^ 2) Then
                v1 = Math.Sqrt(a2 ^ 2 + s2 ^ 2)
                If i3 >= f0 - 150 Then Return -1
            Else
                i3 = i3 - 1 ' Loop最後の計算をキャンセル
                Exit While
            End If
        End While

        ' Only if the first lengthening already lowered the magnitude (i3 still f0 - 200) is the
        ' window shortened instead; a rise reaching length f0 - 300 gives -1.
        If i3 <= f0 - ST2 Then '7/26/2023
            While True ' 0%
                a2 = 0
                s2 = 0
                i3 = i3 - 1 ' 必要
                For i0 = ST2 To ST2 + i3 - 1
                    a2 = a2 + samples(i0) * Math.Sin(s1 * (i0 - ST2) / i3)
                    s2 = s2 + samples(i0) * Math.Cos(s1 * (i0 - ST2) / i3)
                Next i0
                If v1 < Math.Sqrt(a2 ^ 2 + s2 ^ 2) Then
                    v1 = Math.Sqrt(a2 ^ 2 + s2 ^ 2)
                    If i3 <= f0 - 300 Then Return -1
                Else
                    i3 = i3 + 1
                    Exit While
                End If
            End While
        End If
        ' The result is the first sample after the best window, so a length of 1003 gives 1203.
        Return i3 + 200
    End Function
    ''' <summary>
    ''' acunt is the number of readings held. Q(14) = 0 keeps only the latest reading. Modes 2 and 3
    ''' keep the reading with the largest vht or iht(0). Any other mode adds the reading to running
    ''' sums.
    ''' </summary>
    Public Sub aver(ByRef acunt As Short)
        Dim nha, vta4, it2, i1 As Short
        ' vhm0 holds the distortion of the reading kept in modes 2 and 3; a saved interval
        ' (acunt 0) starts it again.
        Static vhm0 As Single
        If acunt = 0 Then vhm0 = 0
        If Q(14) = 0 Then GoTo s03
        If Q(14) = 2 Then
            ' With 3.1 kept, a vht of 2.5 returns unchanged, while 4.0 replaces the kept reading
            ' and sets vhm0 to 4.0.
            If vhm0 < vht Then GoTo s03
            Return
        End If
        If Q(14) = 3 Then
            If vhm0 < iht(0) Then GoTo s03
            Return
        End If
        ' Single-phase three-wire sums every index from 1 to 256; otherwise it sums only the odd
        ' indices 1, 3, ..., 49.
        If Form01.Option8(4).Checked = True Then
            vta4 = 256 ' k1(単相3線:4,256)
            nha = 1
        Else
            vta4 = 49 '  49
            nha = 2
        End If
        For i1 = 1 To vta4 Step nha
            vta(i1) = vta(i1) + vt(i1)
            wtv(i1) = wtv(i1) + wt0(i1)
            vav(i1) = vav(i1) + va0(i1)
            For it2 = 0 To FidMax
                ita(it2, i1) = ita(it2, i1) + IT(it2, i1)
                wta(it2, i1) = wta(it2, i1) + WT(it2, i1)
                wti(i1) = wti(i1) + wt1(it2, i1)
                vrta(it2, i1) = vrta(it2, i1) + vrt(it2, i1)
                vai(it2, i1) = vai(it2, i1) + va1(it2, i1)
            Next it2
        Next i1

        For i1 = 0 To 2
            Vrms3(i1) = Vrms3(i1) + Vrms(i1)
        Next i1
        For it2 = 0 To FidMax
            For i1 = 0 To 2
                Irms3(it2, i1) = Irms3(it2, i1) + Irms(it2, i1)
            Next i1
        Next it2
        acunt = acunt + 1
        Return
s03:
        ' Every jump to s03 comes before nha is set, so nha is chosen here; the copy runs to hr
        ' rather than to 256 or 49.
        If nha = 0 Then
            If Form01.Option8(4).Checked = True Then nha = 1 Else nha = 2
        End If
        If Q(14) = 3 Then vhm0 = iht(0) Else vhm0 = vht
        For i1 = 1 To hr Step nha ' nha k1(単相3線:1,256)
            vta(i1) = vt(i1) ' vht
            wtv(i1) = wt0(i1)
            vav(i1) = va0(i1)
            ' wti is cleared because it is rebuilt as the sum of wt1 over the phases.
            wti(i1) = 0
            For it2 = 0 To FidMax ' 4/25/2023
                ita(it2, i1) = IT(it2, i1)
                wta(it2, i1) = WT(it2, i1)
                wti(i1) = wti(i1) + wt1(it2, i1)
                vrta(it2, i1) = vrt(it2, i1)
                vai(it2, i1) = va1(it2, i1)
            Next it2
        Next i1
        For i1 = 0 To 2
            Vrms3(i1) = Vrms(i1)
        Next i1
        For it2 = 0 To FidMax
            For i1 = 0 To 2
                Irms3(it2, i1) = Irms(it2, i1)
            Next i1
        Next it2
        acunt = 1
    End Sub
    ''' <summary>
    ''' Draws pr in QBColor colour Col on Form03's Picture1 at X * P1WS, Y * P1HS.
    ''' </summary>
    Public Sub cha(ByVal Col As Short, ByRef X As Short, ByRef Y As Short, ByRef pr As String)    ''****** 12/20/2020 VB.net 使用
        Dim h1 As System.Drawing.Graphics
        Dim k3 As System.Drawing.SolidBrush
        h1 = Form03.AutoGraphics(Form03.Picture1)
        k3 = New System.Drawing.SolidBrush(System.Drawing.ColorTranslator.FromOle(QBColor(Col)))
        h1.DrawString(pr, Form03.Font, k3, X * P1WS, Y * P1HS)
    End Sub
    ''' <summary>
    ''' The sample index of the first rising zero crossing of channel CH of recorder GP at or after
    ''' sample f0, read as BDftinput reads it; -1 when none is found within two rate spans.
    ''' </summary>
    Public Function x_clos(ByVal f0 As Single, ByVal CH As Short, ByVal GP As Short, ByVal rate As Single) As Single
        Dim n, k, er, cnt As Short
        Dim s() As Short
        ' For rate 500, cnt is 1002 and blocks start at 0, 200, ..., 1000; the last block ends at
        ' 1199, within the extra 200 entries.
        cnt = Int(rate * 2) + 2
        ReDim s(cnt + 200)
        Call RS_ByIN(RSAdrs(GP))
        For k = 0 To cnt Step 200
            er = 0
            Do
                RS_BCls(RSAdrs(GP))
                stsL = RS_ByWrt(RSAdrs(GP), ":MEM:POIN CH" & CH & "," & Int(f0) + k & ";:MEM:BDAT? 200")
                stsL = RS_tfrin(RSAdrs(GP), 403)
                er = er + 1
                ' The fourth attempt that still ends without a negative status gives -1.
                If stsL >= 0 And er > 3 Then Return -1
            Loop Until stsL < 0
            For n = 0 To 199
                If BiTyp(GP) = 3 Then
                    s(k + n) = Bdt(n * 2 + 3) * 256 + Bdt(n * 2 + 4) - &H2000
                Else
                    s(k + n) = ((Bdt(n * 2 + 3) And &H7) - (Bdt(n * 2 + 3) And &H8)) * &H100 + Bdt(n * 2 + 4)
                End If
            Next
        Next
        ' The crossing is interpolated between the last negative and the first non-negative sample.
        For n = 1 To cnt
            ' For example, s(n - 1) = -30 and s(n) = 10 give Int(f0) + n - 1 + 0.75.
            If s(n - 1) < 0 And s(n) >= 0 Then Return Int(f0) + n - 1 + s(n - 1) / (s(n - 1) - s(n))
        Next
        Return -1
    End Function
    ''' <summary>
    ''' One acquisition: the other recorders are started on the external trigger, then recorder GP
    ''' starts and stops; sts is 0 once it answers "1", -1 on timeout.
    ''' </summary>
    Public Sub star(ByVal GP As Short, ByRef sts As Short)
        Dim a As Short, st As String = "", T0 As Single
        For a = 0 To GpSc
            If a <> GP Then stsL = RS_wrt(RSAdrs(a), ":STAR")
        Next
        ' With more than one recorder, the others get a pause after :STAR before GP starts.
        If GpSc >= 1 Then Wait(2000)
        RS_BCls(GP)
        ' *OPC? makes GP answer 1 once the start and stop have completed.
        stsL = RS_wrt(RSAdrs(GP), ":STAR;:STOP;*OPC?")
        T0 = DateAndTime.Timer
        Do
            st = RS_T_Red(GP)
        Loop Until st = "1" Or Math.Abs(DateAndTime.Timer - T0) > 4
        sts = If(st = "1", 0, -1)
    End Sub
    ''' <summary>
    ''' Form03's phasor diagram at (x, y), as Form02's vectol2: Vb and Ib hold the real and imaginary
    ''' parts of V and I of each phase at 2*phase and 2*phase+1, drawn rotated by r, the largest
    ''' voltage length long and currents half as long.
    ''' </summary>
    Public Sub vectol(ByRef Vb() As Single, ByRef Ib() As Single, ByVal r As Single, ByVal k0 As Short, ByVal x As Short, ByVal y As Short, ByRef Q() As Short, ByVal length As Short)
        Dim p As Short, ang, lg As Single
        Dim m(1) As Single, t(3, 1) As Short
        Dim col() As Short = {10, 11, 12, 13}
        ' m(0) becomes the longest voltage phasor (even p) and m(1) the longest current phasor
        ' (odd p).
        For p = 0 To 2 * k0 + 1
            m(p Mod 2) = Math.Max(m(p Mod 2), Math.Sqrt(Vb(p) ^ 2 + Ib(p) ^ 2))
        Next
        For p = 0 To 2 * k0 + 1
            ang = Math.Atan2(Ib(p), Vb(p)) + r
            ' The 1e-20 keeps all-zero input from dividing by zero. Mod binds before +, so
            ' currents are drawn half as long.
            lg = Math.Sqrt(Vb(p) ^ 2 + Ib(p) ^ 2) / (m(p Mod 2) + 1.0E-20) * length / (1 + p Mod 2)
            ' col and t have four entries, so k0 may be only 0 or 1.
            t(p, 0) = x + lg * Math.Cos(ang)
            t(p, 1) = y + lg * Math.Sin(ang)
            yajirusi(x, y, t(p, 0), t(p, 1), col(p), 0)
        Next
        ' The third phase: V3 joins the tips of V1 and V2, I3 = -(I1 + I2) dotted.
        If (Q(2) = 2 Or Q(2) = 4) And k0 > 0 Then
            Form03.F3_Lin(t(0, 0), 400 - t(0, 1), t(2, 0), 400 - t(2, 1), 0, 8, "")
            ' With x = 200 and current tips at 250 and 180, the tip is 600 - 250 - 180 = 170, that
            ' is, 200 - (50 - 20).
            yajirusi(x, y, 3 * x - t(1, 0) - t(3, 0), 3 * y - t(1, 1) - t(3, 1), 6, 2)
        End If
    End Sub
    ''' <summary>The save of 三相3M: the record DatSave writes, with the three-phase RMS block always present.</summary>
    Public Sub DatSave3M(ByRef acunt As Object)
        DatSave(acunt, True)
    End Sub
End Module
