' Renders harmonic analysis results on Form03, choosing by the mode code fqd between drawing on
' Picture1 and filling the two grids. Codes 2 to 5 build Grid01 and Grid02 as tables, with odd
' orders in Grid01 and even orders in Grid02 sharing a row index, then append total and RMS rows
' for codes 2 to 4. Codes 6 to 8 hand the drawing to fkpr and fhpr, code 9 draws phasor diagrams
' through vectol, and every other code draws bar charts through Grprint, GrIprint, cha and F3_Lin.
' All values come from shared arrays indexed by harmonic order and the selected channel FedCh.
' Colour and dash style reach the drawing calls through the shared F03_Col and F03_Ds, so each is
' set before the call that reads it.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Module Module1
    Public Sub Data_print(ByRef fqd As Short)
        Dim i, xr, yr, yo, offset As Short
        Dim vxd, vyd, vmg As Short
        Dim FedNo, n, ln As Short
        Dim xa, xb, xw As Short
        Dim Vb(5), Ib(5) As Single
        Dim xd, yd, y0, r As Single
        Dim Vt1, Vt2, hv As Single
        Dim ttl As String
        Dim x As Short

        ' A fresh bitmap the size of the picture box replaces the old image on every call, so
        ' earlier drawings vanish even when a table mode is chosen.
        Form03.Picture1.Image = New Bitmap(Form03.Picture1.Width, Form03.Picture1.Height)

        ' Codes 2 to 5 skip this block and go on to the tables. Every other code hides both grids
        ' first, so the grids stay hidden in all drawing modes.
        If Not (fqd > 1 And fqd < 6) Then
            Form03.Grid01.Visible = False
            Form03.Grid02.Visible = False
            If fqd = 6 Then
                ' Codes 6 and 7 pass ymg to fkpr and fhpr respectively. Code 8 calls both, in that
                ' order, on the same cleared bitmap.
                Call fkpr(ymg)
                GoTo L2
            ElseIf fqd = 7 Then
                Call fhpr(ymg)
                GoTo L2
            ElseIf fqd = 8 Then
                Call fkpr(ymg)
                Call fhpr(ymg)
                GoTo L2
            ElseIf fqd = 9 Then
                ' Phasor mode uses vmg as the scale passed to vectol. The four columns FedNo 0 to
                ' 3 centre on n, which is 2 for the first column and 6, 12 and 18 after that, so
                ' the orders shown are 1/3, 5/7, 11/13 and 17/19.
                vmg = 50
                F03_Col = 3
                For FedNo = 0 To 3
                    If FedNo = 0 Then
                        n = 2
                    Else
                        n = FedNo * 6
                    End If
                    For ln = 0 To 1
                        ' ln 0 takes order n-1 for the top row at y 250, and ln 1 takes n+1 for
                        ' the bottom row at y 100.
                        If (ln = 0) Then
                            i = n - 1
                        Else
                            i = n + 1
                        End If
                        ' Vb and Ib hold interleaved pairs. Even slot offset*2 gets the AV/bV
                        ' value and odd slot offset*2+1 gets the aI/bI value of the same offset,
                        ' so six slots allow offsets 0 to 2.
                        For offset = 0 To k0
                            ' When Q(2) is 4, the AV and bV terms are taken relative to offset 2,
                            ' which makes the offset-2 entry itself zero.
                            If Q(2) = 4 Then
                                Vb(offset * 2) = AV(offset, i) - AV(2, i)
                                Ib(offset * 2) = bV(offset, i) - bV(2, i)
                            Else
                                Vb(offset * 2) = AV(offset, i)
                                Ib(offset * 2) = bV(offset, i)
                            End If
                            Vb(offset * 2 + 1) = aI(FedCh, offset, i)
                            Ib(offset * 2 + 1) = bI(FedCh, offset, i)
                        Next
                        ' Diagram centres step 128 px across, starting at x 110. For example,
                        ' FedNo 2 with ln 1 gives a centre of (366, 100).
                        vxd = FedNo * 128 + 110
                        vyd = -150 * ln + 250
                        Call vectol(Vb, Ib, r, k0, vxd, vyd, Q, vmg)
                        F03_Col = 0
                        ' The order label sits on an 8 by 15 px character grid. FedNo 1 with ln 0
                        ' places it at (208, 180).
                        Call cha(F03_Col, (FedNo * 16 + 10) * 8, (12 + ln * 10) * 15, Str(i) + "次")
                    Next
                Next
                ' The legend always shows V1/I1. V2/I2 appear only when k0 allows a second offset,
                ' and V3/I3 only when Q(2) is 2 or 4.
                F03_Col = 10
                Call cha(F03_Col, 584, 256, "V1")
                F03_Col = 11
                Call cha(F03_Col, 608, 256, "I1")
                If (k0 > 0) Then
                    F03_Col = 12
                    Call cha(F03_Col, 584, 272, "V2")
                    F03_Col = 13
                    Call cha(F03_Col, 608, 272, "I2")
                End If
                If (Q(2) = 2 Or Q(2) = 4) Then
                    F03_Col = 8
                    Call cha(F03_Col, 584, 288, "V3")
                    F03_Col = 6
                    Call cha(F03_Col, 608, 288, "I3")
                End If
                Form03.Picture1.Refresh()
                GoTo L2
            End If
            ' Chart mode puts voltage on the left and current on the right. Each side has a
            ' summary chart on top at y 165 and a detail panel below, whose frame is 250 wide with
            ' height -130, so it rises from its baseline yd.
            F03_Col = 0
            xd = 50
            yd = 165
            ttl = "電圧歪み率(%)"
            Call Grprint(xd, yd, ttl, vhm, vh)
            xd = 50 : yd = 340
            F03_Col = 0
            xr = xd + 100
            yo = yd - 155
            Call cha(F03_Col, xr, yo, "高次電圧歪み率(%)")
            Form03.F3_Lin(xd, yd, 250, -130, F03_Ds, F03_Col, "B")
            ' The full scale Vt1 and the grid step Vt2 come from Hvhm. The first line rounds up to
            ' the next multiple of 10, then each later threshold that still holds overrides it.
            ' Hvhm 23.4 gives 30 with step 10, and 7 gives 10 with step 2. Hvhm 0.3 passes the <5,
            ' <1 and <0.5 tests, so it ends at 0.5 with step 0.1.
            Vt1 = (Hvhm \ 10 + 1) * 10
            If (Vt1 = 10) Then Vt2 = 2 Else Vt2 = 10
            If (Hvhm < 5) Then Vt2 = 1 : Vt1 = 5
            If (Hvhm < 1) Then Vt2 = 0.2 : Vt1 = 1
            If (Hvhm < 0.5) Then Vt2 = 0.1 : Vt1 = 0.5
            If (Hvhm < 0.2) Then Vt2 = 0.05 : Vt1 = 0.2
            If (Hvhm < 0.1) Then Vt2 = 0.02 : Vt1 = 0.1
            If (Hvhm < 0.05) Then Vt2 = 0.01 : Vt1 = 0.05
            F03_Ds = 2
            ' hv is Single, so fractional steps such as 0.1 work. Each gridline lies at yd -
            ' hv/Vt1*130 and is labelled 40 px left of the frame.
            For hv = 0 To Vt1 Step Vt2
                yr = hv / Vt1 * -130 + yd
                xr = xd - 40
                yo = yr - 15
                Call cha(F03_Col, xr, yo, Str(hv))
                Form03.F3_Lin(xd, yr, CShort(xd + 250), yr, F03_Ds, 8, "")
            Next
            F03_Ds = 0
            ' Bars for orders 50 to 99 are spaced 5 px apart, with order 99 on the right frame
            ' edge. The negative height yr works like the frame's -130, so bars rise from yd, and
            ' a value equal to Vt1 reaches the top.
            For hv = 50 To 99
                yr = vh(hv) / Vt1 * -130
                ' Even orders get a 2 px bar in colour 12 and odd orders a 4 px bar in colour 1.
                ' Subtracting xa/2 centres each bar on its slot, so order 50 starts at x 54 with
                ' width 2.
                If (hv Mod 2 = 0) Then
                    xb = 0 : xa = 2 : F03_Col = 12
                Else
                    xb = 1 : xa = 4 : F03_Col = 1
                End If
                Form03.F3_Lin(CShort(xd + (hv - 49) * 5 - xa / 2), yd, xa, yr, F03_Ds, F03_Col, "BF")
                ' Every sixth order (53, 59, ..., 95) gets a dashed vertical line and a number.
                ' Mid(..., 2) drops the leading space that Str puts before positive numbers.
                If ((hv + 1) Mod 6 = 0) Then
                    F03_Col = 0 : F03_Ds = 2
                    Form03.F3_Lin(CShort(xd + (hv - 49) * 5), yd, CShort(xd + (hv - 49) * 5), CShort(yd - 130), F03_Ds, 8, "")
                    F03_Ds = 0
                    If (xw = 0) Then
                        xr = xd + ((hv - 49) * 5) - 6 : yo = yd - 10
                        Call cha(F03_Col, xr, yo, Mid(Str(hv), 2))
                    End If
                End If
            Next
            ' The current charts are skipped when total harmonic current iht is more than five
            ' times the fundamental. The 1.0E-20 avoids a division by zero, so a zero fundamental
            ' with any harmonic current also skips them.
            If (iht(FedCh) / (IT(FedCh, 1) + 1.0E-20) > 5) Then GoTo L2
            F03_Col = 0
            xd = 370 : yd = 165 : ttl = "電流歪み率(%)"
            Call GrIprint(xd, yd, ttl, Ihm(FedCh))
            xd = 370 : yd = 340
            F03_Col = 0
            xr = xd + 100 : yo = yd - 155
            Call cha(F03_Col, xr, yo, "位　相　角(ﾟ)")
            Form03.F3_Lin(xd, yd, 250, -130, F03_Ds, F03_Col, "B")
            ' The phase axis spans 360 degrees over 130 px. Gridlines every 90 are labelled
            ' hv-180, so the scale runs from -180 at the bottom to 180 at the top, with 0 at
            ' yd-65.
            Vt1 = 360
            F03_Ds = 2
            For hv = 0 To Vt1 Step 90
                yr = hv / Vt1 * -130 + yd
                xr = xd - 50 : yo = yr - 15
                Call cha(F03_Col, xr, yo, Str(hv - 180))
                Form03.F3_Lin(xd, yr, CShort(xd + 250), yr, F03_Ds, 8, "")
            Next
            F03_Ds = 0
            ' Phase bars for orders 1 to 49 start at the 0-degree line yd-65. A positive angle
            ' gives a negative yr, so the top moves up by |yr|, while a negative angle hangs down
            ' from the line. For example, Rt 90 gives yr -32.5, a top at 242.5 and a height of
            ' 32.5.
            For hv = 1 To 49
                yr = Rt(FedCh, hv) / 360 * -130
                ' Angles above 45 or below -135 are drawn in colour 12, and all others in colour
                ' 1.
                If (Rt(FedCh, hv) > 45 Or Rt(FedCh, hv) < -135) Then
                    F03_Col = 12
                Else
                    F03_Col = 1
                End If
                If (yr < 0) Then
                    y0 = yd - 65 + yr
                Else
                    y0 = yd - 65
                End If
                ' The divisor 7-(hv Mod 2)*6 is 1 for odd orders and 7 for even ones, giving a
                ' half-width of 2 or about 0.29. After CShort, odd orders get a centred width of 4
                ' and even orders a width of 1.
                Form03.F3_Lin(CShort(xd + hv * 5 - 2 / (7 - (hv Mod 2) * 6)), y0, CShort(2 * (2 / (7 - (hv Mod 2) * 6))), Math.Abs(yr), F03_Ds, F03_Col, "BF")
                ' Dashed gridlines and labels fall on orders 5, 11, ..., 47.
                If ((hv + 1) Mod 6 = 0) Then
                    F03_Col = 0 : F03_Ds = 2
                    Form03.F3_Lin(CShort(xd + hv * 5), yd, CShort(xd + hv * 5), CShort(yd - 130), F03_Ds, 8, "")
                    F03_Ds = 0
                    If (xw = 0) Then
                        xr = xd + hv * 5 - 6 : yo = yd - 10
                        Call cha(F03_Col, xr, yo, Mid(Str(hv), 2))
                    End If
                End If
            Next
            Form03.Picture1.Refresh()
            xw = 0
            GoTo L2
        End If

        ' Setting the fundamental to 100 makes its row read 100.0% in the distortion columns.
        vh(1) = 100 : Ih(FedCh, 1) = 100
        Form03.Grid01.Visible = False
        Form03.Grid02.Visible = False
        If (fqd = 5) Then
            ' Setting ColumnCount to 1 discards columns left from an earlier call, keeping only
            ' order column 0. The five added columns give indices 0 to 5, which the alignment loop
            ' covers (0 to 3 for codes 3 and 4).
            Form03.Grid01.ColumnCount = 1
            Form03.Grid01.Columns.Add("T1", "電圧")
            Form03.Grid01.Columns.Add("T2", "位相角")
            Form03.Grid01.Columns.Add("T3", "電流")
            Form03.Grid01.Columns.Add("T4", "位相角")
            Form03.Grid01.Columns.Add("T5", "位相差")

            Form03.Grid02.ColumnCount = 1
            Form03.Grid02.Columns.Add("T1", "電圧")
            Form03.Grid02.Columns.Add("T2", "位相角")
            Form03.Grid02.Columns.Add("T3", "電流")
            Form03.Grid02.Columns.Add("T4", "位相角")
            Form03.Grid02.Columns.Add("T5", "位相差")
            For x = 0 To 5
                Form03.Grid01.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Form03.Grid02.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        ElseIf (fqd = 2) Then
            Form03.Grid01.ColumnCount = 1
            Form03.Grid01.Columns.Add("T1", "電圧")
            Form03.Grid01.Columns.Add("T2", "歪み率")
            Form03.Grid01.Columns.Add("T3", "電流")
            Form03.Grid01.Columns.Add("T4", "歪み率")
            Form03.Grid01.Columns.Add("T5", "位相差")

            Form03.Grid02.ColumnCount = 1
            Form03.Grid02.Columns.Add("T1", "電圧")
            Form03.Grid02.Columns.Add("T2", "歪み率")
            Form03.Grid02.Columns.Add("T3", "電流")
            Form03.Grid02.Columns.Add("T4", "歪み率")
            Form03.Grid02.Columns.Add("T5", "位相差")
            For x = 0 To 5
                Form03.Grid01.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Form03.Grid02.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        ElseIf (fqd = 3) Then
            Form03.Grid01.ColumnCount = 1
            Form03.Grid01.Columns.Add("T1", "電圧１")
            Form03.Grid01.Columns.Add("T2", "電圧２")
            Form03.Grid01.Columns.Add("T3", "電圧３")

            Form03.Grid02.ColumnCount = 1
            Form03.Grid02.Columns.Add("T1", "電圧１")
            Form03.Grid02.Columns.Add("T2", "電圧２")
            Form03.Grid02.Columns.Add("T3", "電圧３")
            For x = 0 To 3
                Form03.Grid01.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Form03.Grid02.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        ElseIf (fqd = 4) Then
            Form03.Grid01.ColumnCount = 1
            Form03.Grid01.Columns.Add("T1", "電流１")
            Form03.Grid01.Columns.Add("T2", "電流２")
            Form03.Grid01.Columns.Add("T3", "電流３")

            Form03.Grid02.ColumnCount = 1
            Form03.Grid02.Columns.Add("T1", "電流１")
            Form03.Grid02.Columns.Add("T2", "電流２")
            Form03.Grid02.Columns.Add("T3", "電流３")
            For x = 0 To 3
                Form03.Grid01.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Form03.Grid02.Columns(x).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        End If
        ' Odd order n goes to Grid01 and even n to Grid02, both at row (n+1)\2-1, so orders 1 and
        ' 2 share row 0 and orders 3 and 4 share row 1. Row hr\2 of Grid02 stays free for totals
        ' whether hr is odd or even.
        Form03.Grid01.RowCount = hr \ 2 + 1
        Form03.Grid02.RowCount = hr \ 2 + 1
        For n = 1 To hr
            i = (n + 1) \ 2 - 1
            If (n Mod 2 = 0) Then
                Form03.Grid02(0, i).Value = VB6.Format(n, "##次")
                If (fqd = 2) Then
                    Form03.Grid02(1, i).Value = VB6.Format(vt(n), "####0.0V")
                    ' The % format multiplies by 100, so dividing first shows vh as stored: 3.2
                    ' prints as 3.2%.
                    Form03.Grid02(2, i).Value = VB6.Format(vh(n) / 100, "#0.0%")
                    Form03.Grid02(3, i).Value = VB6.Format(IT(FedCh, n), "####0.0A")
                    Form03.Grid02(4, i).Value = VB6.Format(Ih(FedCh, n) / 100, "##0.0%")
                    Form03.Grid02(5, i).Value = VB6.Format(Rt(FedCh, n), "##0ﾟ")
                ElseIf (fqd = 3) Then
                    For x = 0 To 2
                        Form03.Grid02(x + 1, i).Value = VB6.Format(VDt(n, x), "####0.0V")
                    Next
                ElseIf (fqd = 4) Then
                    For x = 0 To 2
                        Form03.Grid02(x + 1, i).Value = VB6.Format(IDt(FedCh, n, x), "####0.0A")
                    Next
                ElseIf (fqd = 5) Then
                    Form03.Grid02(1, i).Value = VB6.Format(vt(n), "####0.0V")
                    Form03.Grid02(2, i).Value = VB6.Format(rt0(n), "##0ﾟ")
                    Form03.Grid02(3, i).Value = VB6.Format(IT(FedCh, n), "####0.0A")
                    Form03.Grid02(4, i).Value = VB6.Format(rt1(FedCh, n), "##0ﾟ")
                    Form03.Grid02(5, i).Value = VB6.Format(Rt(FedCh, n), "##0ﾟ")
                End If
            Else
                Form03.Grid01(0, i).Value = VB6.Format(n, "##次")
                If (fqd = 2) Then
                    Form03.Grid01(1, i).Value = VB6.Format(vt(n), "####0.0V")
                    Form03.Grid01(2, i).Value = VB6.Format(vh(n) / 100, "#0.0%")
                    Form03.Grid01(3, i).Value = VB6.Format(IT(FedCh, n), "####0.0A")
                    Form03.Grid01(4, i).Value = VB6.Format(Ih(FedCh, n) / 100, "##0.0%")
                    Form03.Grid01(5, i).Value = VB6.Format(Rt(FedCh, n), "##0ﾟ")
                ElseIf (fqd = 3) Then
                    For x = 0 To 2
                        Form03.Grid01(x + 1, i).Value = VB6.Format(VDt(n, x), "####0.0V")
                    Next
                ElseIf (fqd = 4) Then
                    For x = 0 To 2
                        Form03.Grid01(x + 1, i).Value = VB6.Format(IDt(FedCh, n, x), "####0.0A")
                    Next

                ElseIf (fqd = 5) Then
                    Form03.Grid01(1, i).Value = VB6.Format(vt(n), "####0.0V")
                    Form03.Grid01(2, i).Value = VB6.Format(rt0(n), "##0ﾟ")
                    Form03.Grid01(3, i).Value = VB6.Format(IT(FedCh, n), "####0.0A")
                    Form03.Grid01(4, i).Value = VB6.Format(rt1(FedCh, n), "##0ﾟ")
                    Form03.Grid01(5, i).Value = VB6.Format(Rt(FedCh, n), "##0ﾟ")
                End If
            End If
        Next
        ' For codes 2 to 4, the free last row of Grid02 gets the totals. In code 2, vht/vt(1) is
        ' shown as a percentage, so 6 V over 200 V gives 3.0%. For code 5, columns 0 to 3 of that
        ' row are blanked instead.
        If (fqd >= 2 And fqd <= 4) Then
            i = hr \ 2
            Form03.Grid02(0, i).Value = "総合"
            If (fqd = 2) Then
                Form03.Grid02(1, i).Value = VB6.Format(vht, "####0.0V")
                Form03.Grid02(2, i).Value = VB6.Format(vht / vt(1), "#0.0%")
                Form03.Grid02(3, i).Value = VB6.Format(iht(FedCh), "####0.0A")
                Form03.Grid02(4, i).Value = VB6.Format(iht(FedCh) / IT(FedCh, 1), "##0.0%")
                Form03.Grid02(5, i).Value = VB6.Format(rht(FedCh), "##0ﾟ")
            ElseIf (fqd = 3) Then
                For x = 0 To 2
                    Form03.Grid02(x + 1, i).Value = VB6.Format(VTotal(x), "####0.0V")
                Next
            ElseIf (fqd = 4) Then
                For x = 0 To 2
                    Form03.Grid02(x + 1, i).Value = VB6.Format(ITotal(FedCh, x), "####0.0A")
                Next
            End If
        Else
            For x = 0 To 3
                i = hr \ 2
                Form03.Grid02(x, i).Value = ""
            Next
        End If
        ' An RMS row is appended to Grid01 for codes 2 to 4. Code 2 shows the mean of the three
        ' phases, so 100, 102 and 104 V give 102.0V. For code 5 the row count is reset, so no
        ' extra row remains from an earlier call.
        If (fqd >= 2 And fqd <= 4) Then
            Form03.Grid01.RowCount = hr \ 2 + 2
            i = hr \ 2 + 1
            Form03.Grid01(0, i).Value = "実効値"
            i = hr \ 2 + 1
            If (fqd = 2) Then
                Form03.Grid01(1, i).Value = VB6.Format(((Vrms(0) + Vrms(1) + Vrms(2)) / 3), "####0.0V")
                Form03.Grid01(2, i).Value = ""
                Form03.Grid01(3, i).Value = VB6.Format(((Irms(FedCh, 0) + Irms(FedCh, 1) + Irms(FedCh, 2)) / 3), "####0.0A")
                Form03.Grid01(4, i).Value = ""
                Form03.Grid01(5, i).Value = ""
            ElseIf (fqd = 3) Then
                For x = 0 To 2
                    Form03.Grid01(x + 1, i).Value = VB6.Format(Vrms(x), "####0.0V")
                Next
            ElseIf (fqd = 4) Then
                For x = 0 To 2
                    Form03.Grid01(x + 1, i).Value = VB6.Format(Irms(FedCh, x), "####0.0A")
                Next
            End If
        Else
            Form03.Grid01.RowCount = hr \ 2 + 1
        End If

        ' Grid02 likewise gains a total-distortion row for codes 2 to 4, left blank for code 2.
        ' For code 5 it is trimmed back to hr\2+1 rows.
        If (fqd >= 2 And fqd <= 4) Then
            Form03.Grid02.RowCount = hr \ 2 + 2
            i = hr \ 2 + 1
            Form03.Grid02(0, i).Value = "全歪"
            i = hr \ 2 + 1
            If (fqd = 2) Then
                Form03.Grid02(1, i).Value = ""
                Form03.Grid02(2, i).Value = ""
                Form03.Grid02(3, i).Value = ""
                Form03.Grid02(4, i).Value = ""
                Form03.Grid02(5, i).Value = ""
            ElseIf (fqd = 3) Then
                For x = 0 To 2
                    ' The distortion part is sqrt(Vrms^2 - fundamental^2). A True comparison
                    ' converts to -1, so the factor is 0 when Vrms is below the fundamental and 1
                    ' otherwise, keeping Sqrt away from negative input. Vrms 100 with fundamental
                    ' 98 gives 19.9V, and Vrms 97 gives 0.0V.
                    Form03.Grid02(x + 1, i).Value = VB6.Format(Math.Sqrt((Vrms(x) ^ 2 - VDt(1, x) ^ 2) * ((Vrms(x) - VDt(1, x) < 0) + 1)), "####0.0V")
                Next
            ElseIf (fqd = 4) Then
                For x = 0 To 2
                    Form03.Grid02(x + 1, i).Value = VB6.Format(Math.Sqrt((Irms(FedCh, x) ^ 2 - IDt(FedCh, 1, x) ^ 2) * ((Irms(FedCh, x) - IDt(FedCh, 1, x) < 0) + 1)), "####0.0A")
                Next
            End If
        Else
            Form03.Grid02.RowCount = hr \ 2 + 1
        End If
        ' The grids are shown only after filling, having been hidden at the start of this branch.
        Form03.Grid01.Visible = True
        Form03.Grid02.Visible = True
L2:
    End Sub

End Module
