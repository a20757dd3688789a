' Configures one or more measuring recorders by writing command strings to them, captures a single
' triggered sweep, and turns the samples into RMS values and fundamental phasors for a voltage
' pair and each feeder's current pair. Activated does the whole run once, guarded by DbCx, and the
' two Command1 buttons clear that guard. After the run, the form either continues to Form03 or
' restores the recorders and returns to Form01. cha2, F2_Lin and yajirusi2 draw in twips, which
' are divided by 15 to get pixels. They draw on the bitmap that AutoGraphics keeps in
' Picture1.Image, and Picture1.Refresh shows the result.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class Form02
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' True while an acquisition has started, so that re-activating the form does not repeat it;
	''' only the two button handlers at the end set it back to False.
	''' </summary>
	Dim DbCx As Boolean
	Dim DTRch As Short
	''' <summary>
	''' Draws pr in QBColor colour Col. X and Y are twips divided by 15, so (6600, 3060) lands at
	''' pixel (440, 204).
	''' </summary>
	Private Sub cha2(ByVal Col As Short, ByVal X As Short, ByVal Y As Short, ByRef pr As String)
		Dim gra As System.Drawing.Graphics
		Dim br As System.Drawing.SolidBrush
		gra = AutoGraphics(Picture1)
		br = New System.Drawing.SolidBrush(System.Drawing.ColorTranslator.FromOle(VB.QBColor(Col)))
		gra.DrawString(pr, Me.Font, br, CSng(X / 15), CSng(Y / 15))
	End Sub
	''' <summary>
	''' Index 1 runs the FFT setup and hands control to Form03. Any other index returns to Form01
	''' after putting every recorder back into single-trigger memory mode with the user's time and
	''' shot settings. It then shrinks this form to the small message layout used by Form02_Load.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim Index As Short = Command1.GetIndex(eventSender)
		Dim dtr As String
		Dim T0 As Single
		Dim i As Short
		Select Case Index
			Case 1
				FFT演算初期値計算()
				Me.Visible = False
				Form03.Visible = True
				fom03go = True
			Case Else
				Form01.Visible = True
				For i = 0 To GpSc
					Rs232cCont.Wait(500)
					stsL = RS_wrt(RSAdrs(i), ":ABORT")
					Rs232cCont.Wait(200)
					stsL = RS_wrt(RSAdrs(i), ":TRIG:MODE SING;*OPC?")
					' Polls for the "1" reply to *OPC? for at most 0.5 s. Math.Abs keeps the test
					' working if Timer, counting seconds since midnight, wraps during the wait.
					T0 = VB.DateAndTime.Timer
					RS_BCls(i)
					Do
						dtr = RS_T_Red(i)
					Loop Until dtr = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 0.5
				Next i
				For i = 0 To GpSc
					' Recorders of type other than 0 also get the channel-display command before
					' memory mode is restored.
					If BiTyp(i) = 0 Then
						stsL = RS_wrt(RSAdrs(i), ":FUNM MEM;:CONF:TDIV " & Rs232cCont.T_Div & "E-3;:CONF:SHOT " & Rs232cCont.S_Div)
					Else
						stsL = RS_wrt(RSAdrs(i), ":DISP:CHAN DISP;:FUNM MEM;:CONF:TDIV " & Rs232cCont.T_Div & "E-3;:CONF:SHOT " & Rs232cCont.S_Div)
					End If
					stsL = RS_wrt(RSAdrs(i), ":HEAD OFF")
				Next i

				Me.Visible = False
				Me.Cursor = System.Windows.Forms.Cursors.Default
				Form01.Cursor = System.Windows.Forms.Cursors.Default
				Me.Visible = False
				Me.Left = VB6.TwipsToPixelsX(3330)
				Me.Top = VB6.TwipsToPixelsY(2500)
				Me.Width = VB6.TwipsToPixelsX(4200)
				Me.Height = VB6.TwipsToPixelsY(1500)
				Picture1.Visible = False
				Label1.Visible = True


		End Select
	End Sub
	''' <summary>
	''' Static locals keep their values between activations. Everything after the DbCx guard runs
	''' once per button press.
	''' </summary>
	Private Sub Form02_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Static T0 As Single
		Dim i As Short
		Static mx As Short
		Dim st As String
		Dim a As Single
		Dim idk As Short
		Dim xiL As Single
		Dim YiL As Single
		Dim VpTxt As String
		Dim ITxt As String
		Dim k As Short
		Dim j As Short
		Dim icolor As Short
		Dim vxL As Single
		Dim mr As Single
		Static Rg As Integer
		Dim Tx_F As Single
		Dim Tx_I As Short
		Static igh As Short
		Dim u As Single
		Dim X As Short
		Dim Y As Short
		Dim becr As Single
		'以下Area'
		Static Vx() As Single
		Static Vy() As Single
		Dim vr() As Single
		Static hoco As Single
		Dim cosw As Single
		Dim sinw As Single
		'End Area################################################
		On Error GoTo ErrFrm02_Activated
		If DbCx = True Then
			Exit Sub
		End If
		DbCx = True
		ReDim Dat(FidMax * 3 + 5, P)
		ReDim br(P)
		ReDim wr(P / 2)
		ReDim wi(P / 2)
		ReDim pl(GpSc, P + 1)
		ReDim fti(P)
		ReDim r(P)
		' k0 is 1 for Q(2) = 1, 2 or 4 and 0 for Q(2) = 0 or 3. It shortens the loop step (Step 2
		' - k0), so with k0 = 0 only even channels are visited. For example, with FidMax = 1 the
		' channels visited are 0, 2 and 4.
		If Q(2) < 2 Then
			k0 = Q(2)
		ElseIf Q(2) = 2 Then
			k0 = 1
		ElseIf Q(2) = 3 Then
			k0 = 0
		ElseIf Q(2) = 4 Then
			k0 = 1
		End If
		ReDim Vx(19)
		ReDim Vy(19)
		ReDim vr(19)
		For i = 0 To GpSc
			If BiTyp(i) = 0 Or BiTyp(i) = 3 Then
				stsL = RS_wrt(RSAdrs(i), ":CONF:TDIV " & Rs232cCont.T_Div & "E-3;:CONF:FORM DUAL")
			End If
		Next i

		i = 0 : j = 0 : st = ""
		Rs232cCont.RS_BCls(GPIBCH(k))
		' For each used channel, channels below (FidMax+2)*2 are drawn as C1 (odd) or C2 (even)
		' and counted in j; later ones are switched off. Each channel also gets graph CH\3+1 and
		' has its own trigger disabled.
		For k = 0 To 15
			If CH(k) > 0 Then
				If (FidMax + 2) * 2 > k Then
					If k Mod 2 = 1 Then
						VpTxt = ",C1"
					Else
						VpTxt = ",C2"
					End If
					j = j + 1
				Else
					VpTxt = ",OFF"
				End If
				stsL = RS_wrt(GPIBCH(k), ":DISP:DRAW CH" & CH(k) & VpTxt)
				stsL = RS_wrt(GPIBCH(k), ":DISP:GRAPH CH" & CH(k) & "," & CStr(CH(k) \ 3 + 1))
				stsL = RS_wrt(GPIBCH(k), ":TRIG:KIND CH" & CH(k) & ",OFF;*OPC?")
				T0 = VB.DateAndTime.Timer
				Do
					st = RS_T_Red(GPIBCH(k))
				Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 5
				' The channel is the last one on its recorder when the next channel is unused or
				' sits on another recorder. That recorder then gets DUAL format if more than two
				' channels were drawn, otherwise SING, and j restarts for the next recorder.
				If CH(k + 1) = 0 Or GPIBCH(k) <> GPIBCH(k + 1) Then
					Rs232cCont.RS_BCls(GPIBCH(k)) ''20131106 追加
					If j > 2 Then
						fom = "DUAL"
					Else
						fom = "SING"
					End If
					stsL = RS_wrt(GPIBCH(k), ":CONF:TDIV " & Rs232cCont.T_Div & _
					 "E-3;:CONF:SHOT " & Rs232cCont.S_Div & _
					 ";:CONF:FORM " & fom & ";:DISP:XMAG X1_2;*OPC?")
					j = 0
					T0 = VB.DateAndTime.Timer
					Do
						st = RS_T_Red(GPIBCH(k))
					Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 5
				End If
			End If
		Next k
		' Reads each measured channel's current range into Vl and centres its position at 50.
		' Every *OPC? poll here waits up to 5 s.
		For k = 0 To FidMax * 2 + 3 Step 2 - k0
			st = ""
			a = GPIBCH(k)
			RS_RedDT(a) = ""
			Vl(k) = Range(CH(k), a, ymg(k))
			stsL = RS_wrt(GPIBCH(k), ":UNIT:POSI CH" & CH(k) & ",50;*OPC?")
			T0 = VB.DateAndTime.Timer
			Do
				st = RS_T_Red(GPIBCH(k))
			Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 5
			stsL = RS_wrt(GPIBCH(k), ":TRIG:KIND CH" & CH(k) & ",OFF;*OPC?")
			T0 = VB.DateAndTime.Timer
			Do
				st = RS_T_Red(GPIBCH(k))
			Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 5
		Next k
		a = 0 : st = ""
		For k = 0 To GpSc
			' Recorder 0 triggers on CH(0) crossing level 0 rising, while the others use the
			' external trigger. All are set to single mode with 5 % pretrigger.
			If k = 0 Then
				stsL = RS_wrt(RSAdrs(k), ":TRIG:TIME OFF")
				stsL = RS_wrt(RSAdrs(k), ":TRIG:KIND CH" & CH(0) & ",LEVE")
				stsL = RS_wrt(RSAdrs(k), ":TRIG:LEVE CH" & CH(0) & ",0 ;SLOP CH" & CH(0) & ",UP;*OPC?")
			Else
				stsL = RS_wrt(RSAdrs(k), ":TRIG:EXTE ON;*OPC?")
			End If
			T0 = VB.DateAndTime.Timer
			Rs232cCont.RS_BCls(k)
			Do
				st = RS_T_Red(k)
			Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 3
			stsL = RS_wrt(RSAdrs(k), ":TRIG:MODE SING;:TRIG:PRET 5;*OPC?")
			T0 = VB.DateAndTime.Timer
			Rs232cCont.RS_BCls(k)
			Do
				st = RS_T_Red(k)
			Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 3
		Next k
		' For connections other than Q(2) = 0 or 3, both channels of each pair are raised to the
		' larger range. For example, Vl(0) = 100 and Vl(1) = 50 sets CH(1) to 100, so both read on
		' one scale.
		If Q(2) <> 0 And Q(2) <> 3 Then
			For u = 0 To FidMax * 2 + 3 Step 2
				If Vl(u) > Vl(u + 1) Then
					RangeSet(CH(u + 1), Vl(u), GPIBCH(u), ymg(u))
					Vl(u + 1) = Vl(u)
				End If
				If Vl(u) < Vl(u + 1) Then
					RangeSet(CH(u), Vl(u + 1), GPIBCH(u), ymg(u + 1))
					Vl(u) = Vl(u + 1)
				End If
			Next u
		End If
		Do
			' The other recorders are started first. Recorder 0, which carries the level trigger,
			' is started and stopped about 2 s later, and the code waits up to 4 s for it to
			' finish.
			Rs232cCont.Wait(1000)
			If GpSc >= 1 Then
				For a = 1 To GpSc
					stsL = RS_wrt(a, ":STAR")
				Next a
			End If
			Rs232cCont.Wait(2000)
			stsL = RS_wrt(RSAdrs(0), ":STAR;:STOP;*OPC?")
			T0 = VB.DateAndTime.Timer
			Rs232cCont.RS_BCls(0)
			Do
				st = RS_T_Red(0)
			Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 4
			Me.Visible = True
			Form01.Cursor = System.Windows.Forms.Cursors.WaitCursor
			Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
			Picture1.Visible = False
			Label1.Visible = True
			Me.Left = VB6.TwipsToPixelsX(3330)
			Me.Top = VB6.TwipsToPixelsY(2500)
			Me.Width = VB6.TwipsToPixelsX(4200)
			Me.Height = VB6.TwipsToPixelsY(1500)
			a = 0
			If BiTyp(a) = 0 Then
				' Sample indices for the frequency search use 80 samples per division on type 0
				' recorders and 100 otherwise. For type 0 with S_Div 50 and T_Div 1: Tx_I = 30,
				' Tx_F = 1494, Rg = 80000.
				Tx_I = Rs232cCont.S_Div * 80 / 100 * 2 - 50
				Tx_F = (Rs232cCont.S_Div * 80) / 100 * 2 + 18.3 / Rs232cCont.T_Div * 80 - 50
				Rg = 1 / Rs232cCont.T_Div * 1000 * 80
			Else
				Tx_I = Rs232cCont.S_Div * 100 / 100 * 2 - 50
				Tx_F = (Rs232cCont.S_Div * 100) / 100 * 2 + 18.3 / Rs232cCont.T_Div * 100 - 50
				Rg = 1 / Rs232cCont.T_Div * 1000 * 100
			End If
			If Tx_I < 0 Then
				Tx_I = 0
			End If
			' x_clos gives two positions on CH(0) near Tx_I and Tx_F. A result of -1 from either
			' ends the activation before anything is drawn.
			xiL = x_clos(Tx_I, CH(0), a, Rg / 100)
			YiL = x_clos(Tx_F, CH(0), a, Rg / 100)
			If xiL = -1 Or YiL = -1 Then
				Exit Sub
			End If
			' Rg is samples per second, so dividing by the distance between the two positions
			' gives the frequency. For example, 80000 / 1600 reports 50.00 Hz.
			Label4.Text = "基本波周波数 " & VB6.Format(Rg / (YiL - xiL), "##.00") & "Hz"

			'end Area######################################################################
			BDftinput(k0, CH, Dat, xiL, YiL, P, a, mxd, k)
			If k > 3 Then
				Debug.Print("GP-IBｴﾗｰ")
				k = 0
			End If
		Loop Until k <= 3

		For icolor = 0 To 2 * FidMax + 3 Step 2 - k0
			' Dat keeps three rows per channel pair, so channel icolor maps to row icolor +
			' icolor\2: channels 0, 1, 2, 3, 4 map to rows 0, 1, 3, 4, 6.
			mr = 0 : i = icolor + icolor \ 2
			For k = 0 To P - 1
				mr = mr + Dat(i, k) ^ 2
			Next k
			If BiTyp(GPIBCH(icolor)) = 3 Then
				mx = 640
			ElseIf BiTyp(GPIBCH(icolor)) = 1 Then
				mx = 80
			Else
				mx = 160
			End If
			' RMS of the samples times the range, divided by a scale that depends on recorder
			' type, as Main_loop divides them: 640 for type 3, 80 for type 1, 160 otherwise.
			vr(icolor) = (Math.Sqrt(mr / P) * Vl(icolor)) / mx
			Vx(icolor) = 0 : Vy(icolor) = 0
		Next icolor
		hoco = P - 1
		' Takes P/8 steps through one period, giving eight samples at 0°, 45° … 315°, and sums
		' them against sin and cos. 6.283185 is 2π. Vx and Vy become a coarse phasor of the
		' fundamental for every channel.
		For k = 0 To hoco Step P / 8
			sinw = Math.Sin(6.283185 * k / P)
			cosw = Math.Cos(6.283185 * k / P)
			For icolor = 0 To 2 * FidMax + 3 Step 2 - k0
				i = icolor + icolor \ 2
				Vx(icolor) = Vx(icolor) + sinw * Dat(i, k)
				Vy(icolor) = Vy(icolor) + cosw * Dat(i, k)
			Next icolor
		Next k
		mr = 0
		If Q(2) = 2 Or Q(2) = 4 Then
			' The sign of the cross product of the first two phasors picks a rotation of 2.09 rad
			' (about 120°) or 1.05 rad (about 60°). vectol2 adds this rotation to every angle it
			' draws.
			If Vx(0) * Vy(1) - (Vy(0) * Vx(1)) < 0 Then
				becr = 2.09
			Else
				becr = 1.05
			End If
		Else
			becr = 0
		End If
		' Voltages are multiplied by PT, and each feeder's currents by CT/Ir. Mid(Str(n), 2) drops
		' the leading space that Str puts before a positive number.
		VpTxt = "入力電圧,Vr-s=" & VB6.Format(vr(0) * PT, " ####0.0V") & " ,Vt-s=" & VB6.Format(vr(1) * PT, " ####0.0V")
		ITxt = ""
		For vxL = 0 To FidMax
			ITxt = ITxt & "入力電流,I" & Mid(Str(vxL + 1), 2) & "r=" & _
			 VB6.Format(vr(vxL * 2 + 2) * CT(vxL) / Ir(vxL), " ####0.0A") & " ,I" & Mid(Str(vxL + 1), 2) & "t=" & VB6.Format(vr(vxL * 2 + 3) * CT(vxL) / Ir(vxL), " ####0.0A") & vbCr
		Next vxL
		Me.Left = VB6.TwipsToPixelsX(1000)
		Me.Top = VB6.TwipsToPixelsY(800)
		Me.Width = VB6.TwipsToPixelsX(7500)
		Me.Height = VB6.TwipsToPixelsY(6500)
		Picture1.Visible = True
		Label1.Visible = False
		Picture1.Image = New System.Drawing.Bitmap(Picture1.Width, Picture1.Height)
		' Grid layout depends on FidMax. For example, with FidMax = 3, k = 0..3 gives X = 1800,
		' 4800, 1800, 4800 and igh = 2200, 2200, 400, 400, which is two rows of two diagrams, each
		' labelled F-n above it.
		For k = 0 To FidMax
			If FidMax = 0 Then
				X = 3200 : igh = 1000 : Y = 1500
			ElseIf FidMax = 1 Then ''20131118
				X = 1800 + 3000 * k : igh = 1000 : Y = 1500  ''20131118
				cha2(idk, X - 200, 3750 - igh + 200, "F-" & Mid(Str(k + 1), 2))
			ElseIf FidMax = 2 Then
				X = 1300 + 2400 * k : igh = 1000 : Y = 1200
				cha2(idk, X - 200, 3750 - igh + 200, "F-" & Mid(Str(k + 1), 2))
			ElseIf FidMax = 3 Then
				X = 1800 + 3000 * (k Mod 2) : igh = 1800 * (1 - k \ 2) + 400 : Y = 1200
				cha2(idk, X - 200, 3750 - igh + 200, "F-" & Mid(Str(k + 1), 2))
			ElseIf FidMax = 4 Or FidMax = 5 Then '4 OR 5番
				X = 1300 + 2400 * (k Mod 3) : igh = 1800 * (1 - k \ 3) + 400 : Y = 1200
				cha2(idk, X - 200, 3750 - igh + 200, "F-" & Mid(Str(k + 1), 2))
			ElseIf FidMax = 6 Or FidMax = 7 Then
				X = 1100 + 1700 * (k Mod 4) : igh = 1800 * (1 - k \ 4) + 400 : Y = 1100
				cha2(idk, X - 200, 3750 - igh + 200, "F-" & Mid(Str(k + 1), 2))
			ElseIf FidMax = 8 Then
				X = 1100 + 1300 * (k Mod 5) : igh = 1800 * (1 - k \ 5) + 400 : Y = 1000
				cha2(idk, X - 200, 3750 - igh + 200, "F-" & Mid(Str(k + 1), 2))
			End If
			vectol2(Vx, Vy, becr, k0, X, igh, Q, Y, k)
		Next k
		' The legend colours 10, 11, 12, 13, 8 and 6 match the arrow and line colours that vectol2
		' uses for the same quantities.
		igh = 10
		cha2(igh, 6600, 3060, "Vr-s")
		igh = 11
		cha2(igh, 7050, 3060, "Ir")
		If k0 > 0 Then
			igh = 12
			cha2(igh, 6600, 3240, "Vt-s")
			igh = 13
			cha2(igh, 7050, 3240, "It")
		End If
		If Q(2) = 2 Or Q(2) = 4 Then
			igh = 8
			cha2(igh, 6600, 3420, "Vr-t")
			igh = 6
			cha2(igh, 7050, 3420, "Is")
		End If
		Picture1.Refresh()
		Label2.Text = VpTxt & vbCr & ITxt & "結線はこのままでよいですか"
		Me.Cursor = System.Windows.Forms.Cursors.Default
		'****************************************************************
		'*     測定結果(画面)と設定を再度変更できるようにする
		'****************************************************************
op1:
		Dim beki As Short
		Dim dsw01 As Short
		' For each channel pair, beki is 2 on type 3 recorders. With beki 1: a peak above 1600
		' raises the range and counts a change; above 800 raises ymg while it is below 2; both
		' below 500 lowers the range and counts a change. The second test raises ymg once either
		' peak exceeds 400.
		For u = 0 To 2 * FidMax + 3 Step 2
			If BiTyp(GPIBCH(u)) = 3 Then
				beki = 2
			Else
				beki = 1
			End If
			If (mxd(u) > 1600 * beki Or mxd(u + 1) > 1600 * beki) And Vl(u) < VLMax(GPIBCH(u), CH(u)) Then
				RngUp(u, Vl, CH, k0, ymg, GPIBCH(u))
				dsw01 = dsw01 + 1
			ElseIf (mxd(u) > 800 * beki Or mxd(u + 1) > 800 * beki) And ymg(u) < 2 Then
				RngYbUp(u, Vl, CH, k0, ymg, GPIBCH(u))
			ElseIf mxd(u) < 500 * beki And mxd(u + 1) < 500 * beki And Vl(u) > VLMin(GPIBCH(u), CH(u)) Then
				RngDun(u, Vl, CH, k0, ymg, GPIBCH(u))
				dsw01 = dsw01 + 1
			End If
			If (mxd(u) * 2 > 800 * beki Or mxd(u + 1) * 2 > 800 * beki) And ymg(u) < 2 Then
				RngYbUp(u, Vl, CH, k0, ymg, GPIBCH(u))
			End If
		Next u

		stsL = RS_wrt(RSAdrs(a), ":ABORT")
		Rs232cCont.Wait(200)
		stsL = RS_wrt(RSAdrs(a), ":TRIG:MODE SING")
		' Recorder 0 gets one more start and stop only when a range actually changed, with a 0.5 s
		' wait for completion.
		If dsw01 > 0 Then
			stsL = RS_wrt(RSAdrs(a), ":STAR;STOP;*OPC?")
			T0 = VB.DateAndTime.Timer
			Rs232cCont.RS_BCls(0)
			Do
				st = RS_T_Red(a)
			Loop Until st = "1" Or Math.Abs(VB.DateAndTime.Timer - T0) > 0.5
		End If

		Exit Sub
ErrFrm02_Activated:
		' Error 9 is subscript out of range: while br is shorter than P it is re-dimensioned to P and
		' the failing statement is retried. Any other error is shown and the next statement runs.
		If Err.Number = "9" And UBound(br) < P Then
			ReDim Preserve br(P)
			Resume
		End If
		If Err.Number <> 0 Then
			MsgBox("Ｆｒｍ02 アクティブエラー", MsgBoxStyle.Critical)
			Resume Next
		End If
	End Sub

	''' <summary>
	''' The same small message layout that Command1_Click restores, used while the capture runs.
	''' </summary>
	Private Sub Form02_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Left = VB6.TwipsToPixelsX(3330)
		Me.Top = VB6.TwipsToPixelsY(2500)
		Me.Width = VB6.TwipsToPixelsX(4200)
		Me.Height = VB6.TwipsToPixelsY(1500)
	End Sub
	''' <summary>
	''' Draws one feeder's phasor diagram. Vr (colour 10) and Vt (12) start from a shifted origin;
	''' Ir (11) and It (13) start from (x0, y0R). For Q(2) = 2 or 4 it also draws Is (6) as minus
	''' the sum of the two currents, a Vr-t line (8), and dotted guide lines. y grows upward and is
	''' flipped with 3750 - y.
	''' </summary>
	Private Sub vectol2(ByRef abec() As Single, ByRef bbec() As Single, ByRef becr As Single, ByRef k0 As Single, ByRef x0 As Short, ByRef y0 As Short, ByRef Q() As Short, ByRef vbL As Short, ByRef Fed As Short)
		Dim Bec(19) As Single
		Dim rcTL As Single
		Dim ranTL As Single
		Dim nL As Single
		Dim vL As Single
		Dim uL As Single
		Dim wL As Single
		Dim r0td As Short
		Dim sw As Short, y0R As Short
		Dim x0V As Short
		Dim IrDx As Short, IrDy As Short
		Dim VtX As Short, VtY As Short, ItDx As Short, ItDy As Short
		'################################################
		Dim tikar As Short, tikai As Single, tikix As Short, tikiy As Short, Llr As Short
		Dim sikaku As Short, skrad As Single, Lli As Single
		Dim htg As Short, wdh As Short
		'*****************************************************
		y0R = y0 + vbL / 1.732
		sikaku = vbL / 2
		For tikar = 0 To 2 * FidMax + 3 Step 2 - k0
			' Angle from Vx and Vy. When abec is negative, the Boolean True (-1) times pi
			' subtracts π, moving the angle into the correct half-plane. The 1E-20 term avoids
			' division by zero.
			Bec(tikar) = Math.Atan(bbec(tikar) / (abec(tikar) + 0.00000000000000000001)) + ((abec(tikar) < 0) * pi)
		Next tikar
		If Q(2) <> 2 And Q(2) <> 4 Then
			y0 = y0R : x0V = x0
		Else
			If abec(0) * bbec(1) - (bbec(0) * abec(1)) < 0 Then
				skrad = Bec(0) + becr - 2.09
			Else
				skrad = Bec(0) + becr - 1.05
			End If
		End If
		' Scales the two voltage magnitudes so they sum to k0 + 1. For example, magnitudes 3 and 1
		' with k0 = 1 give rcTL = 1.5 and ranTL = 0.5, so the longer phasor stays proportionally
		' longer.
		rcTL = Math.Sqrt((abec(0) ^ 2 + bbec(0) ^ 2)) * (k0 + 1) / (Math.Sqrt((abec(1) ^ 2 + bbec(1) ^ 2)) + Math.Sqrt((abec(0) ^ 2 + bbec(0) ^ 2)) + 0.00000000000000000001)
		ranTL = Math.Sqrt((abec(1) ^ 2 + bbec(1) ^ 2)) * (k0 + 1) / (Math.Sqrt((abec(1) ^ 2 + bbec(1) ^ 2)) + Math.Sqrt((abec(0) ^ 2 + bbec(0) ^ 2)) + 0.00000000000000000001)

		' The same normalisation for feeder Fed's current pair, channels 2 + 2·Fed and 3 + 2·Fed.
		' Currents are drawn at half the voltage length (sikaku).
		tikai = Math.Sqrt((abec(2 + Fed * 2) ^ 2 + bbec(2 + Fed * 2) ^ 2)) * (k0 + 1) / (Math.Sqrt((abec(3 + Fed * 2) ^ 2 + bbec(3 + Fed * 2) ^ 2)) + Math.Sqrt((abec(2 + Fed * 2) ^ 2 + bbec(2 + Fed * 2) ^ 2)) + 0.00000000000000000001)
		Lli = Math.Sqrt((abec(3 + Fed * 2) ^ 2 + bbec(3 + Fed * 2) ^ 2)) * (k0 + 1) / (Math.Sqrt((abec(3 + Fed * 2) ^ 2 + bbec(3 + Fed * 2) ^ 2)) + Math.Sqrt((abec(2 + Fed * 2) ^ 2 + bbec(2 + Fed * 2) ^ 2)) + 0.00000000000000000001)

		vL = Math.Cos(Bec(0) + becr) * vbL * rcTL
		wL = Math.Sin(Bec(0) + becr) * vbL * rcTL
		uL = Math.Cos(Bec(1) + becr) * vbL * ranTL
		nL = Math.Sin(Bec(1) + becr) * vbL * ranTL

		' Moves the voltage origin back by one third of the sum of the two voltage vectors from
		' (x0, y0R).
		x0V = x0 - (vL + uL) / 3
		y0 = y0R - (wL + nL) / 3
		tikix = x0V : tikiy = y0
		Llr = 10
		htg = tikix + Math.Cos(Bec(0) + becr) * vbL * rcTL
		wdh = tikiy + Math.Sin(Bec(0) + becr) * vbL * rcTL
		yajirusi2(tikix, tikiy, htg, wdh, Llr, 0)
		' Keeps the Vr arrow tip so that the Vr-t line can later be drawn from it to the Vt tip.
		r0td = htg : tikar = wdh
		tikix = x0 : tikiy = y0R
		Llr = 11
		htg = tikix + Math.Cos(Bec(2 + Fed * 2) + becr) * sikaku * tikai
		wdh = tikiy + Math.Sin(Bec(2 + Fed * 2) + becr) * sikaku * tikai
		yajirusi2(tikix, tikiy, htg, wdh, Llr, 0)

		' Keeps the Ir and It vectors so that the Is arrow can be drawn as their negated sum.
		IrDx = htg - tikix
		IrDy = wdh - tikiy
		If k0 > 0 Then
			tikix = x0V : tikiy = y0
			Llr = 12
			htg = tikix + Math.Cos(Bec(1) + becr) * vbL * ranTL
			wdh = tikiy + Math.Sin(Bec(1) + becr) * vbL * ranTL
			yajirusi2(tikix, tikiy, htg, wdh, Llr, 0)
			VtX = htg : VtY = wdh
			tikix = x0 : tikiy = y0R
			Llr = 13
			htg = tikix + Math.Cos(Bec(3 + Fed * 2) + becr) * sikaku * Lli
			wdh = tikiy + Math.Sin(Bec(3 + Fed * 2) + becr) * sikaku * Lli
			yajirusi2(tikix, tikiy, htg, wdh, Llr, 0)

			ItDx = htg - tikix
			ItDy = wdh - tikiy
		End If

		If Q(2) = 2 Or Q(2) = 4 Then
			F2_Lin(r0td, 3750 - tikar, VtX, 3750 - VtY, sw, 8)
			tikiy = y0R
			Llr = 6
			htg = tikix - IrDx - ItDx
			wdh = tikiy - IrDy - ItDy
			yajirusi2(tikix, tikiy, htg, wdh, Llr, 2)
			' Style 2 is the Dot DashStyle, so the guide lines from the current origin to both
			' voltage tips and to the voltage origin are dotted.
			sw = 2

			F2_Lin(x0, 3750 - y0R, r0td, 3750 - tikar, sw, 11)
			F2_Lin(x0, 3750 - y0R, VtX, 3750 - VtY, sw, 13)
			F2_Lin(x0, 3750 - y0R, x0V, 3750 - y0, sw, 6)
			sw = 0
		End If
	End Sub

	''' <summary>
	''' Draws a line in colour c and style L, then two solid 50-twip head strokes at ±0.5 rad.
	''' Subtracting π when x2 &gt;= x1 (True is -1) makes Radian point back from the tip whichever
	''' way the arrow faces.
	''' </summary>
	Private Sub yajirusi2(ByRef x1 As Short, ByRef y1 As Short, ByRef x2 As Short, ByRef y2 As Short, ByRef c As Short, ByVal L As Short)
		Dim BountoY As Short
		Dim Radian As Single
		Dim P As Short
		BountoY = 3750 - y1
		P = 3750 - y2
		F2_Lin(x1, BountoY, x2, P, L, c)
		Radian = Math.Atan((y2 - y1) / (x2 - x1 + 0.00000000000000000001)) + ((x2 >= x1) * pi)
		L = 0
		F2_Lin(x2, P, x2 + 50 * Math.Cos(Radian + 0.5), P - 50 * Math.Sin(Radian + 0.5), L, c)
		F2_Lin(x2, P, x2 + 50 * Math.Cos(Radian - 0.5), P - 50 * Math.Sin(Radian - 0.5), L, c)
	End Sub
	''' <summary>
	''' Converts the click position to twips and prints the X and Y pair to the debug output.
	''' </summary>
	Private Sub Picture1_MouseDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.MouseEventArgs)
		Dim Button As Short = eventArgs.Button \ &H100000
		Dim Shift As Short = System.Windows.Forms.Control.ModifierKeys \ &H10000
		Dim X As Single = VB6.PixelsToTwipsX(eventArgs.X)
		Dim Y As Single = VB6.PixelsToTwipsY(eventArgs.Y)
		Debug.Print(VB6.TabLayout(X, Y))
	End Sub
	'***************************************************************************
	Private Sub F2_Lin(ByVal x1 As Short, ByVal y1 As Short, ByVal x2 As Short, ByVal y2 As Short, ByVal Dr_S As Short, Optional ByVal col As Short = 0, Optional ByVal BF As String = "")
		Dim gra As System.Drawing.Graphics
		Dim P As System.Drawing.Pen
		gra = AutoGraphics(Picture1)
		P = New System.Drawing.Pen(System.Drawing.ColorTranslator.FromOle(VB.QBColor(col)))
		P.DashStyle = Dr_S
		x1 = x1 / 15
		y1 = y1 / 15
		x2 = x2 / 15
		y2 = y2 / 15
		gra.DrawLine(P, x1, y1, x2, y2)
	End Sub

	''' <summary>
	''' Creates a client-sized bitmap the first time and returns a Graphics over it. Drawing
	''' therefore persists in Picture1.Image until a refresh shows it.
	''' </summary>
	Private Function AutoGraphics(ByVal picSource As PictureBox) As System.Drawing.Graphics
		If picSource.Image Is Nothing Then
			picSource.Image = New System.Drawing.Bitmap(picSource.ClientRectangle.Width, picSource.ClientRectangle.Height)
		End If
		Return System.Drawing.Graphics.FromImage(picSource.Image)
	End Function
	''' <summary>
	''' Clearing DbCx lets the next activation run a new acquisition.
	''' </summary>
	Private Sub _Command1_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Command1_1.Click
		DbCx = False
	End Sub

	Private Sub _Command1_0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Command1_0.Click
		DbCx = False
	End Sub
End Class
