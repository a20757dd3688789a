' Turns accumulated measurement sums into averaged binary records, runs a radix-2 FFT, draws
' waveform and harmonic bar charts on Form03, and sends timed memory-save commands to each
' instrument. DatSave shares its accumulators (vta, ita, wta, vrta, wtv, vav, wti, vai, Vrms3,
' Irms3) with code that fills them. It divides each one by the sample count, writes it to file
' number 2, then zeroes it so the next period starts empty. DatSave and ICout each push their
' schedule time (StartDat by ms minutes, ICDat by ICm minutes) forward after running. File 2 must
' already be open before DatSave is called.
Imports Microsoft.VisualBasic.Compatibility

Partial Module Module1

    Private f() As Short

    ''' <summary>
    ''' Adds stim minutes to a date string dtf and a time string htf, carrying upward through hour,
    ''' day, month and year. Returns the new date as "yy-mm-dd" and writes the new "hh:mm" back into
    ''' htf through ByRef.
    ''' </summary>
    Function Datset(ByRef stim As Short, ByRef dtf As Object, ByRef htf As Object) As Object


        Dim ym As String
        Dim yn As String
        Dim snp As String
        Dim dm As Short
        Dim hp As String
        Dim mp As String
        Dim n As Short
        Dim m As Short
        Dim h As Short
        Dim d As Short
        Dim y As Short


        ' dtf must hold two-digit fields at characters 1, 4 and 7, and htf at 1 and 4. The
        ' separators are skipped rather than parsed.
        yn = Mid(dtf, 1, 2)
        ym = Mid(dtf, 4, 2)
        snp = Mid(dtf, 7, 2)
        hp = Mid(htf, 1, 2)
        mp = Mid(htf, 4, 2)
        ' Each unit keeps its remainder and passes its quotient to the next. For example, "23:50"
        ' plus 15 gives n=65, so h=24 and n=5. Then h=24 adds one day and wraps to 0, giving
        ' "00:05".
        n = Val(mp) + stim
        h = Val(hp) + (n \ 60)
        n = n Mod 60
        m = Val(snp) + (h \ 24)
        h = h Mod 24
        ' The value mm gives for the starting month is the day length used for wrapping, so a
        ' carry into a later month still wraps on the original month's value.
        dm = mm(Val(ym))
        d = Val(ym) + (m - 1) \ dm
        m = ((m - 1) Mod dm) + 1
        ' Months wrap in 1..12 and the overflow goes into the year. Only the last two digits of
        ' the year survive the Right(...,2) below.
        y = Val(yn) + (d - 1) \ 12
        d = ((d - 1) Mod 12) + 1
        ' Str puts a leading space on non-negative numbers. Mid(...,2) strips it, and the "0"
        ' prefix pads single digits.
        Datset = Right(Str(y), 2) & "-" & Right("0" & Mid(Str(d), 2), 2) & "-" & Right("0" & Mid(Str(m), 2), 2) 'n,h,m,y,d）
        htf = Right("0" & Mid(Str(h), 2), 2) & ":" & Right("0" & Mid(Str(n), 2), 2)

    End Function


    Sub DatSave(ByRef acunt As Object, Optional ByVal rms3 As Boolean = False)
        Dim k As Short
        Dim ddt As Single
        Dim kti As Short
        Dim store As Short
        Dim step__1 As Short
        Dim vkt As Object
        Dim m As Short
        Dim h0 As Short


        ' The record header is the date as a yymmdd number, followed by hour*100+minute taken from
        ' the two digits on either side of the first colon. For example, 14:30 is stored as 1430.
        ddt = Val(VB6.Format(StartDat, "yymmdd"))
        h0 = InStr(StartDat, ":")                   '14.3.
        m = Val(Mid(StartDat, h0 - 2, 2)) * 100 + Val(Mid(StartDat, h0 + 1, 2))
        FilePut(2, ddt)
        FilePut(2, m)
        ' Option8(4) selects all 256 points. Otherwise only the odd indices 1,3,...,49 are
        ' written, which is 25 values per block. A reader must use the same setting to walk the
        ' record.
        If Form01.Option8(4).Checked = True Then
            store = 256
            step__1 = 1
        Else
            store = 49
            step__1 = 2
        End If
        For k = 1 To store Step step__1
            ' Each sum is divided by acunt to get the average over the period, then cleared.
            ddt = vta(k) / acunt
            FilePut(2, ddt)
            vta(k) = 0
        Next k

        For vkt = 0 To FidMax
            For k = 1 To store Step step__1
                ddt = ita(vkt, k) / acunt
                FilePut(2, ddt)
                ita(vkt, k) = 0
            Next k

            For k = 1 To store Step step__1
                ' The angle is scaled by 180/pi and assigned to a Short, so it is stored rounded
                ' to whole degrees.
                kti = 複素数.ImARG(wta(vkt, k), vrta(vkt, k)) * 180 / pi
                FilePut(2, kti)
                vrta(vkt, k) = 0
                wta(vkt, k) = 0
            Next k
        Next vkt

        For k = 1 To 49 Step 2
            kti = 複素数.ImARG(wtv(k), vav(k)) * 180 / pi
            ' The arrays are always cleared, but the angles are written only for Q(15) values 1, 3
            ' and 4, so the record length depends on Q(15).
            If Q(15) = 1 Or Q(15) = 3 Or Q(15) = 4 Then
                FilePut(2, kti)
            End If
            vav(k) = 0
            wtv(k) = 0
        Next k

        vkt = 0
        For k = 1 To 49 Step 2
            kti = 複素数.ImARG(wti(k), vai(vkt, k)) * 180 / pi
            ' Only feeder 0 is used here, and its angles are written only when Q(15) is 1.
            If Q(15) = 1 Then
                FilePut(2, kti)
            End If
            wti(k) = 0
            vai(vkt, k) = 0
        Next k

        '######3相片CT A･B出力##############
        If rms3 Or Q(15) = 2 Or Q(15) = 3 Then
            ' These three-phase values are written when rms3 is set or Q(15) is 2 or 3. They are
            ' zeroed below in every case.
            ddt = Vrms3(0) / acunt
            FilePut(2, ddt)
            ddt = Vrms3(1) / acunt
            FilePut(2, ddt)
            ddt = Vrms3(2) / acunt
            FilePut(2, ddt)
            For vkt = 0 To FidMax
                ddt = Irms3(vkt, 0) / acunt
                FilePut(2, ddt)        '2002.05.20後のみ
                ' Per feeder, the order written is index 0, then 2, then 1.
                ddt = Irms3(vkt, 2) / acunt
                FilePut(2, ddt)
                ddt = Irms3(vkt, 1) / acunt
                FilePut(2, ddt)
            Next vkt
        End If
        Vrms3(0) = 0
        Vrms3(1) = 0
        Vrms3(2) = 0

        '######3相片CT  
        For vkt = 0 To FidMax
            Irms3(vkt, 0) = 0
            Irms3(vkt, 1) = 0
            Irms3(vkt, 2) = 0
        Next vkt
        ' acunt is ByRef, so the caller's sample counter restarts at zero for the next period.
        acunt = 0

        StartDat = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, ms, StartDat)

        If Form01.Check1.CheckState = System.Windows.Forms.CheckState.Checked Then

            ' When Check1 is ticked, a separate timestamped file gets the raw waveform snapshot.
            ' Its header count is FidMax*3+5, for example 8 when FidMax is 1, followed by P, the
            ' whole Dat array and Vl.
            FileOpen(5, PasName & VB6.Format(Now, "yyyymmdd-hhmm") & "Wev.Sdat", OpenMode.Binary, OpenAccess.Default, OpenShare.Default, -1)
            FilePut(5, CShort(FidMax * 3 + 5))           ' 　   ﾃﾞｰﾀの放数
            FilePut(5, P)                           '　   1周期のﾃﾞｰﾀの放数
            FilePut(5, Dat)             '  全電圧・電流・デジタルティックデーター
            FilePut(5, Vl)              '  電圧電流 Vl によるR-120の各点設定値(全部)
            FileClose(5)
        End If

    End Sub

    Sub FFT(ByRef rd() As Short, ByRef P As Object, ByRef l0 As Short, ByRef ffti() As Single, ByRef fftr() As Single, ByRef e As Short)
        Dim k As Short
        Dim k1 As Short
        Dim k2 As Short
        Dim l1 As Short
        Dim l2 As Short
        Dim n As Short
        Dim m As Short
        Dim j As Short
        Dim tr As Single
        Dim ti As Single
        Dim temp As Single
        Dim tempi As Single


        ' The input is real, so the imaginary parts start at zero. Samples are taken in the order
        ' given by rd and scaled by 1/P, so the outputs come out already divided by the length. P
        ' must equal 2^l0.
        For k = 0 To P - 1
            ffti(k) = 0
            fftr(k) = Dat(e, rd(k)) / P    '2012.05.25 修正。
        Next k

        '///////////////////////////FFT///////////////
        For n = 0 To l0 - 1
            ' At stage n, butterflies pair points l2 apart, and l1 groups use twiddle stride l1.
            ' For P=8: stage 0 pairs (0,1),(2,3),... with m=0, and stage 2 pairs (k,k+4) with m=k.
            l2 = 2 ^ n
            l1 = 2 ^ (l0 - 1 - n)
            For j = 0 To l1 - 1
                For k = 0 To l2 - 1
                    k1 = j * 2 * l2 + k
                    k2 = k1 + l2
                    m = k * l1
                    ' The complex product of point k2 and (wr(m),wi(m)) is added to point k1 for
                    ' the first output and subtracted for the second, in place.
                    tr = fftr(k1) + fftr(k2) * wr(m) - ffti(k2) * wi(m)
                    ti = ffti(k1) + fftr(k2) * wi(m) + ffti(k2) * wr(m)
                    temp = fftr(k1) - fftr(k2) * wr(m) + ffti(k2) * wi(m)
                    tempi = ffti(k1) - fftr(k2) * wi(m) - ffti(k2) * wr(m)
                    fftr(k1) = tr
                    ffti(k1) = ti
                    fftr(k2) = temp
                    ffti(k2) = tempi
                Next k
            Next j
        Next n

    End Sub
    Sub fhpr(ByRef ymg() As Single)

        Dim t0 As Short
        Dim td As Short
        Dim k0 As Short
        Dim t As Short
        Dim k As Short
        Dim ypp As Single
        Dim x As Short
        Dim y As Short


        Dim Gpba As Graphics

        Dim Pointsa() As Point
        Dim pna As Pen

        Gpba = Form03.AutoGraphics(Form03.Picture1)
        pna = New Pen(System.Drawing.ColorTranslator.FromOle(QBColor(12)))
        ReDim Pointsa(P)

        ' A device type of 3 divides the plotted deflection by 4. Otherwise 500 counts move the
        ' trace 64 pixels.
        If BiTyp(0) = 3 Then
            td = 4
        Else
            td = 1
        End If
        If BiTyp(GPIBCH((FedCh + 1) * 2)) = 3 Then
            t0 = 4
        Else
            t0 = 1
        End If

        '===================Chack start point pic
        F03_Col = 0
        For t = 0 To k2
            k = t
            k0 = 0
            ' Point 0 subtracts only bv0, because sin(0)=0 and cos(0)=1, which matches the loop
            ' formula at y=0. The plotted trace is the sample minus the fundamental rebuilt from
            ' av0 and bv0.
            ypp = 120 - (Dat(k, 0) - bv0(t)) / 500 * 128 / 2 / td                                 'AD　0-500 =0-120
            x = 10 + 210 * t
            cha(F03_Col, x, 10, "V" & Mid(Str(t + 1), 2, 1))
            PointsA(0).X = x
            PointsA(0).Y = ypp
            For y = 1 To P
                ' Pixel y grows downward, so subtracting from the 120 baseline draws positive
                ' values upward. Each phase panel is 200 pixels wide, starting at x=10+210*t.
                ypp = 120 - (Dat(k, y) - av0(t) * System.Math.Sin(2 * pi * y / P) - bv0(t) * System.Math.Cos(2 * pi * y / P)) / 500 * 128 / 2 / td
                PointsA(y).X = x + y / P * 200
                PointsA(y).Y = ypp
            Next y
            Gpba.DrawLines(pna, PointsA)

            ' The current channel for the selected feeder is FedCh*3+3+t, and it is drawn around
            ' baseline 270.
            k = FedCh * 3 + t + 3
            k0 = FedCh * 2 + 2
            ypp = 270 - (Dat(k, 0) - bI0(FedCh, t)) / 500 * 128 / 2 / t0                                 '0-500 =0-120
            x = 10 + 210 * t
            cha(F03_Col, x, 160, "I" & Mid(Str(t + 1), 2, 1))
            PointsA(0).Y = ypp
            For y = 1 To P
                ypp = 270 - (Dat(k, y) - aI0(FedCh, t) * System.Math.Sin(2 * pi * y / P) - bI0(FedCh, t) * System.Math.Cos(2 * pi * y / P)) / 500 * 128 / 2 / t0
                PointsA(y).X = x + y / P * 200
                PointsA(y).Y = ypp
            Next y
            Gpba.DrawLines(pna, PointsA)
        Next t

    End Sub
    Sub fkpr(ByRef ymg() As Single)
        Dim tu As Short
        Dim tj As Short
        Dim t0 As Short
        Dim td As Short
        Dim ts As Short
        Dim k0 As Short
        Dim k1 As Short
        Dim t As Short
        Dim ypp As Single
        Dim hmCd As String
        Dim x As Short
        Dim y As Short
        Dim Gpba As Graphics

        Gpba = Form03.AutoGraphics(Form03.Picture1)

        Dim Pointsa() As Point
        Dim pna As Pen
        pna = New Pen(System.Drawing.ColorTranslator.FromOle(QBColor(0)))
        ReDim Pointsa(P)

        If BiTyp(0) = 3 Then
            td = 4
        Else
            td = 1
        End If
        If BiTyp(GPIBCH((FedCh + 1) * 2)) = 3 Then
            t0 = 4
        Else
            t0 = 1
        End If

        '===================Chack start point pic
        F03_Col = 0
        For t = 0 To k2
            For tu = 0 To 1
                k0 = 120 + tu * 150
                ' When tu is 0 this gives voltage channel t; when tu is 1 it gives (FedCh+1)*3+t,
                ' the same current channel fhpr uses. Baselines are 120 and 270.
                tj = (tu + tu * FedCh) * 3 + t
                k1 = (tu + tu * FedCh) * 2

                If tu = 0 Then
                    hmCd = "V"
                    ts = td
                Else
                    hmCd = "I"
                    ts = t0
                End If

                ' This draws the raw samples with no fundamental removed, unlike fhpr.
                ypp = k0 - Dat(tj, 0) / 500 * 128 / 2 / ts                    '2010.12.15 修正。
                x = 10 + 210 * t
                cha(F03_Col, x, k0 - 110, hmCd & Mid(Str(t + 1), 2, 1))
                PointsA(0).X = x

                PointsA(0).Y = ypp
                For y = 1 To P
                    ypp = k0 - Dat(tj, y) / 500 * 128 / 2 / ts                    '2010.12.15 修正。
                    PointsA(y).X = x + y / P * 200
                    PointsA(y).Y = ypp
                Next y
                Gpba.DrawLines(pna, PointsA)
            Next tu
        Next t


    End Sub
    Sub Grprint(ByRef x0 As Single, ByRef y0 As Single, ByRef kcha As String, ByRef hm As Single, ByRef vh() As Single)
        Dim ksc As Short
        Dim t0 As Short
        Dim ax As Short
        Dim ay As Short
        Dim td As Short
        Dim ymax As Single
        Dim secs As Single

        ax = x0 + 100
        ay = y0 - 147
        cha(F03_Col, ax, ay, kcha)

        Form03.F3_Lin(x0, y0, 250, -130, F03_Ds, F03_Col, "B")
        ' The axis top rounds hm up to the next ten. For example, hm=23 gives ymax=30 with
        ' gridlines every 10, hm=7 gives 10 with step 2, and any hm below 5 gives 5 with step 1.
        ymax = (hm \ 10 + 1) * 10                       'ymax  y軸の最大メモリ
        If ymax = 10 Then
            secs = 2
        Else
            secs = 10
        End If
        If hm < 5 Then
            secs = 1
            ymax = 5
        End If
        F03_Ds = 2                                      '縮尺グラフdl
        For ksc = 0 To ymax Step secs                   'ymaxは５ミリ刻み。それ以外は１０巾で縮尺グラフの罫線を引く
            ' The value ksc is mapped onto the 130-pixel height above y0.
            td = (ksc / ymax * -(130)) + y0             '0-120 =0-120
            ax = x0 - 40
            ay = td - 8
            cha(F03_Col, ax, ay, Str(ksc)) '10Ｖ刻み目盛り数列
            Form03.F3_Lin(x0, td, x0 + 250, td, F03_Ds, 8, "")
        Next ksc

        'Part 高調波(Bar)グラフ

        F03_Ds = 0
        For ksc = 2 To 49
            ' Index 1 is not drawn. Odd orders are drawn as 4-pixel bars in color 1 and even
            ' orders as 2-pixel bars in color 12. The negative height makes bars grow upward.
            td = (vh(ksc) / ymax * -(130))                 '0-120 =0-120 # 160 =80 # 140=120
            If ksc Mod 2 = 1 Then
                F03_Col = 1                  '高調波基本波・奇数
                Form03.F3_Lin(x0 + ksc * 5 - 2, y0, 4, td, F03_Ds, F03_Col, "BF")
            Else
                F03_Col = 12                 '高調波2次波・偶数
                Form03.F3_Lin(x0 + ksc * 5 - 1, y0, 2, td, F03_Ds, F03_Col, "BF")
            End If
            ' A dotted divider and its number are drawn at orders 5, 11, 17, ..., 47. t0 is only
            ' declared, so it stays 0 and the labels are always drawn, in color 1 left by the odd
            ' bar.
            If (ksc + 1) Mod 6 = 0 Then
                F03_Ds = 2
                Form03.F3_Lin(x0 + ksc * 5, y0, x0 + ksc * 5, y0 - 130, F03_Ds, 8, "")
                F03_Ds = 0
                If t0 = 0 Then
                    ax = x0 + ksc * 5 - 6
                    ay = y0 + 2
                    cha(F03_Col, ax, ay, Mid(Str(ksc), 2))    '縮尺つまみ数列
                End If
            End If
        Next ksc
    End Sub
    Sub ICout()                 ' 基本ICメモリコピー読み込み間隔（分）
        Dim ksc As Short
        Dim h As Short
        Dim m As Short
        Dim ICd As String
        Dim tm As String

        h = InStr(ICDat, ":")
        m = InStr(ICDat, " ")

        ' The name is built from the two characters before the space, the hour between the space
        ' and the colon, and the two minute digits. For example, "...19 10:05:00" gives
        ' "'19D10H05.MEM'". This relies on how ICDat converts to text.
        ICd = "'" & Mid(ICDat, m - 2, 2) & "D" & Mid(ICDat, m + 1, h - m - 1) & "H" & Mid(ICDat, h + 1, 2) & ".MEM'"    '13.4.19   ''13.6.12
        If ic = 5 Then          '13.4.適用↓
            tm = "ALL"
        Else
            tm = "CH" & ic      '13.4.ｺﾋﾟｰ元=5,ｺﾋﾟｰ先ch番号
        End If

        For ksc = 0 To GpSc             ' 機器番号 0 ～ 基本選択最大数-1         2010.05.13 追加 


            If BiTyp(ksc) = 3 Then

                ' ■ 三元照合 基本ICメモリコピー読み込み間隔（分）
                Dim sJCM As String
                Dim sBuf As String
                ' Type-3 devices take the eight characters after the opening quote, for example
                ' 19D10H05, in double quotes with no channel argument.
                sBuf = Mid(ICd, 2, 8)
                sJCM = ":FDISK:SAVE " & Chr(34) & sBuf & Chr(34) & ",Bin"

                ' stsL is overwritten on each pass, so only the last device's status remains after
                ' the loop.
                stsL = Rs232cCont.RS_wrt(ksc, sJCM)

            Else

                ' ■ 従来の方法 基本ICメモリコピー読み込み間隔（分）
                stsL = Rs232cCont.RS_wrt(ksc, ":FDISK:SAVE " & ICd & ",Bin," & tm)

            End If


        Next ksc
        Rs232cCont.Wait(1000) '追加

        ' The next save time is moved ICm minutes on from the previous scheduled time, not from
        ' the current time.
        ICDat = DateAdd(Microsoft.VisualBasic.DateInterval.Minute, ICm, ICDat)     '間隔でFDISKﾒﾓﾘｰセーブ

    End Sub
End Module
