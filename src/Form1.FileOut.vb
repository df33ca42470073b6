' Reduces one block of Sc10 accumulated samples to averaged voltage, per-channel current, active
' power and reactive power readings. It writes them as one comma-separated row to file number 2
' and folds them into running total, maximum and minimum arrays. The caller passes per-sample sums
' in the M arrays; the method averages them over Sc10 first, then scales them with values typed
' into the form's text boxes. Check10 suppresses only the file output, AllSelFlg = 1 enables the
' statistics, and a call with J = 0 reseeds those statistics, so it must start each series.
' Check6, Check12 and LogecN append optional per-phase, monitor and logic-bit columns.
Option Strict Off
Option Explicit On
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
    Public Sub FileOut(ByRef J As Integer, ByRef Sc10 As Object, ByRef MVuv() As Single, ByRef MVvw() As Single, ByRef MVuw() As Single, ByRef MVMonita() As Single, ByRef MIu(,) As Single, ByRef MIw(,) As Single, ByRef MIv(,) As Single, ByRef MPW(,,) As Single, ByRef MQ(,,) As Single, ByRef MQtv() As Single, ByRef Qts As Object)
        'Erエラーが2023/1/24のファイルで発生していた【S062】（Yありで困難）
        Dim VAMp(2) As Single
        Dim Vp As Single
        Dim Monita As Single
        ' IAMpm is indexed phase then channel, while PAMpm and QAMpm are indexed channel then
        ' phase. There are HARMDIM.Yuko \ 2 - 1 channels, so Yuko = 8 gives Ik = 0 to 2.
        Dim IAMpm(2, HARMDIM.Yuko \ 2 - 2) As Single
        Dim PAMpm(HARMDIM.Yuko \ 2 - 2, 2) As Single
        Dim QAMpm(HARMDIM.Yuko \ 2 - 2, 2) As Single
        Dim Flik As Single
        Dim Fliw As Single
        Dim OutVal As Single
        Dim QVal As Single
        Dim Ik As Short
        Dim k As Short
        Dim Ph As Short
        Dim ALLk As Short

        ' Sc10 must be at least 1: with zero, this loop runs no times and every average below
        ' divides by zero.
        ALLk = Sc10 - 1
        For k = 0 To ALLk
            VAMp(0) = VAMp(0) + MVuv(k)
            VAMp(1) = VAMp(1) + MVvw(k)
            VAMp(2) = VAMp(2) + MVuw(k)
            Vp = Vp + MQtv(k)
            Monita = Monita + MVMonita(k)
            For Ik = 0 To HARMDIM.Yuko \ 2 - 2
                IAMpm(0, Ik) = IAMpm(0, Ik) + MIu(k, Ik)
                IAMpm(1, Ik) = IAMpm(1, Ik) + MIv(k, Ik)
                IAMpm(2, Ik) = IAMpm(2, Ik) + MIw(k, Ik)
                For Ph = 0 To 2
                    PAMpm(Ik, Ph) = PAMpm(Ik, Ph) + MPW(k, Ik, Ph)
                    QAMpm(Ik, Ph) = QAMpm(Ik, Ph) + MQ(k, Ik, Ph)
                Next Ph
            Next Ik
        Next k

        ' The averaging must finish before any square root below, because each root is taken from
        ' these block means and not from individual samples.
        VAMp(0) = VAMp(0) / Sc10
        VAMp(1) = VAMp(1) / Sc10
        VAMp(2) = VAMp(2) / Sc10
        Vp = Vp / Sc10
        Monita = Monita / Sc10
        For Ik = 0 To HARMDIM.Yuko \ 2 - 2
            IAMpm(0, Ik) = IAMpm(0, Ik) / Sc10
            IAMpm(1, Ik) = IAMpm(1, Ik) / Sc10
            IAMpm(2, Ik) = IAMpm(2, Ik) / Sc10
            For Ph = 0 To 2
                PAMpm(Ik, Ph) = PAMpm(Ik, Ph) / Sc10
                QAMpm(Ik, Ph) = QAMpm(Ik, Ph) / Sc10
            Next Ph
        Next Ik

        ' With Option3(0) checked, the three line sums are averaged before the root; otherwise
        ' they are added. For sums of 400 each and Lab1OutN = 100, this gives sqrt(1200 / 3 / 100)
        ' = 2 against sqrt(12) ≈ 3.46.
        If Option3.Item(0).Checked = True Then
            Flik = Math.Sqrt((VAMp(0) + VAMp(1) + VAMp(2)) / 3 / Lab1OutN.Text)
        Else
            Flik = Math.Sqrt((VAMp(0) + VAMp(1) + VAMp(2)) / Lab1OutN.Text)
        End If
        ' Lab1OutN, V_Div and Text7 are text values converted implicitly under Option Strict Off,
        ' so a non-numeric entry raises a conversion error here. Text7(0) scales voltage and
        ' Text7(Ik + 1) scales channel Ik.
        OutVal = Flik / V_Div.Text * Text7.Item(0).Text
        If Check10.Checked = False Then
            ' The first column is the time J * Text1 / 1000, so J = 5 and Text1 = 200 give 1.
            ' Fields go out one Print at a time and the row is closed only by the final PrintLine,
            ' so every later field carries a leading comma.
            Print(2, J * Val(Text1.Text) / 1000 & ",")
            Print(2, OutVal)
        End If
        ' Statistics slots are 0 for the running total, 1 for the maximum and 2 for the minimum. J
        ' = 0 seeds all three with the first value so the comparisons have a start, and they are
        ' updated even when Check10 suppresses the file.
        If AllSelFlg = 1 Then
            If J = 0 Then
                For k = 0 To 2
                    VAMm(k) = OutVal
                Next k
            Else
                VAMm(0) = VAMm(0) + OutVal
                If VAMm(1) < OutVal Then VAMm(1) = OutVal
                If VAMm(2) > OutVal Then VAMm(2) = OutVal
            End If
        End If
        '######################################################
        For Ik = 0 To HARMDIM.Yuko \ 2 - 2
            ' I,P,Q
            Fliw = Math.Sqrt((IAMpm(0, Ik) + IAMpm(1, Ik) + IAMpm(2, Ik)) / 3 / Lab1OutN.Text)
            ' Channel current uses the three-phase mean under the root, then applies the channel's
            ' Text7 scale and divides by 0.2. The same seeding and update then go into row Ik of
            ' IAMm.
            OutVal = Fliw / V_Div.Text * Text7.Item(Ik + 1).Text / 0.2
            If Check10.Checked = False Then Print(2, "," & OutVal)
            If AllSelFlg = 1 Then
                If J = 0 Then
                    For k = 0 To 2
                        IAMm(Ik, k) = OutVal
                    Next k
                Else
                    IAMm(Ik, 0) = IAMm(Ik, 0) + OutVal
                    If IAMm(Ik, 1) < OutVal Then IAMm(Ik, 1) = OutVal
                    If IAMm(Ik, 2) > OutVal Then IAMm(Ik, 2) = OutVal
                End If
            End If
        Next Ik
        For Ik = 0 To HARMDIM.Yuko \ 2 - 2
            ' Active power adds the three phases and divides by V_Div squared, matching the single
            ' V_Div divisor applied to both voltage and current, then by 0.2 and 1000.
            OutVal = (PAMpm(Ik, 0) + PAMpm(Ik, 1) + PAMpm(Ik, 2)) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7.Item(0).Text * Text7.Item(Ik + 1).Text / 0.2 / 1000
            ' Reactive power is scaled the same way, except that it multiplies by the caller's Qts
            ' instead of dividing by 0.2 and 1000.
            QVal = (QAMpm(Ik, 0) + QAMpm(Ik, 1) + QAMpm(Ik, 2)) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7.Item(0).Text * Text7.Item(Ik + 1).Text * Qts
            If Check10.Checked = False Then
                Print(2, "," & OutVal)
                Print(2, "," & QVal)
            End If
            If AllSelFlg = 1 Then
                If J = 0 Then
                    For k = 0 To 2
                        PAMm(Ik, k) = OutVal
                    Next k
                Else
                    PAMm(Ik, 0) = PAMm(Ik, 0) + OutVal
                    If PAMm(Ik, 1) < OutVal Then PAMm(Ik, 1) = OutVal
                    If PAMm(Ik, 2) > OutVal Then PAMm(Ik, 2) = OutVal
                End If
                If J = 0 Then
                    For k = 0 To 2
                        QAMm(Ik, k) = QVal
                    Next k
                Else
                    QAMm(Ik, 0) = QAMm(Ik, 0) + QVal
                    If QAMm(Ik, 1) < QVal Then QAMm(Ik, 1) = QVal
                    If QAMm(Ik, 2) > QVal Then QAMm(Ik, 2) = QVal
                End If
            End If
        Next Ik
        '##########################################  1h
        If Check6.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Per-phase columns follow the totals: three voltages, then for each channel three
            ' currents, three P values and three Q values. Unlike the totals, each voltage root
            ' here is not divided by 3.
            If Check10.Checked = False Then
                Print(2, "," & Math.Sqrt(VAMp(0) / Lab1OutN.Text) / V_Div.Text * Text7.Item(0).Text & "," & Math.Sqrt(VAMp(1) / Lab1OutN.Text) / V_Div.Text * Text7.Item(0).Text & "," & Math.Sqrt(VAMp(2) / Lab1OutN.Text) / V_Div.Text * Text7.Item(0).Text)
                For Ik = 0 To HARMDIM.Yuko \ 2 - 2
                    Print(2, "," & Math.Sqrt(IAMpm(0, Ik) / Lab1OutN.Text) / V_Div.Text * Text7.Item(Ik + 1).Text / 0.2 & "," & Math.Sqrt(IAMpm(1, Ik) / Lab1OutN.Text) / V_Div.Text * Text7.Item(Ik + 1).Text / 0.2 & "," & Math.Sqrt(IAMpm(2, Ik) / Lab1OutN.Text) / V_Div.Text * Text7.Item(Ik + 1).Text / 0.2)
                    For k = 0 To 2
                        Print(2, "," & PAMpm(Ik, k) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7.Item(0).Text * Text7.Item(Ik + 1).Text / 0.2 / 1000)
                    Next k
                    For k = 0 To 2
                        Print(2, "," & (QAMpm(Ik, k) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7.Item(0).Text * Text7.Item(Ik + 1).Text * Qts))
                    Next k
                Next Ik
            End If
            ' Per-phase statistics go into V3AMm(phase, slot) and into I3AMm, P3AMm and Q3AMm
            ' indexed phase, channel, slot, with the same J = 0 seeding. PAMpm and QAMpm are read
            ' channel-first here.
            If AllSelFlg = 1 Then
                For Ph = 0 To 2
                    OutVal = Math.Sqrt(VAMp(Ph) / Lab1OutN.Text) / V_Div.Text * Text7.Item(0).Text
                    If J = 0 Then
                        For k = 0 To 2
                            V3AMm(Ph, k) = OutVal
                        Next k
                    Else
                        V3AMm(Ph, 0) = V3AMm(Ph, 0) + OutVal
                        If V3AMm(Ph, 1) < OutVal Then V3AMm(Ph, 1) = OutVal
                        If V3AMm(Ph, 2) > OutVal Then V3AMm(Ph, 2) = OutVal
                    End If
                    For Ik = 0 To HARMDIM.Yuko \ 2 - 2
                        OutVal = Math.Sqrt(IAMpm(Ph, Ik) / Lab1OutN.Text) / V_Div.Text * Text7.Item(Ik + 1).Text / 0.2
                        If J = 0 Then
                            For k = 0 To 2
                                I3AMm(Ph, Ik, k) = OutVal
                            Next k
                        Else
                            I3AMm(Ph, Ik, 0) = I3AMm(Ph, Ik, 0) + OutVal
                            If I3AMm(Ph, Ik, 1) < OutVal Then I3AMm(Ph, Ik, 1) = OutVal
                            If I3AMm(Ph, Ik, 2) > OutVal Then I3AMm(Ph, Ik, 2) = OutVal
                        End If
                        OutVal = PAMpm(Ik, Ph) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7.Item(0).Text * Text7.Item(Ik + 1).Text / 0.2 / 1000
                        If J = 0 Then
                            For k = 0 To 2
                                P3AMm(Ph, Ik, k) = OutVal
                            Next k
                        Else
                            P3AMm(Ph, Ik, 0) = P3AMm(Ph, Ik, 0) + OutVal
                            If P3AMm(Ph, Ik, 1) < OutVal Then P3AMm(Ph, Ik, 1) = OutVal
                            If P3AMm(Ph, Ik, 2) > OutVal Then P3AMm(Ph, Ik, 2) = OutVal
                        End If
                        QVal = QAMpm(Ik, Ph) / Lab1OutN.Text / V_Div.Text ^ 2 * Text7.Item(0).Text * Text7.Item(Ik + 1).Text * Qts
                        If J = 0 Then
                            For k = 0 To 2
                                Q3AMm(Ph, Ik, k) = QVal
                            Next k
                        Else
                            Q3AMm(Ph, Ik, 0) = Q3AMm(Ph, Ik, 0) + QVal
                            If Q3AMm(Ph, Ik, 1) < QVal Then Q3AMm(Ph, Ik, 1) = QVal
                            If Q3AMm(Ph, Ik, 2) > QVal Then Q3AMm(Ph, Ik, 2) = QVal
                        End If
                    Next Ik
                Next Ph
            End If
        End If
        ' Check12(0) appends the root of the averaged monitor sum, and Check12(1) appends the
        ' averaged MQtv value without a root. Neither is scaled by V_Div or Text7.
        If Check12.Item(0).CheckState = System.Windows.Forms.CheckState.Checked And Check10.Checked = False Then Print(2, "," & Math.Sqrt(Monita / Lab1OutN.Text))
        If Check12.Item(1).CheckState = System.Windows.Forms.CheckState.Checked And Check10.Checked = False Then Print(2, "," & Vp / Lab1OutN.Text)
        If LogecN <> 0 Then
            ' Logic channels sit in HARMDIM.Dt after the Yuko analog columns, one output column
            ' each.
            For Ph = HARMDIM.Yuko To HARMDIM.Yuko + LogecN - 1
                ' The row read is J * Lab1OutN, the first sample of block J, so J = 3 and Lab1OutN
                ' = 100 read row 300.
                ap = HARMDIM.Dt(CInt(J * Lab1OutN.Text), Ph)
                ' Reverses the low four bits. A true comparison is -1, so each term yields its
                ' positive weight: bit 0 becomes 8 and bit 3 becomes 1. For example, ap = 3 gives
                ' 8 + 4 = 12 and ap = 8 gives 1.
                ap = ((ap And 8) > 0) * -1 + ((ap And 4) > 0) * -2 + ((ap And 2) > 0) * -4 + ((ap And 1) > 0) * -8
                If Check10.Checked = False Then Print(2, "," & ap)
            Next Ph
        End If
        ' Ends the row. It is skipped when Check10 is checked, matching every Print above, so no
        ' partial line is left.
        If Check10.Checked = False Then PrintLine(2, "")
    End Sub
End Class
