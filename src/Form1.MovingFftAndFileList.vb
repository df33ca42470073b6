' Runs a sliding-window FFT over each channel of the loaded recording. It writes per-frame band
' amplitudes to CSV and, when AllSelFlg is 1, appends per-file average and peak rows to
' per-channel summary files. It also builds the folder file list that decides which recording is
' loaded. Selecting a list item sets Label1 to the full path, and ch移動FFT and Command4 call DTLood
' only when HARMDIM.LoodFile differs from it. ch移動FFT fills the bit-reversal and twiddle tables
' before calling FFT for each window, and uses HARMDIM.OutDT2 columns 0, 1 and 2 as current-frame,
' running-sum and running-peak storage.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Public Sub ch移動FFT()
		Dim TwoPi As Single
		Dim Pt, Pt_Max As Integer
		Dim Ai, Ar As Short
		Dim re, im As Single
		Dim DataD As Single
        Dim FFT_zahyou As Single
		Dim fn As Short
		Dim FFT_Max, loop_cou As Integer
		Dim FFT_N As Short
        Dim buf_p As Short
        Dim nyuuryoku(15) As Single
        Dim SampCnt As Integer

        ' Reload only when the selected path differs from the one recorded as loaded, so repeated
        ' runs on the same file skip reading it again.
        If HARMDIM.LoodFile <> Label1.Text Then
            DTLood()
        End If


        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Label10.Text = "データ解析中"
        Label10.Visible = True
        ' DoEvents lets the status label and wait cursor repaint before the long computation
        ' blocks the UI thread.
        Application.DoEvents()

        For buf_p = 0 To 15
            nyuuryoku(buf_p) = Val(Text3(buf_p).Text)
        Next buf_p

        FFT_N = Val(Text11.Text)
        ' Window length is 2 to the power in Text11, e.g. 10 gives 1024 samples.
        FFT_Max = 2 ^ FFT_N
        ' ReDim without Preserve clears the arrays, and the bit-reversal loop below needs Br to
        ' start at zero because it adds into it.
        ReDim HARMDIM.Br(FFT_Max)
        ReDim HARMDIM.Wr(FFT_Max / 2)
        ReDim HARMDIM.Wi(FFT_Max / 2)
        ReDim HARMDIM.FFTi(FFT_Max)
        ReDim HARMDIM.FFTr(FFT_Max)
        Dim FFT_v As Double
        Dim CSVstr As String
        Dim c_bun As Short
        Dim ch_hen As Short
        Dim oveflg As Short


        ' OutDT2 is reallocated only when it has fewer band rows than the current range needs or
        ' fewer than three columns. Summary file headers are rewritten only then, so they are
        ' created on the first run and whenever the band count grows.
        If Int((Val(Text10(1).Text) - Val(Text10(0).Text)) / Val(Text10(2).Text)) > UBound(HARMDIM.OutDT2, 1) Or UBound(HARMDIM.OutDT2, 2) < 2 Then
            ReDim HARMDIM.OutDT2((Val(Text10(1).Text) - Val(Text10(0).Text)) / Val(Text10(2).Text), 2)
            If AllSelFlg = 1 Then
                For ch_hen = 0 To HARMDIM.ChN
                    If Microsoft.VisualBasic.Right(HARMDIM.Path, 1) = "\" Then
                        FileOpen(3, HARMDIM.Path & "PQp-pDTch" & ch_hen + 1 & ".csv", OpenMode.Output)
                    Else
                        FileOpen(3, HARMDIM.Path & "\PQp-pDTch" & ch_hen + 1 & ".csv", OpenMode.Output)
                    End If
                    ' Print writes without a line break, so the header cells build up on one line
                    ' until PrintLine ends it.
                    Print(3, "ファイル名,日時")
                    If Check14.CheckState = CheckState.Checked Then

                        ' One less than the band count: a range of 0 to 10 kHz in steps of 1 gives
                        ' c_bun=10, which is 11 bands labelled 0 to 10 kHz, each with an average
                        ' and a maximum column.
                        c_bun = (Val(Text10(1).Text) - Val(Text10(0).Text)) / Val(Text10(2).Text)

                        For buf_p = 0 To c_bun
                            Print(3, "," & buf_p * Val(Text10(2).Text) + Val(Text10(0).Text) & "kHz(Ave)")
                            Print(3, "," & buf_p * Val(Text10(2).Text) + Val(Text10(0).Text) & "kHz(Max)")
                        Next buf_p

                    Else
                        ' Without Check14 the columns are FFT bin indices strictly inside the
                        ' range: 0 to 10 with step 1 gives Ar=1 and Ai=9. Each label is the index
                        ' times 1/Label38(0).
                        Ar = Int(Val(Text10(0).Text) / Val(Text10(2).Text)) + 1
                        Ai = Int(Val(Text10(1).Text) / Val(Text10(2).Text)) - 1

                        For buf_p = Ar To Ai
                            Print(3, "," & buf_p * (1 / Label38(0).Text) & "kHz(Ave)")
                            Print(3, "," & buf_p * (1 / Label38(0).Text) & "kHz(Max)")
                        Next buf_p

                    End If


                    PrintLine(3, "")
                    FileClose(3)
                Next ch_hen
            End If
        End If


        TwoPi = 2 * Math.PI
        ' Builds the bit-reversal permutation by adding each of Pt's FFT_N low bits at the
        ' mirrored weight, starting from FFT_Max/2. For FFT_N=3, Pt=1 (001) gives 4 (100) and Pt=6
        ' (110) gives 3 (011).
        For Pt = 0 To FFT_Max - 1
            Pt_Max = FFT_Max \ 2
            DataD = Pt
            For fn = 1 To FFT_N
                HARMDIM.Br(Pt) = HARMDIM.Br(Pt) + (DataD Mod 2) * Pt_Max
                DataD = DataD \ 2
                Pt_Max = Pt_Max \ 2
            Next fn
        Next Pt
        ' Twiddle factors for a forward transform, cos(-2πk/N) and sin(-2πk/N), for k from 0 to
        ' N/2.
        For Pt = 0 To FFT_Max / 2
            FFT_v = -TwoPi / FFT_Max * Pt
            HARMDIM.Wr(Pt) = Math.Cos(FFT_v)
            HARMDIM.Wi(Pt) = Math.Sin(FFT_v)
        Next Pt


        For ch_hen = 0 To HARMDIM.ChN

            ' The per-frame CSV name is Text5 up to its first dot plus "ch", the channel number
            ' and ".csv", e.g. "rec.MEM" gives "rec" followed by "ch1.csv".
            CSVstr = Mid(Text5.Text, 1, InStr(Text5.Text, ".") - 1) & "ch" & ch_hen + 1 & ".csv"
            Ar = Int(Val(Text10(0).Text) / Val(Text10(2).Text)) + 1
            Ai = Int(Val(Text10(1).Text) / Val(Text10(2).Text)) - 1
            If Check10.Checked = False Then
                FileOpen(2, CSVstr, OpenMode.Output)
                Print(2, "ms,オーバー")

                If Check14.CheckState = CheckState.Checked Then
                    c_bun = (Val(Text10(1).Text) - Val(Text10(0).Text)) / Val(Text10(2).Text)
                    For buf_p = 0 To c_bun
                        Print(2, "," & buf_p * Val(Text10(2).Text) + Val(Text10(0).Text) & "kHz")
                    Next buf_p

                Else
                    For buf_p = Ar To Ai
                        Print(2, "," & buf_p * (1 / Label38(0).Text) & "kHz")
                    Next buf_p
                End If

                PrintLine(2, "")
            End If

            ' The frame count is (LabSTim×1000 − Label38(0)) / Text12, truncated. Text12 is the
            ' step in ms, matching the "ms" column written for each frame.
            For loop_cou = 0 To Int((LabSTim.Text * 1000 - Label38(0).Text) / Val(Text12.Text)) - 1
                ' First sample of this window is Label21 times the elapsed ms over 1000, e.g.
                ' 100000 × 5 × 2 / 1000 = 1000.
                Pt = Label21.Text * Val(Text12.Text) * loop_cou / 1000

                oveflg = 0
                For Pt_Max = 0 To FFT_Max - 1
                    HARMDIM.FFTi(Pt_Max) = 0
                    ' Samples go in bit-reversed order so FFT receives them already permuted. Each
                    ' is scaled by chl and V_Div and divided by FFT_Max to normalise the
                    ' amplitude.
                    HARMDIM.FFTr(Pt_Max) = HARMDIM.Dt((HARMDIM.Br(Pt_Max)) + Pt, ch_hen) * (HARMDIM.chl(ch_hen)) / (V_Div.Text) / FFT_Max
                    ' Any raw sample in the window with magnitude 2047 or more sets this frame's
                    ' flag in the "オーバー" column.
                    If Math.Abs(HARMDIM.Dt((HARMDIM.Br(Pt_Max)) + Pt, ch_hen)) >= 2047 Then
                        oveflg = 1
                    End If
                Next Pt_Max


                FFT(FFT_Max, FFT_N, HARMDIM.FFTi, HARMDIM.FFTr)


                If Check14.CheckState = CheckState.Checked Then
                    For Pt_Max = 0 To FFT_Max / 2
                        FFT_zahyou = Label21.Text / Label38(1).Text * Pt_Max
                        ' Combines bin k with its mirror N−k. For real input these are conjugates,
                        ' so the magnitude is twice |X(k)|, the one-sided amplitude.
                        re = HARMDIM.FFTr(Pt_Max) + HARMDIM.FFTr(FFT_Max - Pt_Max)
                        im = HARMDIM.FFTi(FFT_Max - Pt_Max) - HARMDIM.FFTi(Pt_Max)


                        ' A half-band shift centres each band on its label. With low 0 and step 1
                        ' kHz, a bin at 1.4 kHz gives 1.9 and falls in band 1, while one at 0.4
                        ' kHz gives 0.9 and falls in band 0. Bins sharing a band are summed.
                        DataD = FFT_zahyou / 1000 + Val(Text10(2).Text) / 2
                        If DataD >= Val(Text10(0).Text) And DataD <= Val(Text10(1).Text) Then
                            fn = Int((DataD - Val(Text10(0).Text)) / Val(Text10(2).Text))
                            HARMDIM.OutDT2(fn, 0) = HARMDIM.OutDT2(fn, 0) + Math.Sqrt(im ^ 2 + re ^ 2)
                        End If
                    Next Pt_Max
                Else
                    For Pt_Max = Ar To Ai
                        re = HARMDIM.FFTr(Pt_Max) + HARMDIM.FFTr(FFT_Max - Pt_Max)
                        im = HARMDIM.FFTi(FFT_Max - Pt_Max) - HARMDIM.FFTi(Pt_Max)
                        ' Rows are offset by Ar, so the first bin in range sits at row 0.
                        HARMDIM.OutDT2(Pt_Max - Ar, 0) = Math.Sqrt(im ^ 2 + re ^ 2)
                    Next Pt_Max
                End If


                If Check10.Checked = False Then
                    Print(2, Val(Text12.Text) * loop_cou & "," & oveflg)
                End If

                ' SampCnt counts frames so the summary row can turn the running sum into an
                ' average.
                SampCnt = SampCnt + 1

                If Check14.CheckState = CheckState.Checked Then
                    c_bun = (Val(Text10(1).Text) - Val(Text10(0).Text)) / Val(Text10(2).Text)
                    For buf_p = 0 To c_bun
                        If Check10.Checked = False Then Print(2, "," & HARMDIM.OutDT2(buf_p, 0))
                        ' Column 1 sums over frames for the average and column 2 keeps the peak.
                        ' Column 0 is then cleared so the next frame's band sums start from zero.
                        HARMDIM.OutDT2(buf_p, 1) = HARMDIM.OutDT2(buf_p, 1) + HARMDIM.OutDT2(buf_p, 0)

                        If HARMDIM.OutDT2(buf_p, 2) < HARMDIM.OutDT2(buf_p, 0) Then
                            HARMDIM.OutDT2(buf_p, 2) = HARMDIM.OutDT2(buf_p, 0)
                        End If


                        HARMDIM.OutDT2(buf_p, 0) = 0
                    Next buf_p
                Else
                    For buf_p = Ar To Ai
                        If Check10.Checked = False Then Print(2, "," & HARMDIM.OutDT2(buf_p - Ar, 0))
                        HARMDIM.OutDT2(buf_p - Ar, 1) = HARMDIM.OutDT2(buf_p - Ar, 1) + HARMDIM.OutDT2(buf_p - Ar, 0)

                        If HARMDIM.OutDT2(buf_p - Ar, 2) < HARMDIM.OutDT2(buf_p - Ar, 0) Then
                            HARMDIM.OutDT2(buf_p - Ar, 2) = HARMDIM.OutDT2(buf_p - Ar, 0)
                        End If

                        HARMDIM.OutDT2(buf_p - Ar, 0) = 0
                    Next buf_p
                End If

                If Check10.Checked = False Then
                    PrintLine(2, "")
                End If
            Next loop_cou

            FileClose(2)
            If AllSelFlg = 1 Then
                If Microsoft.VisualBasic.Right(HARMDIM.Path, 1) = "\" Then
                    FileOpen(3, HARMDIM.Path & "PQp-pDTch" & ch_hen + 1 & ".csv", OpenMode.Append)
                Else
                    FileOpen(3, HARMDIM.Path & "\PQp-pDTch" & ch_hen + 1 & ".csv", OpenMode.Append)
                End If

                ' The summary row starts with a file name built from the last two characters of
                ' the date label, "D" and the time, followed by the combined date and time.
                Print(3, Microsoft.VisualBasic.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")
                Print(3, "," & System.DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))

                If Check14.CheckState = CheckState.Checked Then
                    c_bun = (Val(Text10(1).Text) - Val(Text10(0).Text)) / Val(Text10(2).Text)
                    For buf_p = 0 To c_bun
                        ' Average is the running sum divided by the frame count. Both
                        ' accumulators, and SampCnt below, are reset so the next channel starts
                        ' from zero.
                        Print(3, "," & HARMDIM.OutDT2(buf_p, 1) / SampCnt & "," & HARMDIM.OutDT2(buf_p, 2))
                        HARMDIM.OutDT2(buf_p, 1) = 0
                        HARMDIM.OutDT2(buf_p, 2) = 0

                    Next buf_p
                Else
                    For buf_p = Ar To Ai
                        Print(3, "," & HARMDIM.OutDT2(buf_p - Ar, 1) / SampCnt & "," & HARMDIM.OutDT2(buf_p - Ar, 2))
                        HARMDIM.OutDT2(buf_p - Ar, 1) = 0
                        HARMDIM.OutDT2(buf_p - Ar, 2) = 0

                    Next buf_p

                End If

                PrintLine(3, "")
                SampCnt = 0
                FileClose(3)
            End If

        Next ch_hen
        Label10.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        VB6.SetDefault(Command1, False)

    End Sub
	
	Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
		Dim ch_hen As Short
        Dim dlg1 As New OpenFileDialog
        Dim HEN_str As String

        dlg1.Title = "測定データの読み込み"
        dlg1.Filter = "メモハイ波形ファイル|*.MEM;*.WEV|実効値ファイル|*.RMS|すべてのファイル|*.*"


        If dlg1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Label10.Text = dlg1.FileName
            ' Path keeps its trailing separator, so a bare file name can be appended to it
            ' directly, as ListBox1's handler does.
            HARMDIM.Path = Mid(dlg1.FileName, 1, InStrRev(dlg1.FileName, System.IO.Path.DirectorySeparatorChar, -1))
            Label2.Text = HARMDIM.Path
            ' Pattern is the folder plus "*" plus up to four characters of extension, dot
            ' included, e.g. "*.MEM"; a file without one lists the whole folder.
            HEN_str = HARMDIM.Path & "*" & Microsoft.VisualBasic.Left(System.IO.Path.GetExtension(dlg1.FileName), 4)

            File_Change(Mid(dlg1.FileName, InStrRev(dlg1.FileName, System.IO.Path.DirectorySeparatorChar, -1) + 1))

            ReDim HARMDIM.FileName(0)
            HARMDIM.FileN_Max = 0
            ' Dir with a pattern returns the first match and Dir with no argument the next, ending
            ' with an empty string. That empty string is stored too, so after the loop FileN_Max
            ' points one past the last real name.
            HARMDIM.FileName(0) = Dir(HEN_str)
            If HARMDIM.FileName(0) <> "" Then
                Do
                    HARMDIM.FileN_Max = HARMDIM.FileN_Max + 1
                    ReDim Preserve HARMDIM.FileName(HARMDIM.FileN_Max)
                    HARMDIM.FileName(HARMDIM.FileN_Max) = Dir
                    If HARMDIM.FileName(HARMDIM.FileN_Max) = "" Then
                        Exit Do
                    End If
                Loop
            End If


            ' Steps back over the trailing empty entry: three matches give names at 0–2 and "" at
            ' 3, so FileN_Max becomes 2. No matches leave −1 and an empty list.
            HARMDIM.FileN_Max = HARMDIM.FileN_Max - 1
            ListBox1.Items.Clear()
            For ch_hen = 0 To HARMDIM.FileN_Max
                ListBox1.Items.Add((HARMDIM.FileName(ch_hen)))
            Next ch_hen
            ' Command3 is enabled only when the folder holds more than one matching file.
            If HARMDIM.FileN_Max > 0 Then Command3.Enabled = True


            ' Selecting the opened file raises SelectedIndexChanged, which sets Label1 to its full
            ' path.
            ListBox1.SelectedItem = Mid(dlg1.FileName, InStrRev(dlg1.FileName, System.IO.Path.DirectorySeparatorChar, -1) + 1)


        End If
	End Sub
	
	Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Label1 holds the full path that is compared against HARMDIM.LoodFile before any
        ' analysis.
        Label1.Text = HARMDIM.Path & ListBox1.SelectedItem
        File_Change(ListBox1.SelectedItem)
    End Sub

    Private Sub Command4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command4.Click
        ' Brings HARMDIM's data in line with the selected file before switching to Form02 and
        ' hiding this form.
        If HARMDIM.LoodFile <> Label1.Text Then
            DTLood()
        End If

        Form02.Show()
        Me.Hide()
    End Sub




End Class
