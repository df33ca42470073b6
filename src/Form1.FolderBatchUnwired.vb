' Batch-converts the measurement files listed in HARMDIM.FileName into summary CSV files under
' HARMDIM.Path. For each file it calls File_Change and then Command1_Click, and afterwards reads
' form-level arrays such as VAMm, IAMm, OutDT2, OutDT and TokeiCunt to write to file number 3. In
' the per-file modes, the first file with data opens the output and writes the header, and later
' files add rows in the same column order. In the hourly-statistics modes, files only feed OutDT
' and TokeiCunt, and one table is written after the last file.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Converts HARMDIM.FileName(0) through FileName(FileN_Max) into one CSV. The first file with
    ''' data writes the header and the first row. Later files append rows to file number 3, which
    ''' stays open until the end of this method.
    ''' </summary>
    Private Sub Command3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Suffixes for the three statistics: index 0 is the average, 1 the maximum and 2 the
        ' minimum. This matches the last index of VAMm, IAMm and the three-phase arrays as they
        ' are written below.
        Dim str(2) As String
        str(0) = "(Ave)"
        str(1) = "(Max)"
        str(2) = "(min)"
        HARMDIM.chk = 0
        AllSelFlg = 1
        File_Change(HARMDIM.FileName(0))
        ' A zero-length file writes no header and no first row; the next file with data does.
        Dim leng As Integer = FileLen(Label1.Text)
        ' r indexes FileName and starts at 0. After the search it points at the first file with
        ' data, or at FileN_Max if every listed file is empty.
        Dim j, k, l, r As Short
        ' With FileN_Max = 3 and files 0 and 1 empty, the loop stops at r = 2 with leng above
        ' zero. The length is always taken from the path in Label1.Text after each File_Change
        ' call.
        Do While leng = 0 And r < HARMDIM.FileN_Max
            r = r + 1
            File_Change(HARMDIM.FileName(r))
            leng = FileLen(Label1.Text)
        Loop
        Dim y As Short
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        Label10.Text = "データ変換中"
        Label10.Visible = True
        ' DoEvents lets the cursor and the "converting data" label repaint before the long
        ' conversion starts.
        System.Windows.Forms.Application.DoEvents()
        ' When every listed file is empty, nothing is opened here, and the later loop has no index
        ' left to visit.
        If leng > 0 Then
            If Option2(0).Checked Then
                ' Command1_Click runs for the first file before anything is written. The row below
                ' then reads VAMm, IAMm, PAMm, QAMm and the three-phase arrays.
                Command1_Click(Command1, New System.EventArgs())

                ' A backslash is inserted only when Path lacks one, so Path with or without a
                ' trailing separator names the same file. Output mode replaces any existing file.
                If VB.Right(HARMDIM.Path, 1) = "\" Then
                    FileOpen(3, HARMDIM.Path + "PQp-pDT.csv", OpenMode.Output)
                Else
                    FileOpen(3, HARMDIM.Path & "\PQp-pDT.csv", OpenMode.Output)
                End If
                Print(3, "ファイル名,測定日時, V(Ave),V(Max),V(min)")
                ' There are Yuko \ 2 - 1 harmonic column groups. With Yuko = 10 that is l = 1 to
                ' 4, and the data loops use y = 0 to Yuko \ 2 - 2, which covers the same four
                ' groups.
                For l = 1 To HARMDIM.Yuko \ 2 - 1
                    Print(3, ",I" & l & "(Ave),I" & l & "(Max),I" & l & "(min),P" & l & "(Ave),P" & l & "(Max),P" & l & "(min),Q" & l & "(Ave),Q" & l & "(Max),Q" & l & "(min)")
                Next
                ' Three-phase columns come in three blocks: all averages, then all maxima, then
                ' all minima. Each block holds V, then I, P and Q per harmonic, and the data rows
                ' below follow this nesting.
                If Check6.CheckState = 1 Then
                    For j = 0 To 2
                        ' When Option3(0) is checked, the voltages are labelled line to line (uv,
                        ' vw, uw); otherwise they are labelled per phase.
                        If Option3(0).Checked Then
                            Print(3, ",Vuv" & str(j) & ",Vvw" & str(j) & ",Vuw" & str(j))
                        Else
                            Print(3, ",Vu" & str(j) & ",Vv" & str(j) & ",Vw" & str(j))
                        End If
                        For l = 1 To HARMDIM.Yuko \ 2 - 1
                            Print(3, ",Iu" & l & str(j) & ",Iv" & l & str(j) & ",Iw" & l & str(j) & ",Pu" & l & str(j) & ",Pv" & l & str(j) & ",Pw" & l & str(j) & ",Qu" & l & str(j) & ",Qv" & l & str(j) & ",Qw" & l & str(j))
                        Next
                    Next
                End If
                If Check5.CheckState = 1 Then
                    Print(3, ",f平均,f最大,f最小,f標準偏差")
                    ' These are 201 frequency columns from 49 to 51 in steps of 0.01: j = -100
                    ' gives 49, j = 0 gives 50 and j = 100 gives 51.
                    For j = -100 To 100
                        Print(3, "," & j / 100 + 50)
                    Next
                End If
                ' Print adds no line end, so the whole header stays on one line until this
                ' PrintLine.
                PrintLine(3, "")
                ' The first cell is a file name rebuilt from the last two characters of Label15(0)
                ' and the time in Label15(1). For example, a date text ending in 05 with time
                ' 13:45:20 gives 05D13-45-20.csv.
                Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")
                ' TimeValue gives a value under one day, whose OA serial is just the day fraction.
                ' Adding it to the date's serial joins date and time into one timestamp.
                Print(3, "," & DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                ' Element 0 is divided by AveCunt to give the average, while elements 1 and 2 are
                ' printed as stored.
                Print(3, "," & VAMm(0) / AveCunt)
                For j = 1 To 2
                    Print(3, "," & VAMm(j))
                Next

                For y = 0 To HARMDIM.Yuko \ 2 - 2
                    Print(3, "," & IAMm(y, 0) / AveCunt)
                    For j = 1 To 2
                        Print(3, "," & IAMm(y, j))
                    Next
                    Print(3, "," & PAMm(y, 0) / AveCunt)
                    For j = 1 To 2
                        Print(3, "," & PAMm(y, j))
                    Next
                    Print(3, "," & QAMm(y, 0) / AveCunt)
                    For j = 1 To 2
                        Print(3, "," & QAMm(y, j))
                    Next
                Next y

                If Check6.CheckState = 1 Then
                    For k = 0 To 2
                        Print(3, "," & V3AMm(k, 0) / AveCunt)
                    Next
                    For y = 0 To HARMDIM.Yuko \ 2 - 2
                        For k = 0 To 2
                            Print(3, "," & I3AMm(k, y, 0) / AveCunt)
                        Next
                        For k = 0 To 2
                            Print(3, "," & P3AMm(k, y, 0) / AveCunt)
                        Next
                        For k = 0 To 2
                            Print(3, "," & Q3AMm(k, y, 0) / AveCunt)
                        Next
                    Next
                    For j = 1 To 2

                        For k = 0 To 2
                            Print(3, "," & V3AMm(k, j))
                        Next

                        For y = 0 To HARMDIM.Yuko \ 2 - 2
                            For k = 0 To 2
                                Print(3, "," & I3AMm(k, y, j))
                            Next
                            For k = 0 To 2
                                Print(3, "," & P3AMm(k, y, j))
                            Next
                            For k = 0 To 2
                                Print(3, "," & Q3AMm(k, y, j))
                            Next
                        Next
                    Next j
                End If

                PrintLine(3, "")
            ElseIf Option2(1).Checked = True And Check11.CheckState <> 1 Then
                If RmsFrg <> 0 Then

                    ' OutDT2 is cleared to 32 rows by 3 columns. Rows j*2 and j*2+1 hold the Max
                    ' and min series of channel j, and the column is Ave, Max or min, as the
                    ' header names them.
                    ReDim HARMDIM.OutDT2(31, 2)
                    Command1_Click(Command1, New System.EventArgs())
                    If VB.Right(HARMDIM.Path, 1) = "\" Then
                        FileOpen(3, HARMDIM.Path + "Rms統計DT.csv", OpenMode.Output)
                    Else
                        FileOpen(3, HARMDIM.Path & "\Rms統計DT.csv", OpenMode.Output)
                    End If
                    Print(3, "ファイル名,測定日時")
                    ' Only channels whose Label14 entry, looked up through HARMDIM.Ch, is enabled
                    ' get columns. The data loops use the same test, so header and rows stay
                    ' aligned.
                    For j = 0 To 15
                        If Label14(HARMDIM.Ch(j)).Enabled = True Then
                            ' The channel name is the text of Label12(j) before the first ﾚ found
                            ' from the fourth character on.
                            Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "Max(Ave)," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "min(Ave)")
                            Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "Max(Max)," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "min(Max)")
                            Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "Max(min)," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "min(min)")
                        End If
                    Next
                    PrintLine(3, "")

                    Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")
                    Print(3, "," & DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                    For j = 0 To 15
                        If Label14(HARMDIM.Ch(j)).Enabled = True Then
                            For k = 0 To 2
                                Print(3, "," & HARMDIM.OutDT2(j * 2, k) & "," & HARMDIM.OutDT2(j * 2 + 1, k))
                            Next k
                        End If
                    Next j
                    PrintLine(3, "")

                Else

                    ' With RmsFrg zero, Command1_Click still runs but no file is opened, and no
                    ' rows are written for any file.
                    Command1_Click(Command1, New System.EventArgs())
                End If

            ElseIf Option2(1).Checked = True And Option1(3).Checked = True And Check11.CheckState = 1 Then
                ' Hourly statistics use 8785 slots, hours 0 to 8784 counted from the start of the
                ' year in Text6, which is enough for 366 days of 24 hours. Each channel takes two
                ' rows, as in OutDT2. The arrays are sized only here, for the first file.
                ReDim HARMDIM.OutDT(8784, 31, 2)
                ReDim HARMDIM.TokeiCunt(8784)
                Command1_Click(Command1, New System.EventArgs())
            ElseIf Option2(1).Checked = True And Option1(4).Checked = True And Check11.CheckState = 1 Then
                ' This is the same hourly layout with one row per channel, written later as a
                ' single Ave, Max, min triple.
                ReDim HARMDIM.OutDT(8784, 15, 2)
                ReDim HARMDIM.TokeiCunt(8784)
                Command1_Click(Command1, New System.EventArgs())
            Else
                ' In any other mode, OutDT2 is shrunk to one element and this method writes no
                ' file.
                ReDim HARMDIM.OutDT2(0, 0)
                Command1_Click(Command1, New System.EventArgs())
            End If
        End If

        ' These rows go into the file opened for the first file with data and must keep its
        ' column order.
        If HARMDIM.FileN_Max > 0 Then

            ' The loop resumes after the first file with data. If the search reached FileN_Max, r
            ' + 1 exceeds the bound and no iteration runs.
            For r = r + 1 To HARMDIM.FileN_Max
                Application.DoEvents()
                File_Change(HARMDIM.FileName(r))
                leng = FileLen(Label1.Text)
                If leng > 0 Then

                    ' chk is reset before each file, as it was before the first one.
                    HARMDIM.chk = 0
                    ' A file is skipped when Command1 is disabled and Check10 is unchecked;
                    ' Command1_Click does not run for it.
                    If Command1.Enabled = False And Check10.Checked = False Then

                    Else
                        ' In the hourly modes neither branch below matches. Such a file reaches
                        ' the output only through what is left in OutDT and TokeiCunt.
                        Command1_Click(Command1, New System.EventArgs())
                        If Option2(0).Checked Then
                            Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")
                            Print(3, "," & DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                            Print(3, "," & VAMm(0) / AveCunt)
                            For j = 1 To 2
                                Print(3, "," & VAMm(j))
                            Next

                            For y = 0 To HARMDIM.Yuko \ 2 - 2
                                Print(3, "," & IAMm(y, 0) / AveCunt)
                                For j = 1 To 2
                                    Print(3, "," & IAMm(y, j))
                                Next
                                Print(3, "," & PAMm(y, 0) / AveCunt)
                                For j = 1 To 2
                                    Print(3, "," & PAMm(y, j))
                                Next
                                Print(3, "," & QAMm(y, 0) / AveCunt)
                                For j = 1 To 2
                                    Print(3, "," & QAMm(y, j))
                                Next
                            Next y

                            If Check6.CheckState = 1 Then
                                For k = 0 To 2
                                    Print(3, "," & V3AMm(k, 0) / AveCunt)
                                Next
                                For y = 0 To HARMDIM.Yuko \ 2 - 2
                                    For k = 0 To 2
                                        Print(3, "," & I3AMm(k, y, 0) / AveCunt)
                                    Next
                                    For k = 0 To 2
                                        Print(3, "," & P3AMm(k, y, 0) / AveCunt)
                                    Next
                                    For k = 0 To 2
                                        Print(3, "," & Q3AMm(k, y, 0) / AveCunt)
                                    Next
                                Next
                                For j = 1 To 2

                                    For k = 0 To 2
                                        Print(3, "," & V3AMm(k, j))
                                    Next

                                    For y = 0 To HARMDIM.Yuko \ 2 - 2
                                        For k = 0 To 2
                                            Print(3, "," & I3AMm(k, y, j))
                                        Next
                                        For k = 0 To 2
                                            Print(3, "," & P3AMm(k, y, j))
                                        Next
                                        For k = 0 To 2
                                            Print(3, "," & Q3AMm(k, y, j))
                                        Next
                                    Next
                                Next j
                            End If

                            PrintLine(3, "")
                        ElseIf Option2(1).Checked = True And Check11.CheckState <> 1 Then
                            ' These rows follow the same channel test and OutDT2 layout as the
                            ' header written for the first file.
                            If RmsFrg <> 0 Then

                                Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")
                                Print(3, "," & DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                                For j = 0 To 15
                                    If Label14(HARMDIM.Ch(j)).Enabled = True Then
                                        For k = 0 To 2
                                            Print(3, "," & HARMDIM.OutDT2(j * 2, k) & "," & HARMDIM.OutDT2(j * 2 + 1, k))
                                        Next k
                                    End If
                                Next j
                                PrintLine(3, "")

                            End If
                        End If
                    End If
                End If
            Next
        End If

        ' The hourly table is written once, after all files are processed. File number 3 is opened
        ' fresh here, since the hourly branches opened nothing earlier.
        If Option2(1).Checked = True And Option1(3).Checked = True And Check11.CheckState = 1 Then

            If VB.Right(HARMDIM.Path, 1) = "\" Then
                FileOpen(3, HARMDIM.Path + "Rms時刻統計DT.csv", OpenMode.Output)
            Else
                FileOpen(3, HARMDIM.Path & "\Rms時刻統計DT.csv", OpenMode.Output)
            End If
            Print(3, "測定日時")
            For j = 0 To 15
                If Label14(HARMDIM.Ch(j)).Enabled = True Then
                    Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "Max(Ave)," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "min(Ave)")
                    Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "Max(Max)," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "min(Max)")
                    Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "Max(min)," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "min(min)")
                End If
            Next
            ' The trailing n column holds TokeiCunt for that hour.
            PrintLine(3, ",n")
            For l = 0 To 8784

                ' Hours with a zero count are left out, which also keeps the divisions below from
                ' using zero.
                If HARMDIM.TokeiCunt(l) > 0 Then

                    ' Hour index l becomes a timestamp l/24 days after the first day of the year
                    ' in Text6; for example, l = 25 gives 01:00 on the second day.
                    Print(3, DateTime.FromOADate(DateSerial(CInt(Text6.Text), 1, 1).ToOADate + l / 24))
                    For j = 0 To 15
                        If Label14(HARMDIM.Ch(j)).Enabled = True Then
                            k = 0
                            ' Element 0 is divided by TokeiCunt(l) to give the hourly average,
                            ' while elements 1 and 2 are written as stored.
                            Print(3, "," & HARMDIM.OutDT(l, j * 2, k) / HARMDIM.TokeiCunt(l) & "," & HARMDIM.OutDT(l, j * 2 + 1, k) / HARMDIM.TokeiCunt(l))
                            For k = 1 To 2
                                Print(3, "," & HARMDIM.OutDT(l, j * 2, k) & "," & HARMDIM.OutDT(l, j * 2 + 1, k))
                            Next k
                        End If

                    Next j
                    PrintLine(3, "," & HARMDIM.TokeiCunt(l))
                End If

            Next
            FileClose(3)
        ElseIf Option2(1).Checked = True And Option1(4).Checked = True And Check11.CheckState = 1 Then
            ' This is the single-row-per-channel variant of the hourly table, with three columns
            ' per channel instead of six.
            If VB.Right(HARMDIM.Path, 1) = "\" Then
                FileOpen(3, HARMDIM.Path + "時刻統計DT.csv", OpenMode.Output)
            Else
                FileOpen(3, HARMDIM.Path & "\時刻統計DT.csv", OpenMode.Output)
            End If
            Print(3, "測定日時")
            For j = 0 To 15
                If Label14(HARMDIM.Ch(j)).Enabled = True Then
                    Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "(Ave)")
                    Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "(Max)")
                    Print(3, "," & VB.Mid(Label12(j).Text, 1, InStr(4, Label12(j).Text, "ﾚ") - 1) & "(min)")
                End If
            Next
            PrintLine(3, ",n")

            For l = 0 To 8784
                If HARMDIM.TokeiCunt(l) > 0 Then
                    Print(3, DateTime.FromOADate(DateSerial(CInt(Text6.Text), 1, 1).ToOADate + l / 24))
                    For j = 0 To 15
                        If Label14(HARMDIM.Ch(j)).Enabled = True Then
                            k = 0
                            ' OutDT(l, j, 0) over TokeiCunt(l) is the average of channel j for
                            ' that hour.
                            Print(3, "," & HARMDIM.OutDT(l, j, k) / HARMDIM.TokeiCunt(l))
                            For k = 1 To 2
                                Print(3, "," & HARMDIM.OutDT(l, j, k))
                            Next k
                        End If

                    Next j
                    PrintLine(3, "," & HARMDIM.TokeiCunt(l))
                End If
            Next
            FileClose(3)
        End If

        Label10.Visible = False
        Cursor = System.Windows.Forms.Cursors.Default
        ' The per-file output stays open through the loop over later files and is closed only
        ' here. The hourly tables were closed where they were written.
        If Option2(0).Checked Or (Option2(1).Checked And RmsFrg <> 0) Then FileClose(3)
        ' AllSelFlg, set to 1 at the start, goes back to 0 once the batch is done.
        AllSelFlg = 0
    End Sub
End Class
