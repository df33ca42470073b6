' Turns the loaded sample record into output when Command1 is clicked. The output is a
' comma-separated text file written through file number 2, or hourly sum, max and min tables, or a
' hand-off to the FFT routines, depending on which Option2 mode and check boxes are set. Before
' any mode runs, a guard can exit, the data is reloaded if Label1 names a different file than
' LoodFile, and Form02 may be prepared. All modes read the shared sample array Dt with the scale
' factors chl and the channel count Yuko, and write results into shared arrays such as OutDT,
' OutDT2 and TokeiCunt.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When mode 3 and Check4 are both checked, the moving FFT runs at once, with none of the
    ''' cursor, label, file or default-button handling below.
    ''' </summary>
    Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
        If Option2(3).Checked = True And Check4.CheckState = System.Windows.Forms.CheckState.Checked Then
            ch移動FFT()
        Else

            Dim i As Short
            Dim k As Short
            Dim ii As Short
            Dim X As Single
            Dim jDay As Double
            Dim HourSlot As Short
            ' Sn and Cs are rebuilt on every click, so their old contents are dropped. Option
            ' Strict Off lets the Lab1OutN text act directly as the upper bound of the second
            ' dimension.
            ReDim Sn(1, Lab1OutN.Text)
            ReDim Cs(1, Lab1OutN.Text)

            Dim SEsp(,) As Single
            If Yuko > 3 Then
                ReDim SEsp(2, Yuko \ 2 - 2)     'ﾚｺｰﾄﾞ毎=> 高調波ﾅﾝﾊﾞｰ
            End If

            ' Yuko \ 2 - 2 gives one zero-based slot per current channel. For example, Yuko = 8
            ' gives bound 2, which is three slots, matching the header loops k = 1 to Yuko \ 2 - 1
            ' = 3.
            Dim Dsp1(2, Yuko \ 2 - 2) As Single

            Dim Dsp(2) As Single
            Dim Esp(2) As Single
            Dim ES() As Single
            If Yuko > 3 Then
                ReDim ES(Yuko \ 2 - 2)
            End If

            Dim ES2A(Yuko \ 2 - 2) As Single
            Dim ESL2A(Yuko \ 2 - 2) As Single
            Dim ES5(Yuko \ 2 - 2) As Single
            Dim ES5L(Yuko \ 2 - 2) As Single

            Dim DspA2(2) As Single
            Dim EspA2(2) As Single
            Dim js() As Single
            If Yuko > 3 Then
                ReDim js(Yuko \ 2 - 2)
            End If

            Dim ES1(2, Yuko \ 2 - 2) As Single
            Dim js1(2, Yuko \ 2 - 2) As Single
            Dim EE2(1, 5) As Single
            Dim EEt2(5) As Single

            '電圧低下
            If Option1(4).Checked = True And Val(Label15(4).Text) <> &H20E4& Then Exit Sub
            ' Command1 is the form's default button only while a run is in progress, and the
            ' Finally block resets it. The voltage-drop guard above exits before this line, so
            ' that exit path has nothing to undo.
            VB6.SetDefault(Command1, True)

            '---------------------
            If LoodFile <> Label1.Text Then DTLood()
            '---------------------
            If Check2.CheckState = 1 And Frame3.Visible = True Then
                'デュアルスコープ波形表示を起動する
                Call Form02.Show()
                ' Showing and then hiding Form02 at once creates its default instance and runs its
                ' Load, without leaving the form on screen.
                Call Form02.Hide()
            End If

            ' A run that fails part way still closes file 2 and restores the cursor and label.
            Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            Label10.Text = "データ解析中"
            Label10.Visible = True
            ' DoEvents lets the wait cursor and the status label paint before the long processing
            ' below blocks the UI thread.
            System.Windows.Forms.Application.DoEvents()
            Dim JIKAN As Date
            Dim TimMod As String
            Dim TimKei As Short

            'PQデータの出力準備
            If Check11.CheckState <> System.Windows.Forms.CheckState.Checked Then
                ' File 2 is opened here only when Check11, Check10 and Check4 are all unchecked.
                ' Output mode empties any existing file at the Text5 path.
                If Check10.Checked = False And Check4.CheckState = System.Windows.Forms.CheckState.Unchecked Then FileOpen(2, Text5.Text, OpenMode.Output)
                If Check10.Checked = False Then
                    ' The first row holds the record's date and time. In real-time mode it also
                    ' holds PT and one clamp value per current channel, so Yuko = 8 writes clamps
                    ' 1 to 3.
                    Print(2, Label15(0).Text & "," & Label15(1).Text)
                    If Option2(0).Checked = True Then
                        Print(2, ",PT=" & Text7(0).Text)
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",ｸﾗﾝﾌﾟ" & k & "=" & Text7(k).Text)
                        Next
                    End If
                    PrintLine(2)
                End If
                'Output Label
            End If
            ' RData has slots 0 to 15, and the channel loops below fill indices 0 to Yuko - 1, so
            ' Yuko must be at most 16.
            Dim RData(15) As Single

            ' Real-time mode writes only the column header row here. Print without a newline
            ' builds the row cell by cell, and the sample rows come from PQOut0ms or PQOut10ms.
            If Option2(0).Checked = True Then       'リアルタイム処理

                If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
                    If Check10.Checked = False Then
                        Print(2, "秒,V(V),基本(V)")
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",I" & k & "(A),基本" & k & "(A)")
                        Next
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",P" & k & "(kW),Q" & k & "(kVar)")
                        Next
                    End If
                Else
                    If Check10.Checked = False Then
                        Print(2, "秒,V(V)")
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",I" & k & "(A)")
                        Next
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",P" & k & "(kW),Q" & k & "(kVar)")
                        Next
                    End If
                End If
                If Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
                    If Check10.Checked = False Then
                        Print(2, ",5次(V)")
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",5次" & k & "(A)")
                        Next
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",5r" & k & "(ﾟ)")
                        Next
                    End If
                End If
                If Check10.Checked = False Then
                    If Check6.CheckState = System.Windows.Forms.CheckState.Checked Then
                        If Option3(0).Checked = True Then
                            Print(2, ",Vuv,Vvw,Vuw")
                        Else
                            Print(2, ",Vu,Vv,Vw")
                        End If
                        For k = 1 To Yuko \ 2 - 1
                            Print(2, ",I" & k & "u,I" & k & "v,I" & k & "w,P" & k & "u,P" & k & "v,P" & k & "w,Q" & k & "u,Q" & k & "v,Q" & k & "w")
                        Next
                    End If
                    If Check12(0).CheckState = System.Windows.Forms.CheckState.Checked Then Print(2, ",補償前V")
                    If Check12(1).CheckState = System.Windows.Forms.CheckState.Checked Then Print(2, ",理論補償値")
                    If LogecN > 0 Then
                        For i = 1 To LogecN
                            Print(2, ",Log" & i)
                        Next
                    End If

                    ' The frequency column appears only when Check5 is both checked and enabled.
                    ' Either branch ends the header row with PrintLine.
                    If Check5.CheckState = 1 And Check5.Enabled = True Then
                        PrintLine(2, ",周波数")
                    Else
                        PrintLine(2)
                    End If
                End If
                ' The 10 ms output is chosen only when Check13 is checked and also enabled.
                If (Check13.CheckState = System.Windows.Forms.CheckState.Unchecked) Or (Check13.Enabled = False) Then
                    PQOut0ms()
                Else
                    PQOut10ms()
                End If
            ElseIf Option2(1).Checked = True And Check11.CheckState <> System.Windows.Forms.CheckState.Checked Then                                      'CSV
                'CSV(1個ｽﾂ準備)
                'RMS値Max値(Flg=1で拡張)
                For i = 0 To Yuko - 1
                    ' RData(i) is the channel's range taken from Text3. Val returns 0 for text
                    ' that is not a number, which zeroes every value written for that channel.
                    RData(i) = Val(Text3(i).Text)
                Next i

                ' The time column uses absolute date-times when Label21 is 1 or less, or when
                ' Check15 is checked. Otherwise it uses seconds below 10, or milliseconds with
                ' TimKei = 1000. JIKAN steps back SamplTim × Label26 seconds from the recorded
                ' time, so SamplTim 0.5 and Label26 120 give 60 s earlier.
                If Val(Label21.Text) <= 1 Or Check15.CheckState = System.Windows.Forms.CheckState.Checked Then
                    TimMod = "日時"
                    TimKei = 1
                    JIKAN = System.DateTime.FromOADate(TimeValue(Label15(1).Text).ToOADate - SamplTim / 60 / 60 / 24 * Label26.Text + DateValue(Label15(0).Text).ToOADate)
                Else
                    If Val(Label21.Text) < 10 Then
                        TimMod = "s"
                        TimKei = 1
                    Else
                        TimMod = "ms"
                        TimKei = 1000
                    End If
                End If
                If Check10.Checked = False Then
                    Print(2, TimMod)
                    If RmsFrg = 0 Then
                        For i = 0 To Yuko - 1
                            If Label14(ch(i)).Enabled = True Then
                                ' The column name is the Label12 text before the first "ﾚ" found
                                ' from the fourth character on, so the text must contain "ﾚ" at
                                ' that position or later.
                                Print(2, "," & Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1))
                            End If
                        Next i
                    Else
                        For i = 0 To Yuko - 1
                            If Label14(ch(i)).Enabled = True Then
                                ' In RMS mode each enabled channel has two columns, Max from Dt
                                ' column 2i and min from column 2i + 1.
                                Print(2, "," & Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max," & Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min")
                            End If
                        Next i
                    End If
                    PrintLine(2)
                End If

                ''【令和4年度P-19-07】ㇵｰﾄﾞ改修 '' 2022.09.28(START)=========================
                If Val(Text2(0).Text) < 0 Then
                    ' The range is clamped to the stored sample rows 0 to LabASn - 1 before the
                    ' loop. For example, with LabASn = 1000 an end of 1500 becomes 999.
                    Text2(0).Text = "0"
                End If
                If Val(Text2(1).Text) >= CDbl(LabASn.Text) Then
                    Text2(1).Text = CStr(CDbl(LabASn.Text) - 1)
                End If
                '' 2022.09.28(END)===========================

                For X = Val(Text2(0).Text) To Val(Text2(1).Text) Step CSVStep
                    If Check10.Checked = False Then
                        If Val(Label21.Text) <= 1 Or Check15.CheckState = System.Windows.Forms.CheckState.Checked Then
                            ' Each row's stamp is JIKAN plus X × SamplTim seconds, converted to
                            ' days. For example, X = 10 and SamplTim 0.5 give 5 s after JIKAN.
                            Print(2, System.DateTime.FromOADate(JIKAN.ToOADate + X * SamplTim / 24 / 60 / 60))
                        Else
                            ' The sample index is scaled by Label15(2), T_Div and ms, and TimKei
                            ' then multiplies by 1000 when the column is in ms.
                            Print(2, X * Val(Label15(2).Text) / T_Div.Text / ms * TimKei)
                        End If
                    End If
                    If RmsFrg = 0 Then
                        For i = 0 To Yuko - 1
                            If Label14(ch(i)).Enabled = True And Check10.Checked = False Then
                                ' Each written value is raw Dt × chl × range ÷ V_Div.
                                Print(2, "," & Dt(X, i) * chl(i) * RData(i) / V_Div.Text)
                            End If
                        Next i
                    Else
                        For i = 0 To Yuko - 1
                            If Label14(ch(i)).Enabled = True Then
                                If Check10.Checked = False Then
                                    Print(2, "," & Dt(X, i * 2) * chl(i) * RData(i) / V_Div.Text & "," & Dt(X, i * 2 + 1) * chl(i) * RData(i) / V_Div.Text)
                                End If
                                ' With AllSelFlg = 1, OutDT2 keeps the raw sum in index 0, the max
                                ' in index 1 and the min in index 2 for each column. The first
                                ' sample of the range seeds all three.
                                If AllSelFlg = 1 Then
                                    If X = Val(Text2(0).Text) Then
                                        For ii = 0 To 2
                                            OutDT2(i * 2, ii) = Dt(X, i * 2)
                                            OutDT2(i * 2 + 1, ii) = Dt(X, i * 2 + 1)
                                        Next
                                    Else
                                        OutDT2(i * 2, 0) = OutDT2(i * 2, 0) + Dt(X, i * 2)
                                        OutDT2(i * 2 + 1, 0) = OutDT2(i * 2 + 1, 0) + Dt(X, i * 2 + 1)
                                        If OutDT2(i * 2, 1) < Dt(X, i * 2) Then OutDT2(i * 2, 1) = Dt(X, i * 2)
                                        If OutDT2(i * 2 + 1, 1) < Dt(X, i * 2 + 1) Then OutDT2(i * 2 + 1, 1) = Dt(X, i * 2 + 1)
                                        If OutDT2(i * 2, 2) > Dt(X, i * 2) Then OutDT2(i * 2, 2) = Dt(X, i * 2)
                                        If OutDT2(i * 2 + 1, 2) > Dt(X, i * 2 + 1) Then OutDT2(i * 2 + 1, 2) = Dt(X, i * 2 + 1)
                                    End If
                                End If
                            End If
                        Next i
                    End If
                    If Check10.Checked = False Then PrintLine(2)
                Next X

                If RmsFrg <> 0 And AllSelFlg = 1 Then
                    For i = 0 To Yuko - 1
                        If Label14(ch(i)).Enabled = True Then
                            ' The sum is divided by the number of samples the loop took. For
                            ' example, samples 0 to 99 divide by 100, and in steps of 2 by 50.
                            OutDT2(i * 2, 0) = OutDT2(i * 2, 0) / (Int((Val(Text2(1).Text) - Val(Text2(0).Text)) / CSVStep) + 1) * chl(i) * RData(i) / V_Div.Text
                            OutDT2(i * 2 + 1, 0) = OutDT2(i * 2 + 1, 0) / (Int((Val(Text2(1).Text) - Val(Text2(0).Text)) / CSVStep) + 1) * chl(i) * RData(i) / V_Div.Text
                            ' Max and min are raw values, so they need only the same scaling as
                            ' the mean, not a division.
                            For ii = 1 To 2
                                OutDT2(i * 2, ii) = OutDT2(i * 2, ii) * chl(i) * RData(i) / V_Div.Text
                                OutDT2(i * 2 + 1, ii) = OutDT2(i * 2 + 1, ii) * chl(i) * RData(i) / V_Div.Text
                            Next
                        End If
                    Next i
                End If

            ElseIf Option2(1).Checked = True And Option1(3).Checked = True And Check11.CheckState = System.Windows.Forms.CheckState.Checked Then                      'データニュ--ス(計測器ｵﾝﾘｰ)
                'データニュ--ス
                jDay = (DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate) - LabSTim.Text * Label26.Text / 100 / 24 / 60 / 60
                ' Only records whose shifted start time jDay falls in the Text6 year are folded
                ' in. Here RData already includes chl and ÷V_Div, so Dt × RData is the scaled
                ' value.
                If Year(Date.FromOADate(jDay)) = Text6.Text Then
                    For i = 0 To Yuko - 1
                        RData(i) = Val(Text3(i).Text) * chl(i) / V_Div.Text
                    Next i
                    For X = 0 To LabASn.Text - 1

                        ' HourSlot is the hour since 1 January of the Text6 year. For example, 2
                        ' January 00:30 plus X × SPTime = 1800 s gives Int(24.5 + 0.5) = 25.
                        HourSlot = Int((jDay - DateSerial(CInt(Text6.Text), 1, 1).ToOADate) * 24 + X * SPTime / 60 / 60)
                        For i = 0 To Yuko - 1
                            If Label14(ch(i)).Enabled = True Then

                                ' A TokeiCunt of 0 marks an hour slot not yet seen, so the current
                                ' values seed sum, max and min. Later samples in the same hour add
                                ' to the sum and widen max and min.
                                If TokeiCunt(HourSlot) = 0 Then
                                    For ii = 0 To 2
                                        OutDT(HourSlot, i * 2, ii) = Dt(X, i * 2) * RData(i)
                                        OutDT(HourSlot, i * 2 + 1, ii) = Dt(X, i * 2 + 1) * RData(i)
                                    Next
                                Else
                                    OutDT(HourSlot, i * 2, 0) = OutDT(HourSlot, i * 2, 0) + Dt(X, i * 2) * RData(i)
                                    OutDT(HourSlot, i * 2 + 1, 0) = OutDT(HourSlot, i * 2 + 1, 0) + Dt(X, i * 2 + 1) * RData(i)
                                    If OutDT(HourSlot, i * 2, 1) < Dt(X, i * 2) * RData(i) Then OutDT(HourSlot, i * 2, 1) = Dt(X, i * 2) * RData(i)
                                    If OutDT(HourSlot, i * 2 + 1, 1) < Dt(X, i * 2 + 1) * RData(i) Then OutDT(HourSlot, i * 2 + 1, 1) = Dt(X, i * 2 + 1) * RData(i)
                                    If OutDT(HourSlot, i * 2, 2) > Dt(X, i * 2) * RData(i) Then OutDT(HourSlot, i * 2, 2) = Dt(X, i * 2) * RData(i)
                                    If OutDT(HourSlot, i * 2 + 1, 2) > Dt(X, i * 2 + 1) * RData(i) Then OutDT(HourSlot, i * 2 + 1, 2) = Dt(X, i * 2 + 1) * RData(i)
                                End If
                            End If
                        Next i
                        ' The count rises once per sample, after all channels are done, so it is
                        ' the number of samples folded into that hour and not a per-channel tally.
                        TokeiCunt(HourSlot) = TokeiCunt(HourSlot) + 1
                    Next
                End If
            ElseIf Option2(1).Checked = True And Option1(4).Checked = True And Check11.CheckState = System.Windows.Forms.CheckState.Checked Then                      'データニュ--ス(計測器ｵﾝﾘｰ)
                'データニュ--ス
                jDay = (DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate) - LabSTim.Text * Label26.Text / 100 / 24 / 60 / 60
                ' This branch works like the one above, but keeps one value per channel in column
                ' i instead of the pair 2i and 2i + 1.
                If Year(Date.FromOADate(jDay)) = Text6.Text Then
                    For i = 0 To Yuko - 1
                        RData(i) = Val(Text3(i).Text) * chl(i) / V_Div.Text
                    Next i
                    For X = 0 To LabASn.Text - 1

                        HourSlot = Int((jDay - DateSerial(CInt(Text6.Text), 1, 1).ToOADate) * 24 + X * SPTime / 60 / 60)
                        For i = 0 To Yuko - 1
                            If Label14(ch(i)).Enabled = True Then
                                If TokeiCunt(HourSlot) = 0 Then
                                    For ii = 0 To 2
                                        OutDT(HourSlot, i, ii) = Dt(X, i) * RData(i)
                                    Next
                                Else
                                    OutDT(HourSlot, i, 0) = OutDT(HourSlot, i, 0) + Dt(X, i) * RData(i)
                                    If OutDT(HourSlot, i, 1) < Dt(X, i) * RData(i) Then OutDT(HourSlot, i, 1) = Dt(X, i) * RData(i)
                                    If OutDT(HourSlot, i, 2) > Dt(X, i) * RData(i) Then OutDT(HourSlot, i, 2) = Dt(X, i) * RData(i)
                                End If
                            End If
                        Next
                        TokeiCunt(HourSlot) = TokeiCunt(HourSlot) + 1
                    Next
                End If
            ElseIf Option2(2).Checked = True Then
                ' The FFT modes do their own work and output. The Finally block still runs
                ' afterwards.
                VIPQFFT処理()
            ElseIf Option2(3).Checked = True Then
                If Check4.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                    ChFFT処理()
                Else
                    ch移動FFT()
                End If
            End If

            Finally
            ' File 2 is closed under the same Check10 condition that gates the writes, and the
            ' default-button flag set at the start is cleared here as well.
            If Check10.Checked = False Then
                FileClose(2)
            End If

            Label10.Visible = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            VB6.SetDefault(Command1, False)
            End Try
        End If         '移動FFT
    End Sub

    ''' <summary>
    ''' The handler is empty. Check15 is read only when Command1 runs, where it forces date-time
    ''' stamps.
    ''' </summary>
    Private Sub Check15_CheckedChanged(sender As Object, e As EventArgs) Handles Check15.CheckedChanged

    End Sub

    Private Sub _Check12_0_CheckedChanged(sender As Object, e As EventArgs) Handles _Check12_0.CheckedChanged
        ' The Frame6(0) panel stays visible exactly while Check12(0) is checked, and the same box
        ' also adds the 補償前V column in real-time output.
        _Frame6_0.Visible = _Check12_0.Checked
    End Sub

End Class
