' Computes sliding-window sums over sampled voltage and current channels and hands periodic
' snapshots of them to FileOut. PQOut10ms first fills one window of Lab1OutN samples with DataPrs.
' It then slides the window one sample at a time, adding the newest sample with DataPrs and
' removing the oldest with DataMainas. After each step the window sums are copied into ring
' buffers that hold the last Cp snapshots.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	' 1周期平均電力計算 #############################################
	
	Sub PQOut10ms()
		
		Dim NN As Integer
		Dim AA As Short
		Dim Cn As Integer
		
		Dim VMonita As Single
		Dim Qtv As Single
		Dim Vuw As Single
		
		Dim Iu(HARMDIM.Yuko \ 2 - 2) As Single
		Dim Iv(HARMDIM.Yuko \ 2 - 2) As Single
		Dim Iw(HARMDIM.Yuko \ 2 - 2) As Single
		Dim PW(HARMDIM.Yuko \ 2 - 2, 2) As Single
		Dim Q(HARMDIM.Yuko \ 2 - 2, 2) As Single
		Dim ss As Short
		Dim yy As Short
		Dim QScale As Single
		
		' This option only flips the sign of QScale, about 0.002887. It reaches DataPrs as Qts and
		' scales the reactive terms of both trend values.
		If Option4(1).Checked Then
			QScale = -5 * System.Math.Sqrt(3) / 3 / 1000
		Else
			QScale = 5 * System.Math.Sqrt(3) / 3 / 1000
		End If
		
		Dim Cp As Short
		' Cp is the ring buffer length in snapshots, and the Double result is rounded into a
		' Short. Cp must be at least 1, because slot 0 is written after the first window and the
		' ring index is taken Mod Cp.
		Cp = 10 / VB.Val(Mid(Label15(2).Text, 1, 3)) * CDbl(T_Div.Text) / 1000 * HARMDIM.ms
		
		Dim Vuv As Single
		Dim Vvw As Single
		Dim MVuv() As Single
		Dim MVvw() As Single
		Dim MVuw() As Single
		
		' Each M array keeps one entry per ring slot. The current arrays add the channel pair
		' index, and MPW and MQ also add the three terms per pair, matching Iu and PW above.
		ReDim MVuv(Cp - 1)
		ReDim MVvw(Cp - 1)
		ReDim MVuw(Cp - 1)
		
		Dim MVMonita() As Single
		
		Dim MIu(,) As Single ' // 2次元生成
		Dim MIv(,) As Single ' // 2次元生成
		Dim MIw(,) As Single ' // 2次元生成
		
		Dim MPW(,,) As Single
		Dim MQ(,,) As Single
		
		Dim MQtv() As Single
		
		ReDim MIu(Cp - 1, HARMDIM.Yuko \ 2 - 2)
		ReDim MIv(Cp - 1, HARMDIM.Yuko \ 2 - 2)
		ReDim MIw(Cp - 1, HARMDIM.Yuko \ 2 - 2)
		ReDim MPW(Cp - 1, HARMDIM.Yuko \ 2 - 2, 2) ' 3次元配列の宣言
		ReDim MQ(Cp - 1, HARMDIM.Yuko \ 2 - 2, 2) ' 3次元配列の宣言
		
		ReDim MVMonita(Cp - 1)
		ReDim MQtv(Cp - 1)
		
		
		' Dim has zeroed every sum and array, so this loop builds the first window from samples 0
		' to Lab1OutN - 1.
		For ss = 0 To CDbl(Lab1OutN.Text) - 1
			Cn = ss
			' Each sum goes to the DataPrs parameter of the same name: Iu holds the squared sums of
			' the first current, Iw those of the second and Iv those of their sum. QScale is passed
			' as Qts.
			DataPrs(Cn, Vuv, Vvw, Vuw, VMonita, Iu, Iw, Iv, PW, Q, Qtv, QScale)
		Next ss
		' Slot 0 holds the first full window before sliding begins.
		AA = 0
		MVuv(AA) = Vuv
		MVvw(AA) = Vvw
		MVuw(AA) = Vuw
		MVMonita(AA) = VMonita
		MQtv(AA) = Qtv
		For yy = 0 To HARMDIM.Yuko \ 2 - 2
			
			MIu(AA, yy) = Iu(yy)
			MIv(AA, yy) = Iv(yy)
			MIw(AA, yy) = Iw(yy)
			
			For ss = 0 To 2
				MPW(AA, yy, ss) = PW(yy, ss)
				MQ(AA, yy, ss) = Q(yy, ss)
			Next ss
		Next yy
		
		
		' AveCunt counts FileOut calls in this run.
		AveCunt = 0
		' Example: LabASn = 100, Lab1OutN = 10 and Cp = 5 run NN from 0 to 84. Each step adds
		' sample NN + 10 and removes sample NN, so afterwards the sums cover samples NN + 1 to NN
		' + 10, and the last sample added is 94.
		For NN = 0 To CDbl(LabASn.Text) - CDbl(Lab1OutN.Text) - Cp - 1 '1番に計算されてるから引く ###################
			DataPrs(NN + CDbl(Lab1OutN.Text), Vuv, Vvw, Vuw, VMonita, Iu, Iw, Iv, PW, Q, Qtv, QScale)
			DataMainas(NN, Vuv, Vvw, Vuw, VMonita, Iu, Iw, Iv, PW, Q, Qtv, QScale)
			' The ring index wraps, so slot AA is the newest snapshot and the previous Cp - 1 stay
			' behind it. With Cp = 3, AA runs 1, 2, 0, 1 and so on.
			AA = ((AA + 1) Mod Cp)
			MVuv(AA) = Vuv
			MVvw(AA) = Vvw
			MVuw(AA) = Vuw
			MVMonita(AA) = VMonita
			MQtv(AA) = Qtv
			For yy = 0 To HARMDIM.Yuko \ 2 - 2
				
				MIu(AA, yy) = Iu(yy)
				MIv(AA, yy) = Iv(yy)
				MIw(AA, yy) = Iw(yy)
				
				For ss = 0 To 2
					MPW(AA, yy, ss) = PW(yy, ss)
					MQ(AA, yy, ss) = Q(yy, ss)
				Next ss
			Next yy
			
			' FileOut receives the whole ring together with Cp. With Lab1OutN = 10 and Cp = 5, the
			' condition holds at NN = 6, 16 and 26, giving block index 0, 1 and 2.
			If ((NN - Cp) - 1) Mod CDbl(Lab1OutN.Text) = 0 Then
				FileOut(((NN - Cp) - 1) \ CDbl(Lab1OutN.Text), Cp, MVuv, MVvw, MVuw, MVMonita, MIu, MIw, MIv, MPW, MQ, MQtv, QScale)
				AveCunt = AveCunt + 1
			End If
		Next NN
		
	End Sub
	
	''' <summary>
	''' Adds sample Cn to every running sum passed in. The Object parameters make each update
	''' late-bound, and the caller's Single variables take the results when the call returns.
	''' Voltages come from channels 0 and 1, and current pair CAL comes from channels 2 * CAL + 2
	''' and 2 * CAL + 3, each scaled by its chl factor.
	''' </summary>
	Sub DataPrs(ByRef Cn As Object, ByRef Vuv As Object, ByRef Vvw As Object, ByRef Vuw As Object, ByRef VMonita As Object, ByRef Iu() As Single, ByRef Iw() As Single, ByRef Iv() As Single, ByRef PW(,) As Single, ByRef Q(,) As Single, ByRef Qtv As Object, ByRef Qts As Object)
		
		Dim V0u As Single
		Dim VMon As Single
		Dim Vus As Single
		Dim Vvs As Single
		
		' With a and b as the scaled channel 0 and 1 values, V0u = -(a + b) / 3, Vus = (2a - b) /
		' 3 and Vvs = (2b - a) / 3, so the three sum to zero. For example, a = 3 and b = 0 give
		' Vus = 2, V0u = -1 and Vvs = -1.
		V0u = ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1)) / -3)
		Vus = (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) + V0u)
		Vvs = (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) + V0u)
		
		
		' The checked option sums the squares of a, b and a - b. Otherwise the three derived
		' values above are squared.
		If Option3(0).Checked Then
			Vuv = Vuv + ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0)) ^ 2)
			Vvw = Vvw + ((HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1)) ^ 2)
			Vuw = Vuw + ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) ^ 2)
			
		Else '相電圧
			Vuv = Vuv + Vus ^ 2
			Vvw = Vvw + V0u ^ 2
			Vuw = Vuw + Vvs ^ 2
			
		End If
		
		' VMon is the RMS of a, b and a - b, divided by V_Div and multiplied by Text7(0). For a =
		' 3 and b = 0 it is sqrt((9 + 0 + 9) / 3) = sqrt(6) before scaling.
		VMon = System.Math.Sqrt((((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0)) ^ 2 + (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1)) ^ 2) + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) ^ 2) / 3) / CDbl(V_Div.Text) * CDbl(Text7(0).Text)
		
		Dim Ielc As Single
		Dim IelR As Single
		Dim IelS As Single
		Dim Sign As Short
		
		Dim CAL As Short
		
		
		For CAL = 0 To HARMDIM.Yuko \ 2 - 2
			' A CheckState of 1 inverts both currents of this pair before any transform.
			If Check7(CAL).CheckState = 1 Then
				Sign = -1
			Else
				Sign = 1
			End If
			
			IelR = HARMDIM.Dt(Cn, CAL * 2 + 2) * HARMDIM.chl(CAL * 2 + 2) * Sign
			IelS = HARMDIM.Dt(Cn, CAL * 2 + 3) * HARMDIM.chl(CAL * 2 + 3) * Sign
			
			Ielc = IelR + IelS
			' Check9 wins when both boxes are checked, and both transforms use the sum taken
			' before them. With Check9, R = sqrt 3 and S = 0 become IelR = 1, IelS = 1 and Ielc =
			' 2. Check8 gives IelR = (2R + S) / sqrt 3 and IelS = (S - R) / sqrt 3.
			If Check9(CAL).CheckState = 1 Then
				IelR = (IelR - IelS) / System.Math.Sqrt(3)
				IelS = (IelS + Ielc) / System.Math.Sqrt(3)
				Ielc = IelR + IelS
			ElseIf Check8(CAL).CheckState = 1 Then
				IelS = (IelS - IelR) / System.Math.Sqrt(3)
				IelR = (IelR + Ielc) / System.Math.Sqrt(3)
				Ielc = IelR + IelS
			End If
			
			Iu(CAL) = Iu(CAL) + IelR ^ 2
			Iw(CAL) = Iw(CAL) + IelS ^ 2
			Iv(CAL) = Iv(CAL) + Ielc ^ 2
			
			' PW always pairs the derived phase voltages with the currents, so unlike the voltage
			' sums it does not follow the Option3 choice.
			PW(CAL, 0) = PW(CAL, 0) + Vus * IelR
			PW(CAL, 1) = PW(CAL, 1) + V0u * -Ielc
			PW(CAL, 2) = PW(CAL, 2) + Vvs * IelS
			
			'2=VW 0=UW 1=UV
			Q(CAL, 2) = Q(CAL, 2) + HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelS
			' Each reactive term crosses a voltage with another phase's current: a with IelS, b
			' with -IelR, and a - b with Ielc.
			Q(CAL, 0) = Q(CAL, 0) + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * -IelR
			Q(CAL, 1) = Q(CAL, 1) + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) * Ielc
			
			' Text8 holds a 1-based channel number, so this branch runs for at most one CAL per
			' call and changes the local VMon only once. It divides by VMon, so zero voltage on
			' both channels gives a non-finite result.
			If ((Check12(0).CheckState = 1) And (VB.Val(Text8(0).Text) - 1 = CAL)) Then
				
				' 10秒VIP推移グラフ演算
				VMon = VMon + ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelR + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * IelS) * VB.Val(Text9(0).Text) / VMon * 1000 / (CDbl(V_Div.Text) ^ 2) * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text) / 0.2 / 1000) + (((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelS + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * -IelR + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) * Ielc) * VB.Val(Text9(1).Text) / VMon * 1000 / (CDbl(V_Div.Text) ^ 2) * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text)) * Qts)
				' VMonita adds the square of this per-sample trend value, not of the voltage
				' alone. It is updated only while Check12(0) is set with a matching channel
				' number, and otherwise stays as the caller passed it.
				VMonita = VMonita + VMon ^ 2
				
			End If
			
			If ((Check12(1).CheckState = 1) And (VB.Val(Text8(1).Text) - 1 = CAL)) Then
				
				' Qtv sums the active term times -Text9(3), minus the reactive term times Qts,
				' both scaled by Text7(0) and Text7(1 + CAL) over V_Div squared. It is not
				' squared, so its sign is kept.
				Qtv = Qtv + ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelR + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * IelS) * -VB.Val(Text9(3).Text) / (CDbl(V_Div.Text)) ^ 2 * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text) / (0.2) / 1000) - ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelS + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * -IelR + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) * Ielc) / (CDbl(V_Div.Text)) ^ 2 * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text)) * Qts
				
			End If
			
		Next CAL
		
	End Sub
	
	
	''' <summary>
	''' Removes sample Cn from the same sums. Each term must stay the exact negative of the one in
	''' DataPrs, or the sliding totals stop matching the window. The trend line keeps the same VMon
	''' formula because only its square is subtracted.
	''' </summary>
	Sub DataMainas(ByRef Cn As Object, ByRef Vuv As Object, ByRef Vvw As Object, ByRef Vuw As Object, ByRef VMonita As Object, ByRef Iu() As Single, ByRef Iw() As Single, ByRef Iv() As Single, ByRef PW(,) As Single, ByRef Q(,) As Single, ByRef Qtv As Object, ByRef Qts As Object)
		
		Dim V0u As Single
		Dim VMon As Single
		Dim Vus As Single
		Dim Vvs As Single
		
		
		V0u = ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1)) / -3)
		Vus = (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) + V0u)
		Vvs = (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) + V0u)
		
		
		If Option3(0).Checked Then
			Vuv = Vuv - ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0)) ^ 2)
			Vvw = Vvw - ((HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1)) ^ 2)
			Vuw = Vuw - ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) ^ 2)
			
		Else
			Vuv = Vuv - Vus ^ 2
			Vvw = Vvw - V0u ^ 2
			Vuw = Vuw - Vvs ^ 2
			
		End If
		
		' VMon is recomputed from the removed sample, so the square subtracted below equals the
		' one DataPrs added for that sample.
		VMon = System.Math.Sqrt((((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0)) ^ 2 + (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1)) ^ 2) + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) ^ 2) / 3) / CDbl(V_Div.Text) * CDbl(Text7(0).Text)
		
		Dim Ielc As Single
		Dim IelR As Single
		Dim IelS As Single
		Dim Sign As Short
		Dim CAL As Short
		
		
		For CAL = 0 To HARMDIM.Yuko \ 2 - 2
			If Check7(CAL).CheckState = 1 Then
				Sign = -1
			Else
				Sign = 1
			End If
			
			IelR = HARMDIM.Dt(Cn, CAL * 2 + 2) * HARMDIM.chl(CAL * 2 + 2) * Sign
			IelS = HARMDIM.Dt(Cn, CAL * 2 + 3) * HARMDIM.chl(CAL * 2 + 3) * Sign
			
			Ielc = IelR + IelS
			If Check9(CAL).CheckState = 1 Then
				
				IelR = (IelR - IelS) / System.Math.Sqrt(3)
				IelS = (IelS + Ielc) / System.Math.Sqrt(3)
				Ielc = IelR + IelS
			ElseIf Check8(CAL).CheckState = 1 Then
				IelS = (IelS - IelR) / System.Math.Sqrt(3)
				IelR = (IelR + Ielc) / System.Math.Sqrt(3)
				Ielc = IelR + IelS
			End If
			
			Iu(CAL) = Iu(CAL) - IelR ^ 2
			Iw(CAL) = Iw(CAL) - IelS ^ 2
			Iv(CAL) = Iv(CAL) - Ielc ^ 2
			
			PW(CAL, 0) = PW(CAL, 0) - Vus * IelR
			PW(CAL, 1) = PW(CAL, 1) - V0u * -Ielc
			PW(CAL, 2) = PW(CAL, 2) - Vvs * IelS
			
			
			'2=VW 0=UW 1=UV
			
			
			Q(CAL, 2) = Q(CAL, 2) - HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelS
			Q(CAL, 0) = Q(CAL, 0) - HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * -IelR
			Q(CAL, 1) = Q(CAL, 1) - (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) * Ielc
			
			If ((Check12(0).CheckState = 1) And (VB.Val(Text8(0).Text) - 1 = CAL)) Then
				
				' 10秒VIP推移グラフ演算
				VMon = VMon + ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelR + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * IelS) * VB.Val(Text9(0).Text) / VMon * 1000 / (CDbl(V_Div.Text) ^ 2) * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text) / 0.2 / 1000) + (((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelS + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * -IelR + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) * Ielc) * VB.Val(Text9(1).Text) / VMon * 1000 / (CDbl(V_Div.Text) ^ 2) * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text)) * Qts)
				VMonita = VMonita - VMon ^ 2
				
			End If
			
			If ((Check12(1).CheckState = 1) And (VB.Val(Text8(1).Text) - 1 = CAL)) Then
				
				Qtv = Qtv - ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelR + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * IelS) * -VB.Val(Text9(3).Text) / (CDbl(V_Div.Text)) ^ 2 * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text) / (0.2) / 1000) + ((HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) * IelS + HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1) * -IelR + (HARMDIM.Dt(Cn, 0) * HARMDIM.chl(0) - (HARMDIM.Dt(Cn, 1) * HARMDIM.chl(1))) * Ielc) / (CDbl(V_Div.Text)) ^ 2 * CDbl(Text7(0).Text) * CDbl(Text7(1 + CAL).Text)) * Qts
			End If
		Next CAL
	End Sub
End Class
