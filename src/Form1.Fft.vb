' Turns sampled channel data held in HARMDIM into spectra, written as CSV rows to file number 2;
' that file must already be open, and each analysis routine closes it at the end. Both routines
' pick a power-of-two block length from LabASn and build a bit-reversal table and twiddle tables.
' They then repeatedly load a channel into FFTr/FFTi in bit-reversed order, call HARMDIM.FFT, and
' fold bins Kk and BnkNum−Kk into one amplitude per bin. VIPQFFT処理 first derives per-sample
' voltage RMS, current RMS, P and Q series into PQVI and transforms those as well, while ChFFT処理
' transforms every raw channel and adds a phase.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

	'外部制御 VIPQ解析
	Public Sub VIPQFFT処理()
		
		Dim j As Integer, k As Double
		Dim TwoPi As Single
		Dim D1, D2, D10 As Single
		Dim P, Q As Single
		Dim C As Short
		Dim Bit As Short
		
		Dim Mj, Mk As Integer
		Dim Ml As Short
		Dim GyouSu As Short
		Dim Kk As Integer
		Dim BnkNum As Integer
		Dim Sign As Short
		Dim QScale As Single

        ' Finds the largest Kk with 2^Kk not above LabASn; e.g. 5000 gives Kk=12 (4096 ≤ 5000 <
        ' 8192), and any value below 2 gives 0.
        Kk = 0
        Do
            Kk = Kk + 1
            If CDbl(LabASn.Text) < 2 ^ Kk Then
                Kk = Kk - 1
                Exit Do
            End If
        Loop

        ' The block is capped at 2^16 = 65536 samples.
        If Kk > 16 Then
            GyouSu = 16
        Else
            GyouSu = Kk
        End If

        BnkNum = 2 ^ GyouSu

        ' Current group Ml reads channels 2+2Ml and 3+2Ml; Mj is the last group index.
        Mj = (HARMDIM.ChN - 2) \ 2
        ReDim HARMDIM.PQVI(Mj, 3, BnkNum)

		' Option4(1) flips the sign of every Q value through QScale.
		If Option4(1).Checked = True Then
			QScale = -5 * Math.Sqrt(3) / 3 / 1000
		Else
			QScale = 5 * Math.Sqrt(3) / 3 / 1000
		End If
		
		
		' Runs to BnkNum inclusive, so PQVI's last slot is filled too.
		For Kk = 0 To BnkNum
            ' Per-sample voltage RMS from channel 0, channel 1 and their difference as the third
            ' value, scaled by V_Div and Text7(0); only group 0 holds it.
            HARMDIM.PQVI(0, 0, Kk) = CSng(Math.Sqrt(((HARMDIM.Dt(Kk, 0) * HARMDIM.chl(0)) ^ 2 +
                                              (HARMDIM.Dt(Kk, 1) * HARMDIM.chl(1)) ^ 2 +
                                              (HARMDIM.Dt(Kk, 0) * HARMDIM.chl(0) - HARMDIM.Dt(Kk, 1) * HARMDIM.chl(1)) ^ 2) / 3) / CDbl(V_Div.Text) * CDbl(Text7(0).Text))
			
			For Ml = 0 To Mj
				' Check7 inverts both currents of the group before any derived value uses them.
				If Check7(Ml).CheckState = CheckState.Checked Then
					Sign = -1
				Else
					Sign = 1
                End If

                D10 = HARMDIM.Dt(Kk, Ml * 2 + 2) * HARMDIM.chl(Ml * 2 + 2) * Sign
                D2 = HARMDIM.Dt(Kk, Ml * 2 + 3) * HARMDIM.chl(Ml * 2 + 3) * Sign
                ' D1 is the third current, taken as the sum of the two measured ones.
                D1 = D10 + D2
				
				' Check8 and Check9 replace the currents with scaled pairwise differences in
				' opposite order; each right side uses values from before its own line, so the
				' assignment order matters, and D1 is rebuilt as the new sum.
				If Check8(Ml).CheckState = CheckState.Checked Then
					D10 = (D10 - D2) / Math.Sqrt(3)
					D2 = (D2 - D1) / Math.Sqrt(3)
					D1 = D10 + D2
				ElseIf Check9(Ml).CheckState = CheckState.Checked Then
					D2 = (D2 - D10) / Math.Sqrt(3)
					D10 = (D10 - D1) / Math.Sqrt(3)
					D1 = D10 + D2
                End If
                ' Divided by V_Div squared because one voltage sample and one current sample enter
                ' each product.
                HARMDIM.PQVI(Ml, 2, Kk) = (HARMDIM.Dt(Kk, 0) * HARMDIM.chl(0) * D10 + HARMDIM.Dt(Kk, 1) * HARMDIM.chl(1) * D2) / CDbl(V_Div.Text) ^ 2 * CDbl(Text7(0).Text) * CDbl(Text7(1 + Ml).Text) / 0.2 / 1000.0# 'Ｐ
				
                HARMDIM.PQVI(Ml, 3, Kk) = (HARMDIM.Dt(Kk, 0) * HARMDIM.chl(0) * D2 + HARMDIM.Dt(Kk, 1) * HARMDIM.chl(1) * -D10 + (HARMDIM.Dt(Kk, 0) * HARMDIM.chl(0) - HARMDIM.Dt(Kk, 1) * HARMDIM.chl(1)) * D1) / CDbl(V_Div.Text) ^ 2 * CDbl(Text7(0).Text) * CDbl(Text7(1 + Ml).Text) * QScale  'Ｑ
                ' Current RMS built like the voltage RMS, but from D10, D2 and D1 after any sign
                ' or Check8/Check9 change.
                HARMDIM.PQVI(Ml, 1, Kk) = Math.Sqrt((D10 ^ 2 + D2 ^ 2 + D1 ^ 2) / 3) / CDbl(V_Div.Text) * CDbl(Text7(1 + Ml).Text) / 0.2 'Ｉ
            Next
        Next Kk

        ' ReDim also zeroes Br, which the bit-reversal loop needs because it accumulates into each
        ' entry.
        ReDim HARMDIM.Br(BnkNum)
        ReDim HARMDIM.Wr(BnkNum / 2)
        ReDim HARMDIM.Wi(BnkNum / 2)
        ReDim HARMDIM.FFTi(BnkNum)
        ReDim HARMDIM.FFTr(BnkNum)
        ReDim HARMDIM.OutDT2(4 * (Mj + 2), BnkNum / 2)

        TwoPi = 2 * Pi

        ' Br(Kk) is Kk with its GyouSu bits reversed; for GyouSu=3, Kk=6 (110) gives 3 (011).
        For Kk = 0 To BnkNum - 1
            Mk = BnkNum \ 2
            j = Kk
            For Bit = 1 To GyouSu
                HARMDIM.Br(Kk) = HARMDIM.Br(Kk) + (j Mod 2) * Mk
                j = j \ 2
                Mk = Mk \ 2
            Next Bit
        Next Kk

        ' Twiddle factors e^(−i·2π·Kk/BnkNum) for half the block, filled before any FFT call.
        For Kk = 0 To BnkNum / 2
            k = -TwoPi / BnkNum * Kk
            HARMDIM.Wr(Kk) = Math.Cos(k)
            HARMDIM.Wi(Kk) = Math.Sin(k)
        Next Kk

        ' Each voltage channel is loaded in bit-reversed order with a zero imaginary part and
        ' divided by BnkNum and by 3, so the three spectra summed into OutDT2(0) give their mean.
        For j = 0 To 1 
				For Kk = 0 To BnkNum - 1
                HARMDIM.FFTi(Kk) = 0
                HARMDIM.FFTr(Kk) = HARMDIM.Dt(HARMDIM.Br(Kk), j) * HARMDIM.chl(j) / CDbl(V_Div.Text) * CDbl(Text7(0).Text) / BnkNum / 3
            Next
            HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)

            For Kk = 0 To BnkNum / 2
                ' For real input, bin BnkNum−Kk is the conjugate of bin Kk, so adding the real
                ' parts and subtracting the imaginary parts gives twice the bin, i.e. the
                ' one-sided amplitude; /√2 turns it into RMS.
                P = (HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)) / Math.Sqrt(2)
                Q = (HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)) / Math.Sqrt(2)
                HARMDIM.OutDT2(0, Kk) = HARMDIM.OutDT2(0, Kk) + Math.Sqrt(Q ^ 2 + P ^ 2)
            Next
        Next j

        ' The third voltage, channel 0 minus channel 1, completes the three-value mean.
        For Kk = 0 To BnkNum - 1
            HARMDIM.FFTi(Kk) = 0
            HARMDIM.FFTr(Kk) = (HARMDIM.Dt(HARMDIM.Br(Kk), 0) * HARMDIM.chl(0) - HARMDIM.Dt(HARMDIM.Br(Kk), 1) * HARMDIM.chl(1)) / CDbl(V_Div.Text) * CDbl(Text7(0).Text) / BnkNum / 3
        Next
		HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)
		
		For Kk = 0 To BnkNum / 2
            P = (HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)) / Math.Sqrt(2)
            Q = (HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)) / Math.Sqrt(2)
            HARMDIM.OutDT2(0, Kk) = HARMDIM.OutDT2(0, Kk) + Math.Sqrt(Q ^ 2 + P ^ 2)
        Next
		
		' The voltage RMS series is transformed as an amplitude only, with no /√2 and no /3.
		For Kk = 0 To BnkNum - 1
            HARMDIM.FFTi(Kk) = 0
            HARMDIM.FFTr(Kk) = HARMDIM.PQVI(0, 0, HARMDIM.Br(Kk)) / BnkNum
        Next
		HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)
		
		For Kk = 0 To BnkNum / 2
            P = HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)
            Q = HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)
            HARMDIM.OutDT2(1, Kk) = Math.Sqrt(Q ^ 2 + P ^ 2)
        Next
		

		' Per group, OutDT2(2+4Ml) gets the mean current RMS spectrum from the raw channels,
		' without the Check7–Check9 changes, and OutDT2(3..5+4Ml) get the spectra of the I, P and
		' Q series.
		For Ml = 0 To Mj
			For j = 0 To 1
				For Kk = 0 To BnkNum - 1 
                    HARMDIM.FFTi(Kk) = 0
                    HARMDIM.FFTr(Kk) = HARMDIM.Dt(HARMDIM.Br(Kk), j + 2 + Ml * 2) * HARMDIM.chl(j + 2 + Ml * 2) / CDbl(V_Div.Text) * CDbl(Text7(1 + Ml).Text) / BnkNum / 3 / 0.2
                Next
				HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)
				
                For Kk = 0 To BnkNum / 2
                    P = (HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)) / Math.Sqrt(2)
                    Q = (HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)) / Math.Sqrt(2)
                    HARMDIM.OutDT2(2 + Ml * 4, Kk) = HARMDIM.OutDT2(2 + Ml * 4, Kk) + Math.Sqrt(Q ^ 2 + P ^ 2)
                Next
            Next j

            For Kk = 0 To BnkNum - 1
                HARMDIM.FFTi(Kk) = 0
                HARMDIM.FFTr(Kk) = (HARMDIM.Dt(HARMDIM.Br(Kk), 2 + Ml * 2) * HARMDIM.chl(2 + Ml * 2) + HARMDIM.Dt(HARMDIM.Br(Kk), 3 + Ml * 2) * HARMDIM.chl(3 + Ml * 2)) / CDbl(V_Div.Text) * CDbl(Text7(1 + Ml).Text) / BnkNum / 3 / 0.2
            Next
			HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)
			
			For Kk = 0 To BnkNum / 2
                P = (HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)) / Math.Sqrt(2)
                Q = (HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)) / Math.Sqrt(2)
                HARMDIM.OutDT2(2 + Ml * 4, Kk) = HARMDIM.OutDT2(2 + Ml * 4, Kk) + Math.Sqrt(Q ^ 2 + P ^ 2)
            Next
			
            For C = 0 To 2
				For Kk = 0 To BnkNum - 1 
                    HARMDIM.FFTi(Kk) = 0
                    ' C=0, 1, 2 picks PQVI slots 1 (I), 2 (P) and 3 (Q).
                    HARMDIM.FFTr(Kk) = HARMDIM.PQVI(Ml, C + 1, HARMDIM.Br(Kk)) / BnkNum
                Next
				HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)

                For Kk = 0 To BnkNum / 2
                    P = HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)
                    Q = HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)
                    HARMDIM.OutDT2(C + 3 + Ml * 4, Kk) = Math.Sqrt(Q ^ 2 + P ^ 2)
                Next
            Next C
        Next Ml

        Print(2, "Hz,V,3VRms,I1,3IRms,P1,Q1")

        If Mj > 0 Then
            For Ml = 1 To Mj
                Print(2, ",I" & Ml + 1 & ",3IRms" & Ml + 1 & ",P" & Ml + 1 & ",Q" & Ml + 1)
            Next
        End If
        PrintLine(2, "")
		
		For Kk = 0 To BnkNum / 2
            ' Bin frequency is Kk × Label21/BnkNum; e.g. 10000 and 4096 put bin 1 at about 2.44.
            Print(2, CDbl(Label21.Text) / BnkNum * Kk & ",")
			
			
            Print(2, HARMDIM.OutDT2(0, Kk) & "," & HARMDIM.OutDT2(1, Kk))
			
            For Ml = 0 To Mj
                For C = 0 To 3
                    Print(2, "," & HARMDIM.OutDT2(C + 2 + Ml * 4, Kk))
                Next
            Next
            PrintLine(2, "")
        Next

        FileClose(2)
		
		
	End Sub
	
	'外部制御 チャンネルFFT解析
	Public Sub ChFFT処理()

		
		Dim i As Short
		Dim j As Integer, k As Double
		Dim TwoPi As Single
		Dim P, Q  As Single
		Dim Bit As Short


        Dim Vgain(15) As Single

		' Val turns empty or non-numeric text into 0, which zeroes that channel's amplitude
		' column.
		For k = 0 To 15 
			Vgain(k) = Val(Text3(k).Text)
        Next

        Dim Mj, Mk As Integer
        Dim Ml As Short
        Dim GyouSu As Short
        Dim Kk As Integer
        Dim BnkNum As Integer


        Kk = 0
        Do
            Kk = Kk + 1
            If CDbl(LabASn.Text) < 2 ^ Kk Then
                Kk = Kk - 1
                Exit Do
            End If
        Loop
        If Kk > 16 Then
            GyouSu = 16
        Else
            GyouSu = Kk
        End If

        BnkNum = 2 ^ GyouSu

        Mj = (HARMDIM.ChN - 2) \ 2

        ReDim HARMDIM.Br(BnkNum)
        ReDim HARMDIM.Wr(BnkNum / 2)
        ReDim HARMDIM.Wi(BnkNum / 2)
        ReDim HARMDIM.FFTi(BnkNum)
        ReDim HARMDIM.FFTr(BnkNum)
        ReDim HARMDIM.OutDT2(HARMDIM.ChN * 2 + 1, BnkNum / 2)
		
		TwoPi = 2 * Pi
		
		
        For Kk = 0 To BnkNum - 1
            Mk = BnkNum \ 2
            j = Kk
            For Bit = 1 To GyouSu
                HARMDIM.Br(Kk) = HARMDIM.Br(Kk) + (j Mod 2) * Mk
                j = j \ 2
                Mk = Mk \ 2
            Next Bit
        Next Kk
		
        For Kk = 0 To BnkNum / 2
            k = -TwoPi / BnkNum * Kk
            HARMDIM.Wr(Kk) = Math.Cos(k)
            HARMDIM.Wi(Kk) = Math.Sin(k)
        Next Kk
		
        ' Covers channels 0 through ChN inclusive; the amplitude goes to row 2·Ml and the phase to
        ' 2·Ml+1.
        For Ml = 0 To HARMDIM.ChN
            For Kk = 0 To BnkNum - 1 
                HARMDIM.FFTi(Kk) = 0
                HARMDIM.FFTr(Kk) = HARMDIM.Dt(HARMDIM.Br(Kk), Ml) * HARMDIM.chl(Ml) / CDbl(V_Div.Text) / BnkNum
            Next
			HARMDIM.FFT(BnkNum, GyouSu, HARMDIM.FFTi, HARMDIM.FFTr)
			
            For Kk = 0 To BnkNum / 2
                P = HARMDIM.FFTr(Kk) + HARMDIM.FFTr(BnkNum - Kk)
                Q = HARMDIM.FFTi(BnkNum - Kk) - HARMDIM.FFTi(Kk)
                HARMDIM.OutDT2(Ml * 2, Kk) = Math.Sqrt(Q ^ 2 + P ^ 2)
                ' In VB, True is −1, so Q<0 adds about 180° to the arctangent, and the tiny addend
                ' avoids division by zero at Q=0; e.g. P=1, Q=−1 gives −45°+180° = 135°, and Int
                ' floors the result to whole degrees.
                HARMDIM.OutDT2(Ml * 2 + 1, Kk) = Int((Math.Atan(P / (Q + 0.00000000000000000001)) - ((Q < 0) * 3.14159)) * 180 / 3.14159)
            Next
        Next Ml
		

        Print(2, "Hz")
        For i = 0 To HARMDIM.ChN
            Print(2, ",ch" & i + 1 & ",θ" & i + 1)
        Next i

        PrintLine(2, "")
        For Kk = 0 To BnkNum / 2
            Print(2, (CDbl(Label21.Text)) / BnkNum * Kk)
            For Ml = 0 To HARMDIM.ChN
                ' Vgain scales the amplitude only, not the phase.
                Print(2, "," & HARMDIM.OutDT2(Ml * 2, Kk) * Vgain(Ml) & "," & HARMDIM.OutDT2(Ml * 2 + 1, Kk))
            Next
            PrintLine(2, "")
        Next
		
		FileClose(2)
		
		
	End Sub
	Private Sub Text4_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.Leave
		' Values below 1, including empty or non-numeric text, force a step of 1 and rewrite the
		' box.
		If Val(Text4.Text) < 1 Then
            HARMDIM.CSVStep = 1
            Text4.Text = "1"
        Else
            HARMDIM.CSVStep = Val(Text4.Text)
        End If
        ' The row count is Int((end − start + 1)/step); e.g. 0 to 99 with step 3 gives Int(33.3) =
        ' 33.
        Label24.Text = CStr(Int((Val(Text2(1).Text) - Val(Text2(0).Text) + 1) / HARMDIM.CSVStep))
	End Sub
End Class
