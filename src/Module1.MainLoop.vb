' Runs the measurement cycle. Each pass finds two sync points in the samples, or uses a fixed
' spacing, and reads a sample block through BDftinput. It then adjusts channel ranges and
' reacquires until a block needs no range change. Next it runs FFT on every voltage and
' feeder-current channel. From the results it derives per-order magnitudes, rms values, phase
' angles, active and reactive power sums, distortion ratios and maxima, and writes them into
' module-level arrays that Data_print, aver, DatSave and ICout read. The outer loop leaves only
' once EndDat has passed; then rs_lcl is called, file 2 is closed and the program ends.
Option Strict Off
Option Explicit On
Imports System.Math
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Module Module1

    'Fid    基本波成分の次数
    '取り込み次数　Ex 1,3,5,7,9,11・・・・・
    '
    '   次数関連
    '   FFTポインタ配列
    '   FFTデータ結果
    '　表示更新カウンタ
    Public Sub Main_loop()

        Dim X_Clos_sts As Short
        Dim Fld As String = ""

        Dim IE As Short
        Dim X_CKnt As Short   'クロスオーバー連続検出回数
        ' One counter per channel pair, indexed IE / 2. It counts consecutive passes with small
        ' readings. Static keeps the counts across calls of this Sub.
        Static SI(9) As Short
        Dim ans As Short        'プリント　ステータス
        ' Per-feeder accumulators for one harmonic order. They are cleared at the start of every
        ' order and copied into IT, WT, vrt, wt1 and va1 at its end.
        Dim ITSum(), wt1Sum(), va1Sum(), WTSum(), vrtSum() As Object
        Dim i As Short

        Dim Sync0 As Single, Sync1 As Single

        Dim fi As Single

        Dim Z As Short
        Dim X As Single, X1 As Single, Y As Single
        Dim rhc As Single, rhl1 As Single, va1l As Single
        Dim va0l As Single, wt0l As Single, vt0 As Single, beki As Single
        Dim F0 As Single, F1 As Single
        Dim fia As Single

        Dim dsb As String
        Dim TX01 As Short
        Dim keta As Short
        Dim L3 As Integer
        Dim sm0 As Short
        ReDim ITSum(FidMax), wt1Sum(FidMax), va1Sum(FidMax), WTSum(FidMax), vrtSum(FidMax)

        GP = 0

        Dim XLoS As Short   '   電圧のセンスリード用-50の補正定数

        ' BiTyp(GC) selects a scale of 80 or 100 for the sync offsets and for L3. Example: T_Div =
        ' 1 with BiTyp(GC) = 0 gives L3 = 80000.
        If BiTyp(GC) = 0 Then
            ' Example: S_Div = 10 gives 10 * 80 / 100 * 2 - 50 = -34, which the next check raises
            ' to 0.
            XLoS = S_Div * 80 / 100 * 2 - 50
            TX01 = S_Div * 80 / 100 * 2 + 18.3 / T_Div * 80 - 50
            L3 = (1 / T_Div) * 1000 * 80
        Else
            XLoS = S_Div * 100 / 100 * 2 - 50
            TX01 = S_Div * 100 / 100 * 2 + 18.3 / T_Div * 100 - 50
            L3 = (1 / T_Div) * 1000 * 100
        End If
        ' Keeps the sync search start and the fixed-mode Sync0 from going below 0.
        If XLoS < 0 Then XLoS = 0

        ' One full measurement, calculation and report per pass.
        Do
            ' Repeats acquisition until a block arrives with no range change (the Exit Do further
            ' down). A failed sync search restarts it through Continue Do.
            Do
                Form03.Label2.Text = "測定中"
                Application.DoEvents()

                ' X_Clos位置確認 & クロスオーバー位置とサンプル間隔決定
                star(0, X_Clos_sts)
                Form03.Label2.Text = "周波数確認中"
                Application.DoEvents()

                ' Mode 0 searches for both sync points with x_clos, mode 1 uses a spacing of L3 /
                ' 50, and mode 2 uses L3 / 60. Modes 1 and 2 mark the frequency label with Fld.
                If X_ClosMod = 0 Then
                    Sync0 = x_clos(XLoS, CH(0), 0, (L3 / 100))
                    Sync1 = x_clos(TX01, CH(0), 0, (L3 / 100))
                    ' A result of -1 from either search counts as a failure. RS_clr is sent to the
                    ' instrument, and to the second one when GpSc = 1, and the search retries
                    ' after Wait(500). The sixth consecutive failure resets the counter and
                    ' switches to fixed mode 1.
                    If Sync0 = -1 Or Sync1 = -1 Then
                        stsL = RS_clr(RSAdrs(0))
                        If GpSc = 1 Then
                            stsL = RS_clr(RSAdrs(1))
                        End If

                        Wait(500)
                        X_CKnt += 1
                        If X_CKnt > 5 Then
                            X_CKnt = 0
                            X_ClosMod = 1
                        End If
                        Continue Do
                    Else
                        ' A successful search clears both the failure count and the fixed-mode
                        ' tag.
                        X_CKnt = 0
                        Fld = ""
                    End If
                ElseIf X_ClosMod = 1 Then
                    ' Example: L3 = 80000 gives Sync1 = Sync0 + 1600, and the label then shows
                    ' 80000 / 1600 = 50.00 Hz.
                    Sync0 = XLoS
                    Sync1 = Sync0 + L3 / 50
                    Fld = "固定"
                ElseIf X_ClosMod = 2 Then
                    Sync0 = XLoS
                    Sync1 = Sync0 + L3 / 60
                    Fld = "固定"
                End If

                If Sync0 = -1 Or Sync1 = -1 Then
                    stsL = RS_clr(RSAdrs(0))
                    If GpSc = 1 Then
                        stsL = RS_clr(RSAdrs(1))
                    End If

                    Wait(500)
                    X_CKnt += 1
                    If X_CKnt > 5 Then
                        X_ClosMod = 0
                        X_CKnt = 0
                    End If
                    Continue Do
                Else
                    X_CKnt = 0
                End If

                ' The frequency shown is L3 divided by the sync distance, so it comes from the
                ' spacing that will actually be used.
                Form03.Label2.Text = "基本周波数 " & VB6.Format(L3 / (Sync1 - Sync0), "##.00") & "Hz" & Fld
                Application.DoEvents()

                ' BDftinput fills Dat with samples and mxd with the per-channel peak codes used
                ' below, and sets ans.
                BDftinput(k0, CH, Dat, Sync0, Sync1, P, GP, mxd, ans)

                ' When ans is above 3, it is reset and the inner loop runs again without any range
                ' check.
                If ans > 3 Then
                    ans = 0  ' 高速データ読み込み用割り込み処理
                Else           ' 通常データ表示
                    '               ここをお示した =  2019/01/27 改造  =
                    If sm > 0 And PrtDat <= Now Then
                        stsL = RS_wrt(RSAdrs(0), ":PRIN")
                        Wait(10000)
                        If GpSc = 1 Then
                            stsL = RS_wrt(RSAdrs(1), ":PRIN")
                            Wait(10000)   '  500 --2019/08/11 -> 10000 変更  600 A以外
                        End If
                        PrtDat = DateAdd(DateInterval.Minute, sm, PrtDat)
                    End If
                    ' プリント終わり
                    i = 0
                    ' Z scales all three code thresholds. With BiTyp(0) = 3 they become 6400, 3200
                    ' and 1600.
                    If BiTyp(0) = 3 Then Z = 4 Else Z = 1

                    ' IE takes the even values 0 to FidMax * 2 + 2. Each pair IE and IE + 1 is
                    ' judged together, so SI is indexed 0 to FidMax + 1.
                    For IE = 0 To FidMax * 2 + 3 Step 2
                        ' Checks run from largest to smallest. A code above 1600 * Z calls RngUp
                        ' while Vl is below VLMax. A code above 800 * Z calls RngYbUp while ymg <
                        ' 2. Both codes below 400 * Z call RngDun only on the sixth consecutive
                        ' such pass, while Vl is above VLMin.
                        If (mxd(IE) > 1600 * Z Or mxd(IE + 1) > 1600 * Z) And Vl(IE) < VLMax(GPIBCH(IE), CH(IE)) Then
                            Debug.Print("チャンネル-" & IE / 2 + 1 & "測定値最大 " & Vl(IE) & " DAコード-" & mxd(IE) & " " & mxd(IE + 1))
                            RngUp(IE, Vl, CH, k0, ymg, GPIBCH(IE))
                            i += 1
                            SI(IE / 2) = 0

                        ElseIf (mxd(IE) > 800 * Z Or mxd(IE + 1) > 800 * Z) And ymg(IE) < 2 Then
                            Debug.Print("チャンネル-" & IE / 2 + 1 & "測定値最大 " & Vl(IE) & " DAコード-" & mxd(IE) & " " & mxd(IE + 1))
                            ' RngYbUp does not add to i, so this change alone does not force
                            ' another acquisition.
                            RngYbUp(IE, Vl, CH, k0, ymg, GPIBCH(IE))
                            SI(IE / 2) = 0
                        ElseIf (mxd(IE) < 400 * Z And mxd(IE + 1) < 400 * Z) And Vl(IE) > VLMin(GPIBCH(IE), CH(IE)) Then
                            SI(IE / 2) += 1
                            If SI(IE / 2) > 5 Then
                                SI(IE / 2) = 0
                                Debug.Print("チャンネル-" & IE / 2 + 1 & "測定値　 " & Vl(IE) & " DAコード-" & mxd(IE) & " " & mxd(IE + 1))
                                RngDun(IE, Vl, CH, k0, ymg, GPIBCH(IE))
                                i += 1
                            End If
                        Else
                            SI(IE / 2) = 0
                        End If
                    Next
                    ' i counts only the RngUp and RngDun calls. For example, two changes wait
                    ' Wait(400) before reacquiring. With no changes, the current block is kept for
                    ' calculation.
                    If i > 0 Then
                        Wait(i * 200)
                    Else
                        Exit Do
                    End If

                End If
                '                ここまでお示した+ 2019/01/27 改造
            Loop
            ' 2ｗ3ｗ
            If Q(2) = 4 Then
                ' When Q(2) = 4, channel 2 is rebuilt as channel 0 minus channel 1. Each feeder's
                ' third current is the sum of its first two, e.g. NF = 1 gives Dat(8) = Dat(6) +
                ' Dat(7).
                For l As Short = 0 To P
                    Dat(2, l) = Dat(0, l) - Dat(1, l)
                    For NF As Short = 0 To FidMax
                        Dat(5 + NF * 3, l) = Dat(3 + NF * 3, l) + Dat(4 + NF * 3, l)
                    Next
                Next
            End If

            Form03.Label2.Text = "ＦＦＴ演算中"
            Application.DoEvents()

            ' k=評価チャンネル  l=計算データPoint  e= 基本波成分のポインタ(0 start)   sync0-ﾃﾞｰﾀスタート  rnd0-スタート周波数
            '           k=評価チャンネル     l=計算データPoint　  b=従属/独立変数番号
            '           hr= 評価次数         e=換算らい余弦・正弦SERIES
            '           r(l)=係数R(l)        all全記録バッファー　　　　　plx=波高率
            '           ｆｔｉ(浮動小数点実数)　　　　ｐ=フーリエ係数
            '       Dat()=サンプルデータ（X）配列  l0==フーリエ係数　 kp=FFT配列ポインタ
            ' *************** 電圧演算 **************
            For k As Short = 0 To k2

                e = k
                ' Voltages 0 to 2 read the range type of pair 0; each feeder's currents read pair
                ' (NF + 1) * 2, which is (e \ 3) * 2, as * binds before \.
                If BiTyp(GPIBCH(e \ 3 * 2)) = 3 Then
                    ' The divisor keta is 640, 80 or 160, depending on BiTyp of the pair's GPIB
                    ' channel.
                    keta = 640
                ElseIf BiTyp(GPIBCH(e \ 3 * 2)) = 1 Then
                    keta = 80
                Else
                    keta = 160
                End If

                ' fti and r are reallocated with P + 1 elements before each FFT, so no earlier
                ' channel's values remain.
                ReDim fti(P), r(P)
                FFT(br, P, l0, fti, r, e)

                For l As Short = 1 To hr
                    fi = 1
                    ' Order l combines bins l and P - l. The result is divided by keta and by
                    ' 1.41421 (the square root of 2) and scaled by range Vl(0) and PT. fi is
                    ' always 1.
                    bV(k, l) = (r(l) + r(P - l)) * Vl(0) / keta / 1.41421 * PT * fi
                    AV(k, l) = (fti(P - l) - fti(l)) * Vl(0) / keta / 1.41421 * PT * fi
                Next


                ' These keep the unscaled bin-1 values, without the range, keta or PT factors.
                bv0(k) = r(1) + r(P - 1)              ' 基本波実成分
                av0(k) = fti(P - 1) - fti(1)              ' 基本波虚成分

                For NF As Short = 0 To FidMax
                    ' Feeder currents sit in groups of three from channel 3. Example: NF = 0, k =
                    ' 2 gives e = 5, whose range pair is (5 \ 3) * 2 = 2.
                    e = NF * 3 + k + 3

                    If BiTyp(GPIBCH((e \ 3) * 2)) = 3 Then
                        keta = 640
                    ElseIf BiTyp(GPIBCH((e \ 3) * 2)) = 1 Then
                        keta = 80
                    Else
                        keta = 160
                    End If

                    ReDim fti(P), r(P)
                    FFT(br, P, l0, fti, r, e)
                    For l As Short = 1 To hr
                        fi = 1
                        ' Currents use the feeder's own range Vl((NF + 1) * 2), multiplied by
                        ' CT(NF) and divided by Ir(NF).
                        bI(NF, k, l) = (r(l) + r(P - l)) * Vl((NF + 1) * 2) / keta / 1.41421 * CT(NF) / Ir(NF) * fi
                        aI(NF, k, l) = (fti(P - l) - fti(l)) * Vl((NF + 1) * 2) / keta / 1.41421 * CT(NF) / Ir(NF) * fi
                    Next

                    bI0(NF, k) = r(1) + r(P - 1)              ' 基本波実成分
                    aI0(NF, k) = fti(P - 1) - fti(1)              ' 基本波虚成分

                Next
            Next
            Form03.Label2.Text = "各種演算中"
            Application.DoEvents()

            '  ****** rms 演算 *********
            For k As Short = 0 To k2
                If BiTyp(GPIBCH(k \ 3 * 2)) = 3 Then
                    keta = 640
                ElseIf BiTyp(GPIBCH(k \ 3 * 2)) = 1 Then
                    keta = 80
                Else
                    keta = 160
                End If
                Vrms(k) = 0
                ' Rms is the square root of the mean of samples 0 to P - 1, then scaled like the
                ' FFT results but without the 1.41421 divisor.
                For l As Short = 0 To P - 1
                    Vrms(k) += Dat(k, l) ^ 2
                Next
                Vrms(k) = Sqrt(Vrms(k) / P) * Vl(0) / keta * PT
                For NF As Short = 0 To FidMax
                    ' For voltage channels 0 to 2, k \ 3 is 0, so this picks pair (NF + 1) * 2,
                    ' the same pair the FFT step used.
                    If BiTyp(GPIBCH((k \ 3 + NF + 1) * 2)) = 3 Then
                        keta = 640
                    ElseIf BiTyp(GPIBCH((k \ 3 + NF + 1) * 2)) = 1 Then
                        keta = 80
                    Else
                        keta = 160
                    End If
                    Irms(NF, k) = 0
                    For l As Short = 0 To P - 1
                        Irms(NF, k) += Dat(NF * 3 + k + 3, l) ^ 2
                    Next
                    Irms(NF, k) = Sqrt(Irms(NF, k) / P) * Vl((NF + 1) * 2) / keta * CT(NF) / Ir(NF)
                Next
            Next
            ' JIS-C-1102 準拠
            For hn As Short = 1 To hr

                ' Per-order sums, restarted for every order hn.
                vt0 = 0 : rhc = 0 : va1l = 0 : rhl1 = 0
                For NF As Short = 0 To FidMax
                    ITSum(NF) = 0 : wt1Sum(NF) = 0 : va1Sum(NF) = 0 : WTSum(NF) = 0 : vrtSum(NF) = 0
                Next


                ' Only channels 0 to k0 are summed here. When Q(2) = 4, channel 2 is added in the
                ' block after this loop.
                For k As Short = 0 To k0
                    If hn = 1 Then
                        ' CShort(True) is -1, so a negative real part adds pi to the angle. The
                        ' 1.0E-20 keeps Atan from dividing by zero when the real part is exactly
                        ' 0. The phase is stored only at order 1 and reused for every higher
                        ' order.
                        V1r(k) = Atan(bV(k, hn) / (AV(k, hn) + 1.0E-20)) - CShort(AV(k, hn) < 0) * pi
                    End If


                    VDt(hn, k) = Sqrt(AV(k, hn) ^ 2 + bV(k, hn) ^ 2)

                    For NF As Short = 0 To FidMax
                        IDt(NF, hn, k) = Sqrt(aI(NF, k, hn) ^ 2 + bI(NF, k, hn) ^ 2)
                    Next

                    vt0 = vt0 + VDt(hn, k)
                    For NF As Short = 0 To FidMax
                        ITSum(NF) = ITSum(NF) + IDt(NF, hn, k)
                    Next

                    ' Rebuilding each current from magnitude and angle keeps its direction, so the
                    ' net effect is to multiply both parts by Sqrt(3). Example: a = -1, b = 0
                    ' gives Y = pi and a = -1.732. IDt and ITSum were already taken above, so only
                    ' the power sums below see the scaled values.
                    If Q(2) = 3 Then        '   2電3線式の場合　　中性線電流の計算処理
                        '   ｙ相電流をU-V相電流のベクトル和により求め、Y=アークセンジェント(-Y/X)
                        For NF As Short = 0 To FidMax
                            If aI(NF, k, hn) < 0 Then
                                X = pi
                            Else
                                X = 0
                            End If
                            Y = Atan(bI(NF, k, hn) / (aI(NF, k, hn) + 1.0E-20)) + X
                            X1 = Sqrt(aI(NF, k, hn) ^ 2 + bI(NF, k, hn) ^ 2)
                            aI(NF, k, hn) = X1 * Cos(Y) * Sqrt(3)
                            bI(NF, k, hn) = X1 * Sin(Y) * Sqrt(3)
                        Next
                    End If
                    ' cosθ平均算出
                    '   位相差の読み込み
                    F0 = V1r(k) * hn
                    '  cosθ,Sinθ算出
                    F1 = Cos(F0)
                    ' Orders are projected onto hn times the order-1 voltage phase. At hn = 1 this
                    ' puts the voltage almost entirely into va1l, with rhl1 near 0.
                    fia = Sin(F0)

                    va1l = va1l + F1 * AV(k, hn) + fia * bV(k, hn)    '  基本波実部の総和
                    rhl1 = rhl1 + F1 * bV(k, hn) - fia * AV(k, hn)  '  基本波虚部の総和
                    For NF As Short = 0 To FidMax
                        ' WTSum is the dot product of the voltage and current vectors. vrtSum is
                        ' their cross product. wt1Sum and va1Sum project the current onto the same
                        ' reference as the voltage sums.
                        WTSum(NF) = WTSum(NF) + AV(k, hn) * aI(NF, k, hn) + bV(k, hn) * bI(NF, k, hn)
                        vrtSum(NF) = vrtSum(NF) + AV(k, hn) * bI(NF, k, hn) - bV(k, hn) * aI(NF, k, hn)
                        wt1Sum(NF) = wt1Sum(NF) + F1 * aI(NF, k, hn) + fia * bI(NF, k, hn)
                        va1Sum(NF) = va1Sum(NF) + F1 * bI(NF, k, hn) - fia * aI(NF, k, hn)
                    Next

                Next

                If Q(2) = 4 Then           '   3電２線式の場合　　基本波の有効数字
                    VDt(hn, 2) = Sqrt(AV(2, hn) ^ 2 + bV(2, hn) ^ 2)
                    vt0 = vt0 + VDt(hn, 2)
                    For NF As Short = 0 To FidMax
                        IDt(NF, hn, 2) = Sqrt(aI(NF, 2, hn) ^ 2 + bI(NF, 2, hn) ^ 2)
                        ITSum(NF) = ITSum(NF) + IDt(NF, hn, 2)
                    Next
                    If hn = 1 Then
                        V1r(2) = Atan(bV(2, hn) / (AV(2, hn) + 1.0E-20)) - CShort(AV(2, hn) < 0) * pi
                    End If
                    F0 = V1r(2) * hn

                    F1 = Cos(F0)
                    fia = Sin(F0)
                    va1l = va1l + F1 * AV(2, hn) + fia * bV(2, hn)    '  基本波実部の総和
                    rhl1 = rhl1 + F1 * bV(2, hn) - fia * AV(2, hn) '  基本波虚部の総和

                End If


                ' vt0 holds k0 + 1 channels, plus channel 2 when Q(2) = 4, but is averaged over k2
                ' + 1.
                vt(hn) = vt0 / (k2 + 1)
                ' A negative real sum adds ±180 to the angle, following the sign of the imaginary
                ' sum. Example: va1l = -1 and rhl1 = 1 give Atan(-1), about -45, plus 180, so
                ' about 135.
                If va1l >= 0 Then
                    rhc = 0
                Else
                    If rhl1 > 0 Then
                        rhc = 180
                    Else
                        rhc = -180
                    End If
                End If

                rt0(hn) = Atan(rhl1 / (va1l + 1.0E-20)) * 180 / 3.14 + rhc

                ' The projected voltage sums are kept per order as wt0 and va0.
                wt0(hn) = va1l                                             ' 総合有効電力
                va0(hn) = rhl1
                For NF As Short = 0 To FidMax
                    IT(NF, hn) = ITSum(NF) / (k2 + 1)
                    If WTSum(NF) >= 0 Then
                        rhc = 0
                    Else
                        If vrtSum(NF) > 0 Then
                            rhc = 180
                        Else
                            rhc = -180
                        End If
                    End If

                    Rt(NF, hn) = (Atan(vrtSum(NF) / (WTSum(NF) + 1.0E-20))) * 180 / 3.14 + rhc
                    If wt1Sum(NF) >= 0 Then
                        rhc = 0
                    Else
                        If va1Sum(NF) > 0 Then
                            rhc = 180
                        Else
                            rhc = -180
                        End If
                    End If
                    rt1(NF, hn) = Atan(va1Sum(NF) / (wt1Sum(NF) + 1.0E-20)) * 180 / 3.14 + rhc

                    WT(NF, hn) = WTSum(NF)
                    vrt(NF, hn) = vrtSum(NF)                            ' 総合無効電力
                    wt1(NF, hn) = wt1Sum(NF)                                        ' 総合有効電力​(n-th)*cos
                    va1(NF, hn) = va1Sum(NF)                                        ' 総合無効電力 (n-th)*sin
                Next
            Next


            ' **********  高調波演算 *************
            vht = 0   '   電圧総合歪率
            ' Maxima start from these floors and are replaced only by larger values. iht sums the
            ' squares of the harmonic currents from 0.
            vhm = 1    '   電圧高調波歪率(最大値)
            ' Hvhm is raised only by orders above 49.
            Hvhm = 0.1  '  1次

            For NF As Short = 0 To FidMax
                iht(NF) = 0  ' 総合歪率
                Ihm(NF) = 2  ' 　電流高調波歪率
                Whm(NF) = 0.5  ' 　総合電力高調波歪率
            Next

            For k As Short = 0 To 2
                VTotal(k) = 0
                For NF As Short = 0 To FidMax
                    ITotal(NF, k) = 0
                Next
            Next

            ' VTotal and ITotal sum the squares of orders 2 to hr for channels 0 to 2. Their
            ' square roots are taken after this loop.
            For hn As Short = 2 To hr
                For k As Short = 0 To 2
                    VTotal(k) += VDt(hn, k) ^ 2
                    For NF As Short = 0 To FidMax
                        ITotal(NF, k) += IDt(NF, hn, k) ^ 2
                    Next
                Next

                ' Example: vt(5) = 3 and vt(1) = 100 give vh(5) = 3 percent. A zero fundamental
                ' leaves every ratio at 0.
                If vt(1) > 0 Then  ' 高調波　歪率
                    vh(hn) = vt(hn) / vt(1) * 100
                Else
                    vh(hn) = 0
                End If
                ' vht collects squared order voltages. Its square root, divided by vt(1), is the
                ' total distortion shown on Label1.
                vht = vht + vt(hn) ^ 2  ' 総合高調波
                If vhm < vh(hn) Then vhm = vh(hn)
                If hn > 49 And Hvhm < vh(hn) Then Hvhm = vh(hn)
            Next

            For NF As Short = 0 To FidMax
                wt0l = 0  '   電力総和 
                va0l = 0  '   力率計算用無効電力
                For hn As Short = 2 To hr
                    ' A zero fundamental current skips all orders for that feeder, so Ih, Wh and
                    ' rht keep their values from the previous pass.
                    If IT(NF, 1) = 0 Then Exit For
                    Ih(NF, hn) = IT(NF, hn) / IT(NF, 1) * 100
                    iht(NF) = iht(NF) + IT(NF, hn) ^ 2  '  電流総合高調波歪率
                    If Ihm(NF) < Ih(NF, hn) Then Ihm(NF) = Ih(NF, hn) '  電流高調波歪率の最大値

                    Wh(NF, hn) = WT(NF, hn) / WT(NF, 1) * 100  '   高調波総合電力
                    wt0l = wt0l + WT(NF, hn)                   ' 総合電力

                    va0l = va0l + vrt(NF, hn)  '  無効電力総和

                    ' The angle is recomputed after each order from the running sums, so its final
                    ' value covers orders 2 to hr.
                    If wt0l >= 0 Then
                        rhc = 0
                    Else
                        If va0l > 0 Then
                            rhc = 180
                        Else
                            rhc = -180
                        End If
                    End If
                    rht(NF) = Atan(va0l / (wt0l + 1.0E-20)) * 180 / 3.14 + rhc
                Next
            Next
            For k As Short = 0 To 2
                VTotal(k) = Sqrt(VTotal(k))
                For NF As Short = 0 To FidMax
                    ITotal(NF, k) = Sqrt(ITotal(NF, k))
                Next
            Next
            For NF As Short = 0 To FidMax
                iht(NF) = Sqrt(iht(NF))
            Next

            vht = Sqrt(vht)
            ' The unit is chosen from feeder FedCh's fundamental power. Example: WT = 2500 selects
            ' k, and 2500 / 1000 formats as 2.500k.
            If WT(FedCh, 1) > 1000000 Or vrt(FedCh, 1) > 1000000 Then
                dsb = "#0.000M"
                beki = 1000000
            ElseIf WT(FedCh, 1) > 1000 Or vrt(FedCh, 1) > 1000 Then
                dsb = "#,##0.000k"
                beki = 1000
            Else
                dsb = "#,##0.0"
                beki = 1
            End If

            Form03.Label2.Text = "データ表示中"
            Application.DoEvents()
            ' The current distortion divides by IT(FedCh, 1) + 0.001, so a zero current yields 0
            ' percent.
            Form03.Label1.Text = "基本波＝" & VB6.Format(vt(1), "##,##0.0") & "V; " & VB6.Format(IT(FedCh, 1), "###0.00") _
                & "A; " & VB6.Format(WT(FedCh, 1) / beki, dsb) & "W; " & VB6.Format(vrt(FedCh, 1) / beki, dsb) & "Var; θ=" _
                & VB6.Format(Rt(FedCh, 1), "##0") & "ﾟ; 総合歪率 V= " & VB6.Format(vht / vt(1), "##0.0%") & "; " _
                & VB6.Format(iht(FedCh) / (IT(FedCh, 1) + 0.001), "I= ##0.0% ")

            ' sm0 is never assigned in this Sub, so aver and DatSave always receive 0.
            Data_print(pfdt)
            '  データー保存
            aver(sm0)

            ' Saving begins only once StartDat has passed. ICout runs only when ic > 0 and ICDat
            ' has passed.
            If StartDat <= Now Then
                DatSave(sm0)
            End If
            If ic > 0 And ICDat <= Now Then
                ICout()
            End If

            Application.DoEvents()

            ' This is the only exit from the outer loop. The statements after it run once, and End
            ' terminates the application.
            If EndDat <= Now Then            'お示した 5-13
                Exit Do
            End If

        Loop
        rs_lcl(RSAdrs(GC))

        FileClose(2)
        End

    End Sub
End Module
