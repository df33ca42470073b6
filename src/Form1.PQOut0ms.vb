' Splits the sampled channels in Dt into consecutive blocks of Lab1OutN.Text samples and, for each
' block, writes one comma-separated row to file number 2 unless Check10 is checked. Each row
' starts with a time value and a voltage RMS. Depending on which check boxes are set, it then adds
' components at VF and at five times VF (from sine/cosine tables built once at the start), current
' RMS, P and Q for each channel pair from index 2 upward, per-phase values, two selectable
' combined values, logic-channel bits and a frequency estimated from zero crossings. Accumulators
' are summed sample by sample, turned into outputs and zeroed at the end of each block, so each
' row stands for its own block; only the zero-crossing positions carry over between blocks. When
' AllSelFlg is 1, the *AMm arrays gather a running sum, maximum and minimum of each output across
' blocks, and AveCunt receives the block count at the end.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
    Public Sub PQOut0ms()
        ' Any statement that raises an error, such as a non-numeric text field or an index past
        ' the end of Dt, is skipped and the next statement runs, so the value it would have set
        ' keeps its earlier content.
        On Error Resume Next

        ' Lab1OutN.Text is the block length N and is converted implicitly under Option Strict Off.
        ' Row 0 of Sn and Cs holds the table at VF, row 1 the table at five times VF.
        ReDim Sn(1, Lab1OutN.Text)
        ReDim Cs(1, Lab1OutN.Text)
        Dim VC3 As Integer
        Dim VcN3 As Integer
        ' Each per-pair array runs j from 0 to HARMDIM.Yuko \ 2 - 2, one slot per current pair;
        ' with Yuko = 6 that is j = 0 and 1, covering channels 2-3 and 4-5.
        Dim TmpSin2(2, HARMDIM.Yuko \ 2 - 2) As Single
        Dim TmpCos2(2, HARMDIM.Yuko \ 2 - 2) As Single
        Dim TmpSin(2), TmpCos(2) As Single
        Dim SumH(2), SumMm(2) As Single
        Dim dxm, dxp, dxq As Single
        Dim HrmI(2, HARMDIM.Yuko \ 2 - 2) As Single
        Dim HrmP(HARMDIM.Yuko \ 2 - 2, 2) As Single
        Dim HrmQ(HARMDIM.Yuko \ 2 - 2, 2)
        Dim tmpV, tmpI, tmpX, tmpY, QScale, tmpZ As Single
        Dim SVcSin(2), SVcCos(2) As Single
        Dim SVt(,), SVt2(,), ZrCrs(,) As Single
        Dim SwtUm() As Single
        Dim tmp, dtMax, dtIdx, dt0, dt1, dtSum As Single
        Dim sgnI As Short
        Dim Sum1, VMon, Sum2, OutVal, QVal As Single
        Dim ANum, j, lgc, aveNum, VcN, PhNum, CosC As Short
        Dim SmoothArm() As Single

        If HARMDIM.Yuko > 3 Then ReDim SmoothArm(HARMDIM.Yuko \ 2 - 2)
        ReDim SVt(2, HARMDIM.Yuko \ 2 - 2)
        ReDim SVt2(2, HARMDIM.Yuko \ 2 - 2)
        ReDim ZrCrs(1, 5)
        ReDim SwtUm(5)

        ' The sum in tmpV adds three squared line values per sample, so dividing by 3 gives their
        ' mean square; with a single channel the divisor stays 1.
        If HARMDIM.Yuko = 1 Then aveNum = 1 Else aveNum = 3

        ' Every reactive value is multiplied by QScale, so Option4(1) flips the sign of all
        ' reactive results.
        If (Option4(1).Checked = True) Then
            ' 5·√3/3/1000 is about 0.002887.
            QScale = -5 * Math.Sqrt(3) / 3 / 1000
        Else
            QScale = 5 * Math.Sqrt(3) / 3 / 1000
        End If

        ' FDt gets one slot per block for the frequency found at the end of that block; slots
        ' where no frequency passes the checks stay 0.
        If Check5.CheckState = 1 And Check5.Enabled = True Then ReDim FDt(Int(LabASn.Text / Lab1OutN.Text))

        If Check1.CheckState = 1 Then
            For VcN = 0 To Lab1OutN.Text - 1
                ' The angle step per sample is 2π·VF/Label21.Text; for example VF = 50 and Label21
                ' = 10000 gives 0.0314 rad, 200 samples per cycle. The table covers one block and
                ' is reused for every block, so each block is correlated from phase 0.
                Sn(0, VcN) = Math.Sin(6.28318 * VF / Label21.Text * VcN)
                Cs(0, VcN) = Math.Cos(6.28318 * VF / Label21.Text * VcN)
            Next VcN
        End If
        If Check3.CheckState = 1 Then
            For VcN = 0 To Lab1OutN.Text - 1
                ' Same table at five times the frequency, used for the components read out in the
                ' Check3 branches.
                Sn(1, VcN) = Math.Sin(6.28318 * VF / Label21.Text * VcN * 5)
                Cs(1, VcN) = Math.Cos(6.28318 * VF / Label21.Text * VcN * 5)
            Next VcN
        End If

        ' Int drops a partial last block: 1050 samples with N = 100 gives 10 blocks, and the last
        ' 50 samples are never read.
        For VC3 = 0 To Int(LabASn.Text / Lab1OutN.Text) - 1
            For VcN = 0 To Lab1OutN.Text - 1
                ' Absolute sample index in Dt; VcN alone indexes the tables, which restart every
                ' block.
                VcN3 = VC3 * Lab1OutN.Text + VcN
                ' Channels 0 and 1 are scaled by chl; the third value is their difference, so
                ' three line values are formed from two measured channels.
                SumH(0) = SumH(0) + (Dt(VcN3, 0) * chl(0)) ^ 2 'V0
                SumH(1) = SumH(1) + (Dt(VcN3, 1) * chl(1)) ^ 2 'V2
                SumH(2) = SumH(2) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) ^ 2 'V5

                ' For scaled channels a and b, dxp = -(a+b)/3, dxm = (2a-b)/3 and dxq = (2b-a)/3,
                ' so the three always sum to zero; a = 3, b = 0 gives dxm = 2, dxp = -1, dxq = -1.
                ' They feed the Option3 alternative output and HrmP.
                dxp = (Dt(VcN3, 0) * chl(0) + Dt(VcN3, 1) * chl(1)) / 3 * (-1)
                dxm = Dt(VcN3, 0) * chl(0) + dxp
                dxq = Dt(VcN3, 1) * chl(1) + dxp
                SumMm(0) = SumMm(0) + dxm ^ 2 'V0
                SumMm(1) = SumMm(1) + dxp ^ 2 'V2
                SumMm(2) = SumMm(2) + dxq ^ 2 'V5

                ' VMon holds the instantaneous RMS of the three line values in output units; it is
                ' only read in the Check12(0) branch below.
                VMon = Math.Sqrt(((Dt(VcN3, 0) * chl(0)) ^ 2 + (Dt(VcN3, 1) * chl(1)) ^ 2 + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) ^ 2) / 3) / V_Div.Text * Text7(0).Text

                If Check1.CheckState = 1 Then
                    ' Correlating each line value with the VF tables over the block gives its sine
                    ' and cosine components at that frequency.
                    SVcSin(0) = SVcSin(0) + Dt(VcN3, 0) * chl(0) * Sn(0, VcN)
                    SVcCos(0) = SVcCos(0) + Dt(VcN3, 0) * chl(0) * Cs(0, VcN)
                    SVcSin(1) = SVcSin(1) + Dt(VcN3, 1) * chl(1) * Sn(0, VcN)
                    SVcCos(1) = SVcCos(1) + Dt(VcN3, 1) * chl(1) * Cs(0, VcN)

                    SVcSin(2) = SVcSin(2) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * Sn(0, VcN)
                    SVcCos(2) = SVcCos(2) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * Cs(0, VcN)

                End If
                If Check3.CheckState = 1 Then
                    TmpSin(0) = TmpSin(0) + Dt(VcN3, 0) * chl(0) * Sn(1, VcN)
                    TmpCos(0) = TmpCos(0) + Dt(VcN3, 0) * chl(0) * Cs(1, VcN)
                    TmpSin(1) = TmpSin(1) + Dt(VcN3, 1) * chl(1) * Sn(1, VcN)
                    TmpCos(1) = TmpCos(1) + Dt(VcN3, 1) * chl(1) * Cs(1, VcN)

                    TmpSin(2) = TmpSin(2) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * Sn(1, VcN)
                    TmpCos(2) = TmpCos(2) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * Cs(1, VcN)

                End If

                For j = 0 To HARMDIM.Yuko \ 2 - 2
                    ' Check7(j) flips the sign of both channels of pair j. Pair j reads channel
                    ' 2j+2 into dt1 and 2j+3 into dt0, and dtSum is their sum.
                    If Check7(j).CheckState = 1 Then sgnI = -1 Else sgnI = 1
                    dt1 = Dt(VcN3, j * 2 + 2) * chl(j * 2 + 2) * sgnI
                    dt0 = Dt(VcN3, j * 2 + 3) * chl(j * 2 + 3) * sgnI
                    dtSum = dt1 + dt0

                    ' Check9 has priority over Check8. Both mix the pair from old values only,
                    ' since dt0 is computed from the old dtSum. With dt1 = 1 and dt0 = 0, Check9
                    ' gives dt1 = dt0 = 1/√3, and Check8 gives dt1 = 2/√3 and dt0 = -1/√3.
                    If Check9(j).CheckState = 1 Then
                        dt1 = (dt1 - dt0) / Math.Sqrt(3)
                        dt0 = (dt0 + dtSum) / Math.Sqrt(3)
                        dtSum = dt1 + dt0
                    ElseIf Check8(j).CheckState = 1 Then
                        dt0 = (dt0 - dt1) / Math.Sqrt(3)
                        dt1 = (dt1 + dtSum) / Math.Sqrt(3)
                        dtSum = dt1 + dt0
                    End If
                    ' Squared sums of the three currents dt1, dtSum and dt0, in that index order,
                    ' give each current's mean square after division by N.
                    HrmI(0, j) = HrmI(0, j) + dt1 ^ 2 'Ip2
                    HrmI(2, j) = HrmI(2, j) + dt0 ^ 2 'Im2
                    HrmI(1, j) = HrmI(1, j) + dtSum ^ 2  'i2

                    ' Each product pairs one of the zero-sum voltages with a current; the dxp term
                    ' is subtracted, which equals adding dxp times -dtSum.
                    HrmP(j, 0) = HrmP(j, 0) + dxm * dt1
                    HrmP(j, 1) = HrmP(j, 1) - dxp * dtSum
                    HrmP(j, 2) = HrmP(j, 2) + dxq * dt0
                    ' The reactive sums pair each current with a line value other than its own
                    ' voltage: channel 0 with dt0, channel 1 with -dt1 and the difference with
                    ' dtSum.
                    HrmQ(j, 2) = HrmQ(j, 2) + Dt(VcN3, 0) * chl(0) * dt0
                    HrmQ(j, 0) = HrmQ(j, 0) + Dt(VcN3, 1) * chl(1) * (-dt1)
                    HrmQ(j, 1) = HrmQ(j, 1) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * dtSum
                    ' Text8(0) is a 1-based pair number, so "2" selects j = 1. VMon is rebuilt
                    ' from the sample's active and reactive products, weighted by Text9(0) and
                    ' Text9(1) and each divided by the instantaneous RMS computed above. Its
                    ' square is accumulated for the RMS printed after the block.
                    If Check12(0).CheckState = 1 And Val(Text8(0).Text) - 1 = j Then
                        VMon = VMon + (Dt(VcN3, 0) * chl(0) * dt1 + Dt(VcN3, 1) * chl(1) * dt0) * Val(Text9(0).Text) / VMon * 1000 / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text / 0.2 / 1000 _
                                             + (Dt(VcN3, 0) * chl(0) * dt0 + Dt(VcN3, 1) * chl(1) * (-dt1) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * dtSum) * Val(Text9(1).Text) / VMon * 1000 / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text * QScale
                        Sum1 = Sum1 + VMon ^ 2
                    End If
                    ' Same selection through Text8(1); here the active part is weighted by
                    ' -Text9(3) and the reactive part is subtracted without a weight. The plain
                    ' sum is averaged after the block.
                    If Check12(1).CheckState = 1 And Val(Text8(1).Text) - 1 = j Then
                        Sum2 = Sum2 + (Dt(VcN3, 0) * chl(0) * dt1 + Dt(VcN3, 1) * chl(1) * dt0) * -Val(Text9(3).Text) / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text / 0.2 / 1000 _
                        - (Dt(VcN3, 0) * chl(0) * dt0 + Dt(VcN3, 1) * chl(1) * (-dt1) + (Dt(VcN3, 0) * chl(0) - Dt(VcN3, 1) * chl(1)) * dtSum) / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text * QScale
                    End If
                    If Check1.CheckState = 1 Then
                        ' Current components at VF, per current and per pair, for the fundamental
                        ' column of each pair.
                        SVt(0, j) = SVt(0, j) + dt1 * Sn(0, VcN)
                        SVt2(0, j) = SVt2(0, j) + dt1 * Cs(0, VcN)
                        SVt(1, j) = SVt(1, j) + dt0 * Sn(0, VcN)
                        SVt2(1, j) = SVt2(1, j) + dt0 * Cs(0, VcN)
                        SVt(2, j) = SVt(2, j) + dtSum * Sn(0, VcN)
                        SVt2(2, j) = SVt2(2, j) + dtSum * Cs(0, VcN)
                    End If
                    If Check3.CheckState = 1 Then
                        ' Current components at five times VF; they are also needed for the phase
                        ' angle computed after the block.
                        TmpSin2(0, j) = TmpSin2(0, j) + dt1 * Sn(1, VcN)
                        TmpCos2(0, j) = TmpCos2(0, j) + dt1 * Cs(1, VcN)
                        TmpSin2(1, j) = TmpSin2(1, j) + dt0 * Sn(1, VcN)
                        TmpCos2(1, j) = TmpCos2(1, j) + dt0 * Cs(1, VcN)
                        TmpSin2(2, j) = TmpSin2(2, j) + dtSum * Sn(1, VcN)
                        TmpCos2(2, j) = TmpCos2(2, j) + dtSum * Cs(1, VcN)
                    End If
                Next j
                If Check5.CheckState = 1 And Check5.Enabled = True Then
                    For j = 0 To 1
                        ' Crossings are found on the raw, unscaled samples by comparing each
                        ' sample with the next one. Columns 0 and 1 hold rising and falling
                        ' crossings of channel 0, columns 2 and 3 those of channel 1, and columns
                        ' 4 and 5 those of their difference. Row 1 gets the newest position and
                        ' row 0 the one before it.
                        If Dt(VcN3, j) <= 0 And Dt(VcN3 + 1, j) > 0 Then
                            ZrCrs(0, j * 2) = ZrCrs(1, j * 2)
                            ' Linear interpolation between the two samples: Dt = -1 at index 100
                            ' and 3 at index 101 gives 100 - (-1)/4 = 100.25.
                            ZrCrs(1, j * 2) = VcN3 - Dt(VcN3, j) / (Dt(VcN3 + 1, j) - Dt(VcN3, j))
                        End If
                        If Dt(VcN3, j) >= 0 And Dt(VcN3 + 1, j) < 0 Then
                            ZrCrs(0, j * 2 + 1) = ZrCrs(1, j * 2 + 1)
                            ZrCrs(1, j * 2 + 1) = VcN3 + Dt(VcN3, j) / (Dt(VcN3, j) - Dt(VcN3 + 1, j))
                        End If
                    Next j
                    If Dt(VcN3, 0) - Dt(VcN3, 1) <= 0 And (Dt(VcN3 + 1, 0) - Dt(VcN3 + 1, 1)) > 0 Then
                        ZrCrs(0, 4) = ZrCrs(1, 4)
                        ZrCrs(1, 4) = VcN3 - (Dt(VcN3, 0) - Dt(VcN3, 1)) / ((Dt(VcN3 + 1, 0) - Dt(VcN3 + 1, 1)) - (Dt(VcN3, 0) - Dt(VcN3, 1)))
                    End If
                    If Dt(VcN3, 0) - Dt(VcN3, 1) >= 0 And (Dt(VcN3 + 1, 0) - Dt(VcN3 + 1, 1)) < 0 Then
                        ZrCrs(0, 5) = ZrCrs(1, 5)
                        ZrCrs(1, 5) = VcN3 + (Dt(VcN3, 0) - Dt(VcN3, 1)) / ((Dt(VcN3, 0) - Dt(VcN3, 1)) - (Dt(VcN3 + 1, 0) - Dt(VcN3 + 1, 1)))
                    End If
                End If
            Next VcN

            ' Mean square over the three line values and the N samples of the block, then its
            ' root.
            tmpV = Math.Sqrt((SumH(0) + SumH(1) + SumH(2)) / aveNum / Lab1OutN.Text)
            ' Counts are converted to output units by dividing by V_Div.Text and multiplying by
            ' Text7(0).Text; every voltage output below uses the same factor.
            OutVal = tmpV / V_Div.Text * Text7(0).Text
            If Check10.Checked = False Then
                ' The first column is the block index times Text1.Text / 1000; block 3 with Text1
                ' = 20 gives 0.06.
                Print(2, VC3 * Val(Text1.Text) / 1000 & ",")
                Print(2, OutVal)
            End If

            ' Slot 0 collects a running sum, slot 1 the maximum and slot 2 the minimum, and block
            ' 0 seeds all three with its value. Every *AMm array below follows the same pattern,
            ' so slot 0 is a sum over blocks, not a mean.
            If AllSelFlg = 1 Then
                If VC3 = 0 Then
                    For VcN = 0 To 2
                        VAMm(VcN) = OutVal
                    Next VcN
                Else
                    VAMm(0) = VAMm(0) + OutVal
                    If VAMm(1) < OutVal Then VAMm(1) = OutVal
                    If VAMm(2) > OutVal Then VAMm(2) = OutVal
                End If
            End If

            If Check1.Checked = True Then
                ' For a sine of amplitude A, the sine and cosine sums form a vector whose length
                ' divided by N is A/2 when the block holds whole cycles. Multiplying by √2 gives
                ' A/√2, and dividing the three-phase total by 3 averages the phases. Three phases
                ' of amplitude 1 give 0.5 each, 1.5 in total, and 1.5·√2/3 = 0.707.
                tmpZ = (Math.Sqrt((SVcSin(0) / Lab1OutN.Text) ^ 2 + (SVcCos(0) / Lab1OutN.Text) ^ 2) + Math.Sqrt((SVcSin(1) / Lab1OutN.Text) ^ 2 + (SVcCos(1) / Lab1OutN.Text) ^ 2) + Math.Sqrt((SVcSin(2) / Lab1OutN.Text) ^ 2 + (SVcCos(2) / Lab1OutN.Text) ^ 2)) * Math.Sqrt(2) / 3

                If Check10.Checked = False Then Print(2, "," & tmpZ / V_Div.Text * Text7(0).Text)

                ' Cleared here so the next block's components start from zero.
                SVcSin(0) = 0
                SVcSin(1) = 0
                SVcSin(2) = 0
                SVcCos(0) = 0
                SVcCos(1) = 0
                SVcCos(2) = 0

            End If

            For j = 0 To HARMDIM.Yuko \ 2 - 2
                ' Mean square of the three currents of pair j; the current factor is Text7(1 +
                ' j).Text / V_Div.Text / 0.2.
                tmpI = Math.Sqrt((HrmI(0, j) + HrmI(1, j) + HrmI(2, j)) / 3 / Lab1OutN.Text)
                OutVal = tmpI / V_Div.Text * Text7(1 + j).Text / 0.2
                If Check10.Checked = False Then Print(2, "," & OutVal)

                If AllSelFlg = 1 Then
                    If VC3 = 0 Then
                        For VcN = 0 To 2
                            IAMm(j, VcN) = OutVal
                        Next VcN
                    Else
                        IAMm(j, 0) = IAMm(j, 0) + OutVal
                        If IAMm(j, 1) < OutVal Then IAMm(j, 1) = OutVal
                        If IAMm(j, 2) > OutVal Then IAMm(j, 2) = OutVal
                    End If
                End If
                If Check1.CheckState = 1 Then
                    tmpZ = (Math.Sqrt((SVt(0, j) / Lab1OutN.Text) ^ 2 + (SVt2(0, j) / Lab1OutN.Text) ^ 2) + Math.Sqrt((SVt(1, j) / Lab1OutN.Text) ^ 2 + (SVt2(1, j) / Lab1OutN.Text) ^ 2) + Math.Sqrt((SVt(2, j) / Lab1OutN.Text) ^ 2 + (SVt2(2, j) / Lab1OutN.Text) ^ 2)) * Math.Sqrt(2) / 3

                    If Check10.Checked = False Then Print(2, "," & tmpZ / V_Div.Text * Text7(1 + j).Text / 0.2)

                    SVt(0, j) = 0
                    SVt(1, j) = 0
                    SVt(2, j) = 0
                    SVt2(0, j) = 0
                    SVt2(1, j) = 0
                    SVt2(2, j) = 0

                End If
            Next j

            For j = 0 To HARMDIM.Yuko \ 2 - 2
                ' Active power sums the three HrmP products and reactive power the three HrmQ
                ' products. Each is averaged over N and scaled by both the voltage and current
                ' factors; P is further divided by 0.2 and 1000, while Q is multiplied by QScale
                ' instead.
                OutVal = ((HrmP(j, 0) + HrmP(j, 1) + HrmP(j, 2)) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text / 0.2 / 1000)
                QVal = ((HrmQ(j, 0) + HrmQ(j, 1) + HrmQ(j, 2)) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text * QScale)
                If Check10.Checked = False Then
                    Print(2, "," & OutVal)
                    Print(2, "," & QVal)
                End If
                If AllSelFlg = 1 Then
                    If VC3 = 0 Then
                        For VcN = 0 To 2
                            PAMm(j, VcN) = OutVal
                        Next VcN
                    Else
                        PAMm(j, 0) = PAMm(j, 0) + OutVal
                        If PAMm(j, 1) < OutVal Then PAMm(j, 1) = OutVal
                        If PAMm(j, 2) > OutVal Then PAMm(j, 2) = OutVal
                    End If

                    If VC3 = 0 Then
                        For VcN = 0 To 2
                            QAMm(j, VcN) = QVal
                        Next VcN
                    Else
                        QAMm(j, 0) = QAMm(j, 0) + QVal
                        If QAMm(j, 1) < QVal Then QAMm(j, 1) = QVal
                        If QAMm(j, 2) > QVal Then QAMm(j, 2) = QVal
                    End If
                End If
            Next j

            If Check3.CheckState = 1 Then
                ' Same averaging as at the fundamental, applied to the five-times-VF voltage
                ' components; unlike the fundamental, it also updates V5AMm.
                tmpZ = (Math.Sqrt((TmpSin(0) / Lab1OutN.Text) ^ 2 + (TmpCos(0) / Lab1OutN.Text) ^ 2) + Math.Sqrt((TmpSin(1) / Lab1OutN.Text) ^ 2 + (TmpCos(1) / Lab1OutN.Text) ^ 2) + Math.Sqrt((TmpSin(2) / Lab1OutN.Text) ^ 2 + (TmpCos(2) / Lab1OutN.Text) ^ 2)) * Math.Sqrt(2) / 3

                If Check10.Checked = False Then Print(2, "," & tmpZ / V_Div.Text * Text7(0).Text)

                OutVal = tmpZ / V_Div.Text * Text7(0).Text
                If AllSelFlg = 1 Then
                    If VC3 = 0 Then
                        For VcN = 0 To 2
                            V5AMm(VcN) = OutVal
                        Next VcN
                    Else
                        V5AMm(0) = V5AMm(0) + OutVal
                        If V5AMm(1) < OutVal Then V5AMm(1) = OutVal
                        If V5AMm(2) > OutVal Then V5AMm(2) = OutVal
                    End If
                End If

                For j = 0 To HARMDIM.Yuko \ 2 - 2
                    ' Five-times-VF current magnitude of pair j, averaged over its three currents.
                    tmpZ = (Math.Sqrt((TmpSin2(0, j) / Lab1OutN.Text) ^ 2 + (TmpCos2(0, j) / Lab1OutN.Text) ^ 2) + Math.Sqrt((TmpSin2(1, j) / Lab1OutN.Text) ^ 2 + (TmpCos2(1, j) / Lab1OutN.Text) ^ 2) + Math.Sqrt((TmpSin2(2, j) / Lab1OutN.Text) ^ 2 + (TmpCos2(2, j) / Lab1OutN.Text) ^ 2)) * Math.Sqrt(2) / 3
                    If Check10.Checked = False Then Print(2, "," & tmpZ / V_Div.Text * Text7(1 + j).Text / 0.2)
                Next j
                For j = 0 To HARMDIM.Yuko \ 2 - 2
                    ' tmpY is the dot product and tmpX the cross product of the voltage and
                    ' current component vectors. Both are summed over phase indices 0 and 1 only.
                    tmpY = TmpSin(0) * TmpSin2(0, j) + TmpCos(0) * TmpCos2(0, j) + TmpSin(1) * TmpSin2(1, j) + TmpCos(1) * TmpCos2(1, j)
                    tmpX = TmpSin(0) * TmpCos2(0, j) - TmpCos(0) * TmpSin2(0, j) + TmpSin(1) * TmpCos2(1, j) - TmpCos(1) * TmpSin2(1, j)
                    ' Atan only returns -90° to 90°. A True comparison is -1 in VB, so π is added
                    ' to the angle when tmpY is negative. Adding 540 and taking Mod 360 before
                    ' subtracting 180 wraps the result into -180..180; for example 30° gives
                    ' (30+540) Mod 360 - 180 = 30. The 1.0E-20 keeps the division defined when
                    ' tmpY is zero. CosC is Short, so the angle is stored in whole degrees.
                    CosC = ((Math.Atan(tmpX / (tmpY + 1.0E-20)) - (tmpY < 0) * 3.14159) * 180 / 3.14159 + 540) Mod 360 - 180
                    If Check10.Checked = False Then Print(2, "," & CosC)
                    ' Current components are cleared only after the angle for pair j is computed,
                    ' since the angle reads them.
                    TmpSin2(0, j) = 0
                    TmpSin2(1, j) = 0
                    TmpSin2(2, j) = 0
                    TmpCos2(0, j) = 0
                    TmpCos2(1, j) = 0
                    TmpCos2(2, j) = 0

                Next j
                ' Voltage components are cleared last because the angle of every pair in the loop
                ' above reads them.
                TmpSin(0) = 0
                TmpSin(1) = 0
                TmpSin(2) = 0
                TmpCos(0) = 0
                TmpCos(1) = 0
                TmpCos(2) = 0

            End If

            ' Check6 adds per-phase columns. First come three voltages, from SumH or, when
            ' Option3(0) is unset, the zero-sum voltages from SumMm. Then, for each pair, it adds
            ' three current RMS values, three P values and three Q values.
            If Check6.CheckState = 1 Then
                If Check10.Checked = False Then
                    'PQ１次
                    If Option3(0).Checked = True Then
                        Print(2, "," & Math.Sqrt(SumH(0) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text & "," & Math.Sqrt(SumH(1) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text & "," & Math.Sqrt(SumH(2) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text)
                    Else
                        'Vdc0,Vdc1,Vdc2
                        Print(2, "," & Math.Sqrt(SumMm(0) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text & "," & Math.Sqrt(SumMm(1) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text & "," & Math.Sqrt(SumMm(2) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text)
                    End If
                    ' Currents are printed in HrmI order: dt1, dtSum, dt0.
                    For j = 0 To HARMDIM.Yuko \ 2 - 2
                        'Id,Iq
                        Print(2, "," & Math.Sqrt(HrmI(0, j) / Lab1OutN.Text) / V_Div.Text * Text7(1 + j).Text / 0.2 & "," & Math.Sqrt(HrmI(1, j) / Lab1OutN.Text) / V_Div.Text * Text7(1 + j).Text / 0.2 & "," & Math.Sqrt(HrmI(2, j) / Lab1OutN.Text) / V_Div.Text * Text7(1 + j).Text / 0.2)
                        For VcN = 0 To 2
                            Print(2, "," & HrmP(j, VcN) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text / 0.2 / 1000)
                        Next VcN
                        For VcN = 0 To 2
                            Print(2, "," & HrmQ(j, VcN) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text * QScale)
                        Next VcN
                    Next j
                End If
                ' Per-phase running sum, maximum and minimum. PhNum selects the phase in V3AMm,
                ' I3AMm, P3AMm and Q3AMm, with the same choice between SumH and SumMm as the
                ' printed columns.
                If AllSelFlg = 1 Then
                    For PhNum = 0 To 2
                        If Option3(0).Checked = True Then OutVal = Math.Sqrt(SumH(PhNum) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text Else OutVal = Math.Sqrt(SumMm(PhNum) / Lab1OutN.Text) / V_Div.Text * Text7(0).Text

                        If VC3 = 0 Then
                            For VcN = 0 To 2
                                V3AMm(PhNum, VcN) = OutVal
                            Next VcN
                        Else
                            V3AMm(PhNum, 0) = V3AMm(PhNum, 0) + OutVal
                            If V3AMm(PhNum, 1) < OutVal Then V3AMm(PhNum, 1) = OutVal
                            If V3AMm(PhNum, 2) > OutVal Then V3AMm(PhNum, 2) = OutVal
                        End If
                        For j = 0 To HARMDIM.Yuko \ 2 - 2
                            OutVal = Math.Sqrt(HrmI(PhNum, j) / Lab1OutN.Text) / V_Div.Text * Text7(1 + j).Text / 0.2
                            If VC3 = 0 Then
                                For VcN = 0 To 2
                                    I3AMm(PhNum, j, VcN) = OutVal
                                Next VcN
                            Else
                                I3AMm(PhNum, j, 0) = I3AMm(PhNum, j, 0) + OutVal
                                If I3AMm(PhNum, j, 1) < OutVal Then I3AMm(PhNum, j, 1) = OutVal
                                If I3AMm(PhNum, j, 2) > OutVal Then I3AMm(PhNum, j, 2) = OutVal
                            End If

                            OutVal = HrmP(j, PhNum) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text / 0.2 / 1000
                            If VC3 = 0 Then
                                For VcN = 0 To 2
                                    P3AMm(PhNum, j, VcN) = OutVal
                                Next VcN
                            Else
                                P3AMm(PhNum, j, 0) = P3AMm(PhNum, j, 0) + OutVal
                                If P3AMm(PhNum, j, 1) < OutVal Then P3AMm(PhNum, j, 1) = OutVal
                                If P3AMm(PhNum, j, 2) > OutVal Then P3AMm(PhNum, j, 2) = OutVal
                            End If
                            QVal = HrmQ(j, PhNum) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7(0).Text * Text7(1 + j).Text * QScale
                            If VC3 = 0 Then
                                For VcN = 0 To 2
                                    Q3AMm(PhNum, j, VcN) = QVal
                                Next VcN
                            Else
                                Q3AMm(PhNum, j, 0) = Q3AMm(PhNum, j, 0) + QVal
                                If Q3AMm(PhNum, j, 1) < QVal Then Q3AMm(PhNum, j, 1) = QVal
                                If Q3AMm(PhNum, j, 2) > QVal Then Q3AMm(PhNum, j, 2) = QVal
                            End If
                        Next j
                    Next PhNum
                End If
            End If

            ' Sum1 holds squared values, so its root mean gives an RMS; Sum2 is printed as a plain
            ' mean.
            If Check12(0).CheckState = 1 And Check10.Checked = False Then
                Print(2, "," & Math.Sqrt(Sum1 / Lab1OutN.Text))
            End If
            If Check12(1).CheckState = 1 And Check10.Checked = False Then
                Print(2, "," & Sum2 / Lab1OutN.Text)
            End If

            If LogecN <> 0 Then
                ' Logic channels follow the Yuko analog channels in Dt, and only the first sample
                ' of the block is read.
                For PhNum = HARMDIM.Yuko To HARMDIM.Yuko + LogecN - 1
                    lgc = Dt(VC3 * Lab1OutN.Text, PhNum)
                    ' A True comparison is -1, so each term adds its weight when its bit is set,
                    ' reversing the low four bits: 1 becomes 8, 3 becomes 12 and 6 stays 6. Higher
                    ' bits are dropped.
                    lgc = ((lgc And &H8) > 0) * -1 + ((lgc And &H4) > 0) * -2 + ((lgc And &H2) > 0) * -4 + ((lgc And &H1) > 0) * -8
                    If Check10.Checked = False Then Print(2, "," & lgc)
                Next PhNum
            End If

            If Check5.CheckState = 1 And Check5.Enabled = True Then
                '過渡振動周波数
                ANum = 0
                tmp = 0
                For j = 0 To 5
                    If ZrCrs(0, j) > 0 And ZrCrs(1, j) > 0 Then
                        ' A nonzero value in both rows means two crossings of the same kind, one
                        ' period apart. N / period · 50 gives 50 for a period of N samples, and
                        ' only values strictly between 45 and 65 are kept.
                        SwtUm(ANum) = Lab1OutN.Text / (ZrCrs(1, j) - ZrCrs(0, j)) * 50
                        If SwtUm(ANum) < 65 And SwtUm(ANum) > 45 Then
                            tmp = tmp + SwtUm(ANum)
                            ANum = ANum + 1
                        End If
                    End If
                    ' Only the earlier crossing is cleared, so the latest one pairs with the next
                    ' crossing in the following block. A period needs both crossings, so neither
                    ' the first crossing nor a block with no new crossing gives a value.
                    ZrCrs(0, j) = 0
                Next j

                If ANum > 0 Then
                    ' Outlier rejection: tmp becomes the mean, and the value furthest from it is
                    ' found. If all values lie within 1 of the mean, the mean is printed and
                    ' stored in FDt. Otherwise, with more than two values, the furthest one is
                    ' removed by copying the last value over it, and the loop repeats; with two or
                    ' fewer, nothing is output for this block.
                    Do
                        tmp = tmp / ANum
                        dtMax = 0
                        For j = 0 To ANum - 1
                            If dtMax < Math.Abs(SwtUm(j) - tmp) Then dtMax = Math.Abs(SwtUm(j) - tmp) : dtIdx = j
                        Next j


                        If dtMax < 1 Then
                            '過渡振動周波数
                            If Check10.Checked = False Then Print(2, "," & tmp)
                            FDt(VC3) = tmp
                            Exit Do
                        Else
                            If ANum > 2 Then
                                ' tmp * ANum restores the sum, and the removed value is taken out
                                ' of it, so the next pass divides by the reduced count. For 50.1,
                                ' 49.9 and 55 the mean is 51.67; 55 is removed, leaving a sum of
                                ' 100 over 2 values, mean 50, within 1, so 50 is output.
                                tmp = tmp * ANum - SwtUm(dtIdx)
                                SwtUm(dtIdx) = SwtUm(ANum - 1)
                                ANum = ANum - 1
                            Else
                                Exit Do
                            End If
                        End If
                    Loop
                End If
            End If

            ' Ends the row for this block.
            If Check10.Checked = False Then PrintLine(2, "")

            ' Per-block sums are zeroed here so the next block starts fresh; the component sums
            ' were cleared in their own branches above.
            SumH(0) = 0
            SumH(1) = 0
            SumH(2) = 0
            Sum1 = 0
            Sum2 = 0
            SumMm(0) = 0
            SumMm(1) = 0
            SumMm(2) = 0
            For j = 0 To HARMDIM.Yuko \ 2 - 2
                HrmI(0, j) = 0
                HrmI(1, j) = 0
                HrmI(2, j) = 0
                HrmP(j, 0) = 0
                HrmP(j, 1) = 0
                HrmP(j, 2) = 0
                HrmQ(j, 0) = 0
                HrmQ(j, 1) = 0
                HrmQ(j, 2) = 0
            Next j
            Debug.Print(I3AMm(0, 0, 0))
        Next VC3

        ' After the For loop, VC3 is one past its last value, which equals the number of blocks
        ' processed: 10 for 10 blocks, and 0 when there are none.
        AveCunt = VC3
        Exit Sub

    End Sub
End Class
