' Reads a channel's measuring range and display magnification from the instrument, draws a
' harmonic bar chart on Form03 and prepares the harmonic arrays and FFT lookup tables. Range sends
' each query through RS_wrt and polls RS_T_Red for the reply, and resets the measurement when the
' magnification reply is unusable. FFT演算初期値計算 sizes the shared arrays, including Ih, to hr, which
' GrIprint then plots for channel FedCh.
Option Strict Off
Option Explicit On
Partial Module Module1

    ''' <summary>
    ''' Returns channel G's measuring range and sets b to its display magnification. It returns only
    ''' when the magnification reply holds "_" or "X". Otherwise it resets the instrument and
    ''' repeats both queries, until the magnification query gets no reply at all: then it returns
    ''' Nothing.
    ''' </summary>
    Function Range(ByRef G As Short, ByRef GP As Object, ByRef b As Single) '(カレントチャネル,通信情報構造体ポインタ)

        Dim a As Object '測定レンジ
        Dim StrBuf As String
        Dim t As Single

        Dim RSAdrsI As Integer
        Dim Command As String

        Do
            RSAdrsI = RSAdrs(GP) '#B通信先アドレス
            Command = ":UNIT:RANG? CH" & G
            stsL = RS_wrt(RSAdrsI, Command) '#Bコマンドメッセージの出力
            RcvData = ""
            t = DateAndTime.Timer
            ' Polls until a reply arrives or two seconds pass, and the loop then goes on with an
            ' empty RcvData.
            Do
                RcvData = RS_T_Red(GP) '#Bデータの受信
            Loop Until RcvData <> "" Or Math.Abs(DateAndTime.Timer - t) > 2
            ' Skips the first four characters of the reply and parses the number that follows; an
            ' empty reply gives 0.
            a = Val(Mid(RcvData, 5))

            RSAdrsI = RSAdrs(GP) '#B通信先アドレス
            Command = ":DISP:YMAG? CH" & G
            stsL = RS_wrt(RSAdrsI, Command) '#Bコマンドメッセージの出力
            RcvData = ""
            t = DateAndTime.Timer
            Do
                RcvData = RS_T_Red(GP) '#Bデータの受信
            Loop Until RcvData <> "" Or Math.Abs(DateAndTime.Timer - t) > 2
            If InStr(RcvData, "_") > 0 Then
                ' Only the single character after "_" is read, so a reply ending "_5" gives b = 5.
                b = Val(Mid(RcvData, InStr(RcvData, "_") + 1, 1))
                Return a
            ElseIf InStr(RcvData, "X") > 0 Then
                ' "X2" gives b = 1 / 2 = 0.5, a reduction rather than an enlargement.
                b = 1 / Val(Mid(RcvData, InStr(RcvData, "X") + 1, 1))
                Return a
            Else
                ' The reply was not empty, so the outer loop repeats after this reset: errors are
                ' read, the measurement is aborted, single trigger is set and up to one second is
                ' spent waiting for *OPC? to answer "1".
                RS_BCls(GP) '#Bエラーコマンドの読み込み
                RSAdrsI = RSAdrs(GP) '#B通信先アドレス
                Command = ":ABORT"
                stsL = RS_wrt(RSAdrsI, Command) '#Bコマンドメッセージの出力
                Wait(200)
                RSAdrsI = RSAdrs(GP) '#B通信先アドレス
                Command = ":TRIG:MODE SING"
                stsL = RS_wrt(RSAdrsI, Command) '#Bコマンドメッセージの出力
                RSAdrsI = RSAdrs(GP) '#B通信先アドレス
                Command = ":STAR;:STOP;*OPC?"
                stsL = RS_wrt(RSAdrsI, Command) '#Bコマンドメッセージの出力
                t = DateAndTime.Timer
                Do
                    StrBuf = RS_T_Red(GP) '#Bデータの受信
                Loop Until InStr(StrBuf, "1") > 0 Or Math.Abs(DateAndTime.Timer - t) > 1 'ADCの測定終了をチェックする
            End If
        Loop Until RcvData = ""
    End Function

    Sub GrIprint(ByRef x0 As Single, ByRef y0 As Single, ByRef kcha As String, ByRef hm As Single)
        Dim xi As Short, yi As Short, yt As Short
        Dim lbl As Short

        'グラフ枠と目盛
        cha(F03_Col, x0 + 100, y0 - 147, kcha)
        Form03.F3_Lin(CShort(x0), CShort(y0), 250, -130, F03_Ds, F03_Col, "B")
        Dim hm2 As Single
        ' Rounds hm up to the next multiple of 10, so hm = 23 gives 30 and hm = 20 also gives 30.
        hm2 = ((hm \ 10) + 1) * 10
        Dim hd As Single
        ' A 0–10 axis gets ticks every 2; below 5 the axis becomes 0–5 with ticks every 1.
        If hm2 = 10 Then hd = 2 Else hd = 10
        If hm < 5 Then hd = 1 : hm2 = 5
        Dim i As Short
        F03_Ds = 2
        For i = 0 To hm2 Step hd
            ' Scales i so that hm2 sits 130 pixels above the baseline y0.
            yi = i / hm2 * -130 + y0
            xi = x0 - 40 : yt = yi - 8
            cha(F03_Col, xi, yt, Str(i))
            Form03.F3_Lin(CShort(x0), yi, CShort(x0 + 250), yi, F03_Ds, 8, "")
        Next i

        'グラフ本体
        F03_Ds = 0
        ' Harmonics 2 to 49 sit 5 pixels apart; odd orders get 4-pixel bars in colour 1 and even
        ' orders get 2-pixel bars in colour 12.
        For i = 2 To 49
            yi = Ih(FedCh, i) / hm2 * -130
            If i Mod 2 = 1 Then
                F03_Col = 1 : Form03.F3_Lin(CShort(x0 + i * 5 - 2), CShort(y0), 4, yi, F03_Ds, F03_Col, "BF")
            Else
                F03_Col = 12 : Form03.F3_Lin(CShort(x0 + i * 5 - 1), CShort(y0), 2, yi, F03_Ds, F03_Col, "BF")
            End If
            ' For i = 5, 11, 17 and so on, a dashed vertical grid line and the order number are
            ' drawn.
            If ((i + 1) Mod 6) = 0 Then
                F03_Ds = 2 : Form03.F3_Lin(CShort(x0 + i * 5), CShort(y0), CShort(x0 + i * 5), CShort(y0 - 130), F03_Ds, 8, "")
                F03_Ds = 0
                ' Mid from position 2 drops the leading space that Str puts before a positive
                ' number.
                If lbl = 0 Then cha(F03_Col, x0 + i * 5 - 6, y0 + 2, Mid(Str(i), 2))
            End If
        Next i
    End Sub

    Public Sub FFT演算初期値計算()

        Dim i As Short, j As Short, k As Short, n As Short, m As Short
        Dim a As Single, w0 As Single

        ' Each per-channel array is indexed 0..hr, giving 257 or 100 entries.
        If Form01.Option8(4).Checked = True Then hr = 256 Else hr = 99
        ReDim IT(FidMax, hr)
        ReDim WT(FidMax, hr)
        ReDim Rt(FidMax, hr)
        ReDim aI(FidMax, 5, hr)
        ReDim bI(FidMax, 5, hr)
        ReDim aI0(FidMax, 2)
        ReDim bI0(FidMax, 2)
        ReDim IDt(FidMax, hr, 2)
        ReDim rt1(FidMax, hr)
        ReDim Ih(FidMax, hr)
        ReDim Wh(FidMax, hr)
        ReDim vrt(FidMax, hr)
        ReDim ita(FidMax, hr)
        ReDim wta(FidMax, hr)
        ReDim vrta(FidMax, hr)
        ReDim vai(FidMax, hr)
        ReDim wt1(FidMax, hr)
        ReDim va1(FidMax, hr)

        ReDim AV(5, hr)
        ReDim bV(5, hr)
        ReDim VDt(hr, 2)
        ReDim vt(hr)
        ReDim rt0(hr)
        ReDim vh(hr)
        ReDim wt0(hr)
        ReDim va0(hr)
        ReDim wtv(hr)
        ReDim wti(hr)
        ReDim vav(hr)
        ReDim vta(hr)

        ' 2π to six decimal places.
        w0 = 6.283185

        ' bit反転付けカウンタと「cos,sin」テーブル作成
        n = P
        m = P - 1

        Dim j1, k1 As Short
        For k1 = 0 To m
            ' j1 starts at the weight of the top bit, n \ 2, and halves for each lower bit.
            j1 = n \ 2
            k = k1 : j = 0
            For i = 1 To l0
                ' Builds k1's l0-bit reversal, e.g. l0 = 3, k1 = 6 (110) gives 3 (011).
                j = j + (k Mod 2) * j1
                k = k \ 2 : j1 = j1 \ 2
            Next i
            br(k1) = j
        Next k1

        Dim m1 As Short
        m1 = n / 2
        For k = 0 To m1
            ' Angle is −2πk/n, so n = 8 and k = 2 give −π/2, with wr ≈ 0 and wi = −1.
            a = -w0 / n * k
            wr(k) = Math.Cos(a) : wi(k) = Math.Sin(a)
        Next k

    End Sub

End Module
