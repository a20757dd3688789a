' Runs the measurement loop until the clock reaches EndDat. Each pass finds a base period, either
' by calling x_clos or from a fixed span. It then calls BDftinput and repeats the inner loop while
' any channel pair still needs a range change. Once the ranges settle, the samples in Dat become
' per-harmonic components through FFT, then RMS values, voltage-current power and angle sums, and
' distortion totals, all kept in module-level arrays. The pass ends by displaying, printing,
' averaging, saving and outputting results on their own schedules. After the last pass the program
' terminates.
Imports System.Math
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports Microsoft.VisualBasic.Compatibility

Partial Module Module1

    'ループメイン
    Public Sub Main_Loop3M()
        Dim ErrCount As Short
        Dim IMul As Short
        Dim Cyc As Integer
        Dim d As Single
        Dim CL400 As Short
        Dim CL1600 As Short
        Dim CO As String = ""
        ' Static, so the counts persist across calls; each slot holds the number of consecutive
        ' passes in which a channel pair qualified for a range decrease.
        Static Kh(9) As Short
        Dim i As Short
        Dim n As Short
        Dim K_1 As Short
        Dim k As Short
        Dim m As Short
        Dim iC As Short
        Dim Pi3d As Single
        Dim DCV As Single, DCW As Single, ZO As Single
        Dim GAV As Single, GAW As Single
        Dim A0r As Single, A0 As Single
        Dim Ka As Single, Kc As Single, K1 As Single
        Dim InT As Single
        Dim Spwr As Single
        Dim FNm As String
        Dim PrDat As Short
        Dim aI_Dc(), Pwrx(), ACV(), AIr(), Pwr0() As Object
        Dim STS As Short
        Dim C0, Cm As Single
        Dim EX_ScMul As Single
        Dim VAIw As Single

        ReDim aI_Dc(FidMax), Pwrx(FidMax), ACV(FidMax), AIr(FidMax), Pwr0(FidMax)

        GP = 0
        ' The multiplier 80 or 100 follows BiTyp of group 0. Example with S_Div=50, T_Div=10 and
        ' type 0: CL400 = 50*0.8*2-50 = 30, CL1600 = 30+146.4 = 176 after Short rounding, and Cyc
        ' = 8000.
        If BiTyp(GP) = 0 Then
            CL400 = S_Div * 80 / 100 * 2 - 50   '最低記録電圧
            If CL400 < 0 Then CL400 = 0
            CL1600 = CL400 + 18.3 / T_Div * 80 '記録できる最大周期数
            Cyc = 1 / T_Div * 1000 * 80     '基本周期
        Else
            CL400 = S_Div * 100 / 100 * 2 - 50   '最低記録電圧
            CL1600 = S_Div * 100 / 100 * 2 + 18.3 / T_Div * 100 - 50 '記録できる最大周期数
            Cyc = 1 / T_Div * 1000 * 100    '基本周期
        End If
        ' Both branches can give a negative CL400, for example S_Div=1 gives 1.6-50. It is clamped
        ' to 0 here so x_clos never gets a negative start.
        If CL400 < 0 Then CL400 = 0
        ' The outer loop covers one complete measure-compute-display cycle; the inner loop exits
        ' only when a pass made no counted range change.
        Do
            Do

                Form03.Label3.Visible = True
                ' DoEvents lets the label changes paint before and after the blocking call to
                ' star.
                Application.DoEvents()
                star(0, STS)
                Form03.Label2.Text = "周波数確認中"
                Application.DoEvents()
                Form03.Label3.Visible = False

                If X_ClosMod = 0 Then
                    C0 = x_clos(CL400, CH(0), 0, Cyc / 100)
                    Cm = x_clos(CL1600, CH(0), 0, Cyc / 100)
                    If C0 = -1 Or Cm = -1 Then
                        stsL = RS_clr(RSAdrs(0))
                        If GpSc = 1 Then
                            stsL = RS_clr(RSAdrs(1))
                        End If
                        Wait(500)
                        ErrCount = ErrCount + 1
                        ' The sixth consecutive failure switches to fixed mode 1, so a missing
                        ' signal cannot stall the loop forever.
                        If ErrCount > 5 Then ErrCount = 0 : X_ClosMod = 1
                        Continue Do

                    Else
                        ErrCount = 0
                        CO = ""
                    End If
                ElseIf X_ClosMod = 1 Then
                    C0 = CL400
                    Cm = C0 + Cyc / 50
                    CO = "固定"
                ElseIf X_ClosMod = 2 Then
                    C0 = CL400
                    Cm = C0 + Cyc / 60
                    CO = "固定"
                End If
                If C0 = -1 Or Cm = -1 Or Cm - C0 = 0 Then
                    stsL = RS_clr(RSAdrs(0))
                    If GpSc = 1 Then
                        stsL = RS_clr(RSAdrs(1))
                    End If
                    Wait(500)
                    ErrCount = ErrCount + 1
                    CL400 = 0
                    If ErrCount > 5 Then X_ClosMod = 0 : ErrCount = 0
                    Continue Do
                End If

                ErrCount = 0
                ' Cyc divided by the span in samples gives the frequency. For example 8000/160 =
                ' 50, shown as "50.00Hz" followed by CO.
                SetF = "基本周波数 " & VB6.Format(Cyc / (Cm - C0), "##.00") & "Hz" & CO
                Debug.Print(Cm & "," & C0 & "," & SetF)
                Form03.Label2.Text = SetF
                Form03.Label2.Refresh()

                BDftinput(k0, CH, Dat, C0, Cm, P, GP, mxd, K_1)
                ' When K_1 comes back above 3, it is reset and the pass jumps to Skip, repeating
                ' acquisition without any range check.
                If K_1 > 3 Then K_1 = 0 : GoTo Skip
                ' PrtDat advances by sm minutes from its own previous value, not from Now. If it
                ' fell behind, it catches up one step per pass, so several consecutive passes may
                ' print.
                If sm > 0 And PrtDat <= Now Then
                    stsL = RS_wrt(RSAdrs(0), ":PRIN")
                    Wait(10000)
                    If GpSc = 1 Then
                        stsL = RS_wrt(RSAdrs(1), ":PRIN")
                        Wait(10000)
                    End If

                    PrtDat = DateAdd(DateInterval.Minute, sm, PrtDat)
                End If

                n = 0
                ' The loop visits channel pairs (k, k+1), giving FidMax+2 pairs, and Kh(k/2) is
                ' exact because k is even. IMul 4 quadruples every peak threshold for BiTyp 3.
                For k = 0 To FidMax * 2 + 3 Step 2
                    If BiTyp(GPIBCH(k)) = 3 Then
                        IMul = 4
                    Else
                        IMul = 1
                    End If
                    ' The branches are tested in order: range up above 1600, a RngYbUp step above
                    ' 800 while ymg is below 4, and range down only after six consecutive quiet
                    ' passes. RngYbUp is not counted in n, so it alone does not force another
                    ' inner pass.
                    If (mxd(k) > 1600 * IMul Or mxd(k + 1) > 1600 * IMul) And Vl(k) < VLMax(GPIBCH(k), CH(k)) Then   'ノイズリダクション用
                        RngUp(k, Vl, CH, k0, ymg, GPIBCH(k))
                        n = n + 1
                        Kh(k / 2) = 0
                    ElseIf (mxd(k) > 800 * IMul Or mxd(k + 1) > 800 * IMul) And ymg(k) < 4 Then   'ノイズリダクション用
                        RngYbUp(k, Vl, CH, k0, ymg, GPIBCH(k))
                        Kh(k / 2) = 0
                    ElseIf (mxd(k) < 400 * IMul And mxd(k + 1) < 400 * IMul) And Vl(k) > VLMin(GPIBCH(k), CH(k)) Then   'ノイズリダクション用
                        Kh(k / 2) = Kh(k / 2) + 1
                        If Kh(k / 2) > 5 Then
                            Kh(k / 2) = 0
                            RngDun(k, Vl, CH, k0, ymg, GPIBCH(k))
                            n = n + 1
                        End If
                    Else
                        ' Any pass that does not qualify for a decrease resets the count, so only
                        ' consecutive quiet passes lead to RngDun.
                        Kh(k / 2) = 0
                    End If
                Next
                ' Each counted change adds 200 ms of settling time before the next try; two
                ' changes wait 400 ms.
                If n < 1 Then
                    Exit Do
                Else
                    Wait(n * 200)
                End If
Skip:
            Loop
            ' Mode 2 derives row 2 as row0-row1 and each group's third row as the sum of its first
            ' two.
            If Q(2) = 2 Then
                For i = 0 To P
                    Dat(2, i) = Dat(0, i) - Dat(1, i)
                    For n = 0 To FidMax
                        Dat(5 + n * 3, i) = Dat(3 + n * 3, i) + Dat(4 + n * 3, i)
                    Next
                Next
            ElseIf Q(2) = 4 Then
                ' Row 2 is computed from the original rows before rows 0 and 1 are shifted by it.
                ' This makes the three rows sum to zero: (a+c)+(b+c)+c = a+b+3c = 0.
                For i = 0 To P
                    Dat(2, i) = -(Dat(0, i) + Dat(1, i)) / 3
                    Dat(0, i) = Dat(0, i) + Dat(2, i)
                    Dat(1, i) = Dat(1, i) + Dat(2, i)
                    For n = 0 To FidMax
                        Dat(5 + n * 3, i) = Dat(3 + n * 3, i) + Dat(4 + n * 3, i)
                    Next
                Next
            End If
            Form03.Label2.Text = "ＦＦＴ演算中"
            Application.DoEvents()
            For n = 0 To k2
                e = n
                ' Integer division sends voltage rows 0 to 2 to GPIBCH(0); the type of that
                ' channel picks the scale divisor 640, 80 or 160.
                If BiTyp(GPIBCH(e \ 3 * 2)) = 3 Then
                    IMul = 640
                ElseIf BiTyp(GPIBCH(e \ 3 * 2)) = 1 Then
                    IMul = 80
                Else
                    IMul = 160
                End If

                ' ReDim without Preserve gives FFT zero-filled buffers on every call.
                ReDim fti(P), r(P)
                FFT(br, P, l0, fti, r, e)
                For k = 1 To hr
                    EX_ScMul = 1
                    ' Harmonic k combines bins k and P-k. Division by 1.41421 turns a peak value
                    ' into an RMS value.
                    bV(n, k) = (r(k) + r(P - k)) * Vl(0) / IMul / 1.41421 * PT * EX_ScMul '基本波実効値
                    AV(n, k) = (fti(P - k) - fti(k)) * Vl(0) / IMul / 1.41421 * PT * EX_ScMul
                    ' d is taken from this row's fundamental. Every harmonic k of this row, and of
                    ' the current rows in the m loop below, is turned by d*k, so all phases refer
                    ' to the same voltage row.
                    If k = 1 Then d = -ImARG(AV(n, k), bV(n, k))

                    ' The rows n+3 are accumulated with += and nothing in this routine clears
                    ' them.
                    AV(n + 3, k) = AV(n + 3, k) + ImPRO(AV(n, k), bV(n, k), Cos(d * k), Sin(d * k))
                    bV(n + 3, k) = bV(n + 3, k) + ImPROj(AV(n, k), bV(n, k), Cos(d * k), Sin(d * k))

                Next

                ' r and fti still hold this row's FFT, so bin 1 is kept here unscaled.
                bv0(n) = r(1) + r(P - 1)
                av0(n) = fti(P - 1) - fti(1)

                For m = 0 To FidMax

                    ' Group m's three rows start at 3+3m; for example m=1 and n=2 give row 8, and
                    ' (e\3)*2 = 4 selects the same channel as Vl((m+1)*2).
                    e = m * 3 + n + 3   '相０

                    If BiTyp(GPIBCH((e \ 3) * 2)) = 3 Then
                        IMul = 640
                    ElseIf BiTyp(GPIBCH((e \ 3) * 2)) = 1 Then
                        IMul = 80
                    Else
                        IMul = 160
                    End If

                    ReDim fti(P), r(P)
                    FFT(br, P, l0, fti, r, e)
                    For k = 1 To hr
                        EX_ScMul = 1
                        bI(m, n, k) = (r(k) + r(P - k)) * Vl((m + 1) * 2) / IMul / 1.41421 * CT(m) / Ir(m) * EX_ScMul  '基本波実効値
                        aI(m, n, k) = (fti(P - k) - fti(k)) * Vl((m + 1) * 2) / IMul / 1.41421 * CT(m) / Ir(m) * EX_ScMul

                        bI(m, n + 3, k) = bI(m, n + 3, k) + ImPROj(aI(m, n, k), bI(m, n, k), Cos(d * k), Sin(d * k))
                        aI(m, n + 3, k) = aI(m, n + 3, k) + ImPRO(aI(m, n, k), bI(m, n, k), Cos(d * k), Sin(d * k))
                    Next
                    bI0(m, n) = r(1) + r(P - 1)
                    aI0(m, n) = fti(P - 1) - fti(1)

                Next 'm

            Next 'n
            Form03.Label2.Text = "各種演算中"
            Application.DoEvents()
            ' RMS is the square root of the mean square over P samples, then scaled. Example:
            ' every sample is 100, with IMul 80, Vl(0)=1 and PT=1, giving 1.25.
            For n = 0 To k2
                If BiTyp(GPIBCH(n \ 3 * 2)) = 3 Then
                    IMul = 640
                ElseIf BiTyp(GPIBCH(n \ 3 * 2)) = 1 Then
                    IMul = 80
                Else
                    IMul = 160
                End If

                Vrms(n) = 0
                For k = 0 To P - 1
                    Vrms(n) = Vrms(n) + Dat(n, k) ^ 2   '実効値演算
                Next
                Vrms(n) = Sqrt(Vrms(n) / P) * Vl(0) / IMul * PT   '実効値

                For m = 0 To FidMax
                    If BiTyp(GPIBCH((n \ 3 + m + 1) * 2)) = 3 Then
                        IMul = 640
                    ElseIf BiTyp(GPIBCH((n \ 3 + m + 1) * 2)) = 1 Then
                        IMul = 80
                    Else
                        IMul = 160
                    End If


                    Irms(m, n) = 0
                    For k = 0 To P - 1
                        Irms(m, n) = Irms(m, n) + Dat(m * 3 + n + 3, k) ^ 2 '実効値演算
                    Next
                    Irms(m, n) = Sqrt(Irms(m, n) / P) * Vl((m + 1) * 2) / IMul * CT(m) / Ir(m) '実効値
                Next 'm

            Next 'n
            ' Each harmonic k clears its accumulators and then sums over the voltage rows.
            For k = 1 To hr
                DCV = 0
                GAV = 0
                DCW = 0
                ZO = 0
                For m = 0 To FidMax
                    aI_Dc(m) = 0
                    Pwrx(m) = 0
                    ACV(m) = 0
                    AIr(m) = 0
                    Pwr0(m) = 0
                Next
                For n = 0 To k2
                    ' True converts to -1 in VB, so pi is added to the angle when the real part is
                    ' negative; the 1.0E-20 keeps the division defined when AV is zero.
                    If k = 1 Then V1r(n) = Atan(bV(n, k) / (AV(n, k) + 1.0E-20)) - (AV(n, k) < 0) * pi
                    VDt(k, n) = Sqrt(AV(n, k) ^ 2 + bV(n, k) ^ 2)
                    For m = 0 To FidMax
                        ' IDt takes its magnitude before the Q(2)=3 scaling below, so IT ignores
                        ' that factor while the power sums use the scaled components.
                        IDt(m, k, n) = Sqrt(aI(m, n, k) ^ 2 + bI(m, n, k) ^ 2)
                    Next
                    DCV = DCV + VDt(k, n)
                    For m = 0 To FidMax
                        aI_Dc(m) = aI_Dc(m) + IDt(m, k, n)
                    Next
                    If Q(2) = 3 Then
                        For m = 0 To FidMax
                            ' Going to polar form and back, with pi added for a negative real
                            ' part, returns the same signs. The net effect multiplies both
                            ' components by the square root of 3.
                            If aI(m, n, k) < 0 Then Pi3d = pi Else Pi3d = 0
                            A0r = Atan(bI(m, n, k) / (aI(m, n, k) + 1.0E-20)) + Pi3d
                            A0 = Sqrt(aI(m, n, k) ^ 2 + bI(m, n, k) ^ 2)
                            aI(m, n, k) = A0 * Cos(A0r) * Sqrt(3)
                            bI(m, n, k) = A0 * Sin(A0r) * Sqrt(3)
                        Next
                    End If

                    ' Rotating harmonic k by k times the row's fundamental angle refers every
                    ' harmonic to that fundamental.
                    Ka = V1r(n) * k

                    Kc = Cos(Ka)
                    K1 = Sin(Ka)
                    DCW = DCW + Kc * AV(n, k) + K1 * bV(n, k)
                    ZO = ZO + Kc * bV(n, k) - K1 * AV(n, k)
                Next

                ' These sums use the dot product (a*c+b*d) and cross product (a*d-b*c) of voltage
                ' and current component pairs over rows 0 to k0.
                For n = 0 To k0
                    Ka = V1r(n) * k
                    Kc = Cos(Ka)
                    K1 = Sin(Ka)
                    For m = 0 To FidMax
                        AIr(m) = AIr(m) + AV(n, k) * aI(m, n, k) + bV(n, k) * bI(m, n, k)
                        Pwr0(m) = Pwr0(m) + AV(n, k) * bI(m, n, k) - bV(n, k) * aI(m, n, k)
                        Pwrx(m) = Pwrx(m) + Kc * aI(m, n, k) + K1 * bI(m, n, k)
                        ACV(m) = ACV(m) + Kc * bI(m, n, k) - K1 * aI(m, n, k)
                    Next
                Next
                VT(k) = DCV / (k2 + 1)
                ' Atan only spans -90 to 90 degrees, so a negative x adds 180 or -180 according to
                ' the sign of y. For example x=-1, y=1 gives -45+180 = 135.
                If DCW >= 0 Then
                    GAV = 0
                Else
                    If ZO > 0 Then
                        GAV = 180
                    Else
                        GAV = -180
                    End If
                End If
                rt0(k) = Atan(ZO / (DCW + 1.0E-20)) * 180 / 3.14 + GAV
                wt0(k) = DCW
                va0(k) = ZO

                For m = 0 To FidMax
                    IT(m, k) = aI_Dc(m) / (k2 + 1)
                    If AIr(m) >= 0 Then
                        GAW = 0
                    Else
                        If Pwr0(m) > 0 Then
                            GAW = 180
                        Else
                            GAW = -180
                        End If
                    End If
                    Rt(m, k) = Atan(Pwr0(m) / (AIr(m) + 1.0E-20)) * 180 / 3.14 + GAW
                    If Pwrx(m) >= 0 Then
                        GAV = 0
                    Else
                        If ACV(m) > 0 Then
                            GAV = 180
                        Else
                            GAV = -180
                        End If
                    End If
                    rt1(m, k) = Atan(ACV(m) / (Pwrx(m) + 1.0E-20)) * 180 / 3.14 + GAV


                    WT(m, k) = AIr(m)
                    vrt(m, k) = Pwr0(m)
                    wt1(m, k) = Pwrx(m)
                    va1(m, k) = ACV(m)
                Next
            Next
            ' The maxima start from floors of 1, 0.1, 2 and 1/2, so a harmonic must exceed these
            ' to be recorded.
            VHt = 0
            VHm = 1
            Hvhm = 0.1
            For m = 0 To FidMax
                Iht(m) = 0
                Ihm(m) = 2
                Whm(m) = 1 / 2
            Next
            For iC = 0 To 2
                VTotal(iC) = 0
                For m = 0 To FidMax
                    ITotal(m, iC) = 0
                Next
            Next
            For k = 2 To hr
                For iC = 0 To 2
                    VTotal(iC) = VTotal(iC) + VDt(k, iC) ^ 2
                    For m = 0 To FidMax
                        ITotal(m, iC) = ITotal(m, iC) + IDt(m, k, iC) ^ 2
                    Next
                Next

                ' VB names are case-insensitive, so vt is VT. With VT(1)=200 and VT(3)=10, VH(3) =
                ' 5.
                If vt(1) > 0 Then
                    VH(k) = vt(k) / vt(1) * 100
                Else
                    VH(k) = 0
                End If
                VHt = VHt + vt(k) ^ 2
                If VHm < VH(k) Then VHm = VH(k)
                ' Hvhm takes only harmonics above 49.
                If k > 49 And Hvhm < VH(k) Then Hvhm = VH(k)
            Next

            For m = 0 To FidMax
                InT = 0   'toltalInput
                Spwr = 0
                For k = 2 To hr
                    ' A zero fundamental current stops the group's loop before it divides by zero,
                    ' leaving Ih, Wh and Rht unchanged for that pass.
                    If IT(m, 1) = 0 Then Exit For
                    Ih(m, k) = IT(m, k) / IT(m, 1) * 100
                    Iht(m) = Iht(m) + IT(m, k) ^ 2
                    If Ihm(m) < Ih(m, k) Then Ihm(m) = Ih(m, k)

                    Wh(m, k) = WT(m, k) / WT(m, 1) * 100

                    InT = InT + WT(m, k)
                    Spwr = Spwr + vrt(m, k)
                    If InT >= 0 Then
                        GAV = 0
                    Else
                        If Spwr > 0 Then
                            GAV = 180
                        Else
                            GAV = -180
                        End If
                    End If

                    ' Rht is recomputed at each k from the running sums, so it ends up reflecting
                    ' harmonics 2 through hr.
                    Rht(m) = Atan(Spwr / (InT + 1.0E-20)) * 180 / 3.14 + GAV


                Next


            Next


            ' Square roots of the summed squares give the harmonic totals.
            For iC = 0 To 2
                VTotal(iC) = Sqrt(VTotal(iC))
                For m = 0 To FidMax
                    ITotal(m, iC) = Sqrt(ITotal(m, iC))
                Next
            Next
            For m = 0 To FidMax
                Iht(m) = Sqrt(Iht(m))
            Next
            VHt = Sqrt(VHt)

            ' Units follow FedCh's fundamental. For example WT = 2500 selects k and shows 2.500k,
            ' and only values above these positive limits change the unit.
            If WT(FedCh, 1) > 1000000 Or vrt(FedCh, 1) > 1000000 Then
                FNm = "#0.000M"
                VAIw = 1000000
            ElseIf WT(FedCh, 1) > 1000 Or vrt(FedCh, 1) > 1000 Then
                FNm = "#,##0.000k"
                VAIw = 1000
            Else
                FNm = "#,##0.0"
                VAIw = 1
            End If

            Form03.Label2.Text = "データ表示中"
            Application.DoEvents()
            ' The % format multiplies by 100; adding 0.001 keeps the current ratio defined when IT
            ' is zero.
            Form03.Label1.Text = "基本波＝" & VB6.Format(vt(1), "##,##0.0") & "V; " & VB6.Format(IT(FedCh, 1), "###0.00") & "A; " & VB6.Format(WT(FedCh, 1) / VAIw, FNm) & "W; " & VB6.Format(vrt(FedCh, 1) / VAIw, FNm) & "Var; " & "θ=" & VB6.Format(Rt(FedCh, 1), "##0") & "ﾟ" & "; 総合歪率 V= " & VB6.Format(VHt / vt(1), "##0.0%") & "; " & VB6.Format(Iht(FedCh) / (IT(FedCh, 1) + 0.001), "I= ##0.0% ") & "; " & VB6.Format(Cyc / (Cm - C0), "##.00") & "Hz"

            Data_print(Pfdt)
            aver(PrDat)

            If StartDat <= Now Then
                If Q(2) = 4 Then
                    ' Mode 4, which rebalanced rows 0 to 2 above, saves through DatSave3M.
                    DatSave3M(PrDat)
                Else
                    DatSave(PrDat)
                End If
            End If
            ' Qualifying as Module1.ic is needed because, without case sensitivity, a plain ic
            ' would bind to the local iC.
            If Module1.ic > 0 And ICDat <= Now Then

                ICout()

            End If

            System.Windows.Forms.Application.DoEvents()

        Loop Until Now >= EndDat


        '''''''''''''''終了処理'''''''''''''''

        rs_lcl(RSAdrs(GC))
        ' After the last pass this closes file number 2, and End then stops the whole application.
        FileClose(2)
        End

    End Sub


End Module
