' Runs a batch conversion over the measurement files FileName(0) to FileName(FileN_Max). Each file
' goes through File_Change and then Command1_Click, and the results are written as CSV files under
' Path. After each Command1_Click call the handler prints module-level arrays (VAMm, IAMm, PAMm,
' QAMm, the three-phase arrays, OutDT2, or OutDT with TokeiCunt), so OutDT2, OutDT and TokeiCunt
' are resized here before the first call. In the per-file modes, file number 3 stays open for the
' whole loop and gets one row per file. In the hourly modes nothing is printed until every file
' has been read, and then the hour slots are written out in one pass.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	
    ''' <summary>
    ''' Converts the file in FileName(0) and then FileName(1) to FileName(FileN_Max), writing one
    ''' CSV row per file through file number 3. The mode comes from Option2, Option1 and Check11.
    ''' The first file with data also opens the output file and writes the header, so later files
    ''' only append rows.
    ''' </summary>
    Private Sub Command3_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Command3.Click
        ' Labels for the three statistics, indexed the same way as the last index of the arrays: 0
        ' is the average, 1 the maximum and 2 the minimum.
        Dim StatSuffix(2) As String
        Dim i As Short
        Dim n_c, j As Short
        Dim FileIndex As Short
        Dim FileLength As Integer
        Dim HourSlot As Short
        Dim k As Short
        Dim VK As Short

        StatSuffix(0) = "(Ave)"
        StatSuffix(1) = "(Max)"
        StatSuffix(2) = "(min)"

        ' HARMDIM.chk is cleared here for the first file and again inside the loop for each later
        ' file with data.
        HARMDIM.chk = 0

        ' AllSelFlg stays at 1 for the whole batch and is set back to 0 only at the end of this
        ' handler.
        AllSelFlg = 1

        Call File_Change(FileName(0))

        ' FileLength is the length of the file named in Label1 after File_Change. Zero-length
        ' files at the front are passed over, so the first file with data opens the output.
        FileLength = FileLen(Label1.Text)
        ' FileIndex starts at 0 because Short locals default to zero. If every file up to
        ' FileN_Max is empty, the loop ends with FileIndex = FileN_Max and FileLength = 0. No
        ' output is opened, and the later For loop, which starts at FileN_Max + 1, runs zero
        ' times.
        Do While FileLength = 0 And FileIndex < FileN_Max
            FileIndex = FileIndex + 1
            Call File_Change(FileName(FileIndex))
            FileLength = FileLen(Label1.Text)
        Loop

        ' The wait cursor and status label are set before the long work, and DoEvents lets them
        ' paint before the first conversion blocks the UI thread.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Label10.Text = "データ変換中"
        Label10.Visible = True
        Application.DoEvents()

        If FileLength > 0 Then
            ' The per-file summary mode: one row per file with voltage, then current, active and
            ' reactive power blocks for each channel.
            If Option2(0).Checked = True Then
                Call Command1_Click(Command1, New System.EventArgs())
                ' Path may or may not end in a backslash, so the separator is added only when it
                ' is missing; the same test repeats for every output file.
                If VB.Right(Path, 1) = "\" Then
                    FileOpen(3, Path & "PQp-pDT.csv", OpenMode.Output)
                Else
                    FileOpen(3, Path & "\PQp-pDT.csv", OpenMode.Output)
                End If
                Print(3, "ファイル名,測定日時, V(Ave),V(Max),V(min)")
                ' Yuko \ 2 - 1 channels get header blocks. With Yuko = 8 this gives 8 \ 2 - 1 = 3,
                ' so I1..I3, P1..P3 and Q1..Q3 are printed. The data loops run n_c from 0 to Yuko
                ' \ 2 - 2 = 2, which gives the same three channels.
                For i = 1 To Yuko \ 2 - 1
                    Print(3, ",I" & i & "(Ave),I" & i & "(Max),I" & i & "(min)," & "P" & i & "(Ave),P" & i & "(Max),P" & i & "(min)," & "Q" & i & "(Ave),Q" & i & "(Max),Q" & i & "(min)")
                Next

                If Check6.CheckState = 1 Then
                    For i = 0 To 2
                        ' Option3(0) selects line-pair names (uv, vw, uw) for the three voltage
                        ' columns; otherwise per-phase names are used.
                        If Option3(0).Checked = True Then
                            Print(3, ",Vuv" & StatSuffix(i) & ",Vvw" & StatSuffix(i) & ",Vuw" & StatSuffix(i))
                        Else
                            Print(3, ",Vu" & StatSuffix(i) & ",Vv" & StatSuffix(i) & ",Vw" & StatSuffix(i))
                        End If

                        For j = 1 To Yuko \ 2 - 1
                            Print(3, ",Iu" & j & StatSuffix(i) & ",Iv" & j & StatSuffix(i) & ",Iw" & j & StatSuffix(i) & "," & "Pu" & j & StatSuffix(i) & ",Pv" & j & StatSuffix(i) & ",Pw" & j & StatSuffix(i) & "," & "Qu" & j & StatSuffix(i) & ",Qv" & j & StatSuffix(i) & ",Qw" & j & StatSuffix(i))
                        Next
                    Next
                End If
                If Check5.CheckState = 1 Then
                    Print(3, ",f平均,f最大,f最小,f標準偏差")
                    ' Adds 201 columns labelled from 49 to 51 in steps of 0.01. VK = -100 gives
                    ' -100 / 100 + 50 = 49, and VK = 100 gives 51; the / makes this a floating
                    ' division.
                    For VK = -100 To 100
                        Print(3, "," & (VK / 100 + 50))
                    Next
                End If
                ' Print leaves the line open, so every fragment before this PrintLine starts with
                ' a comma and the whole header becomes one CSV row.
                PrintLine(3, "")
                ' Builds the first cell from the last two characters of Label15(0) and the time in
                ' Label15(1). For example, a date ending in 15 with a time of 09:05:30 gives
                ' 15D09-05-30.csv.
                Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")

                ' Adding the OLE date of the day and the OLE fraction of the time gives one
                ' timestamp for the measurement-time cell.
                Print(3, "," & System.DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                ' Index 0 of each statistics array is divided by AveCunt to give the average,
                ' while indices 1 and 2 are written as they are for Max and min.
                Print(3, "," & VAMm(0) / AveCunt)
                For i = 1 To 2
                    Print(3, "," & VAMm(i))
                Next
                For n_c = 0 To Yuko \ 2 - 2
                    Print(3, "," & IAMm(n_c, 0) / AveCunt)
                    For i = 1 To 2
                        Print(3, "," & IAMm(n_c, i))
                    Next
                    Print(3, "," & PAMm(n_c, 0) / AveCunt)
                    For i = 1 To 2
                        Print(3, "," & PAMm(n_c, i))
                    Next
                    Print(3, "," & QAMm(n_c, 0) / AveCunt)
                    For i = 1 To 2
                        Print(3, "," & QAMm(n_c, i))
                    Next
                Next

                ' All averages come first, then Max, then min, mirroring the header loop where
                ' StatSuffix is outermost.
                If Check6.CheckState = 1 Then
                    For j = 0 To 2
                        Print(3, "," & V3AMm(j, 0) / AveCunt)
                    Next
                    For n_c = 0 To Yuko \ 2 - 2
                        For k = 0 To 2
                            Print(3, "," & I3AMm(k, n_c, 0) / AveCunt)
                        Next k

                        For k = 0 To 2
                            Print(3, "," & P3AMm(k, n_c, 0) / AveCunt)
                        Next k

                        For k = 0 To 2
                            Print(3, "," & Q3AMm(k, n_c, 0) / AveCunt)
                        Next k
                    Next
                    For i = 1 To 2
                        For j = 0 To 2
                            Print(3, "," & V3AMm(j, i))
                        Next j
                        For n_c = 0 To Yuko \ 2 - 2
                            For k = 0 To 2
                                Print(3, "," & I3AMm(k, n_c, i))
                            Next k
                            For k = 0 To 2
                                Print(3, "," & P3AMm(k, n_c, i))
                            Next k
                            For k = 0 To 2
                                Print(3, "," & Q3AMm(k, n_c, i))
                            Next k
                        Next
                    Next
                End If
                PrintLine(3, "")
            ElseIf Option2(1).Checked = True And Check11.CheckState <> 1 Then   'Rms統計情報DT

                ' When RmsFrg is 0, Command1_Click still runs but no file is opened. The rows
                ' inside the loop and the final FileClose are skipped under the same condition.
                If RmsFrg <> 0 Then

                    ' 32 rows hold two values for each of the 16 channels: row i * 2 is written
                    ' under the Max heading and row i * 2 + 1 under the min heading. The second
                    ' index picks Ave, Max or min. It is resized before Command1_Click so the
                    ' printing below reads freshly sized storage.
                    ReDim OutDT2(31, 2)

                    Call Command1_Click(Command1, New System.EventArgs())
                    If VB.Right(Path, 1) = "\" Then
                        FileOpen(3, Path & "Rms統計DT.csv", OpenMode.Output)
                    Else
                        FileOpen(3, Path & "\Rms統計DT.csv", OpenMode.Output)
                    End If
                    Print(3, "ファイル名,測定日時")
                    ' Only channels whose Label14 entry, found through Ch(i), is enabled get
                    ' columns. The data loops apply the same test, so headings and values stay
                    ' aligned.
                    For i = 0 To 15
                        If Label14(Ch(i)).Enabled = True Then
                            ' The column name is the text of Label12(i) before the first ﾚ found
                            ' from position 4. The label must contain that character at or after
                            ' position 4, or Mid receives a negative length and raises an error.
                            Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max(Ave)," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min(Ave)")
                            Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max(Max)," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min(Max)")
                            Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max(min)," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min(min)")
                        End If
                    Next i
                    PrintLine(3, "")
                    Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")

                    Print(3, "," & System.DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                    For i = 0 To 15
                        If Label14(Ch(i)).Enabled = True Then
                            For j = 0 To 2
                                ' For each channel, the Max/min pair is written for Ave, then for
                                ' Max, then for min, matching the three header Print calls above.
                                Print(3, "," & OutDT2(i * 2 + 0, j) & "," & OutDT2(i * 2 + 1, j))
                            Next j
                        End If
                    Next i

                    PrintLine(3, "")
                Else
                    Call Command1_Click(Command1, New System.EventArgs())
                End If
            ElseIf Option2(1).Checked = True And Option1(3).Checked = True And Check11.CheckState = 1 Then   'Rms時刻統計情報DT
                ' 366 * 24 = 8784, so the slots run from 0 to 8784 and cover a leap year. ReDim
                ' without Preserve gives zeroed arrays, so totals and counts from an earlier batch
                ' are dropped before Command1_Click runs.
                ReDim OutDT(366 * 24, 31, 2)
                ReDim TokeiCunt(366 * 24)

                Call Command1_Click(Command1, New System.EventArgs())
            ElseIf Option2(1).Checked = True And Option1(4).Checked = True And Check11.CheckState = 1 Then   'Rms時刻統計情報DT
                ' Same slot layout as above, but with one value per channel instead of a Max/min
                ' pair, so 16 channel rows are enough.
                ReDim OutDT(366 * 24, 15, 2)
                ReDim TokeiCunt(366 * 24)


                Call Command1_Click(Command1, New System.EventArgs())
            Else
                ' Any other mode gets a one-element OutDT2 and writes nothing here.
                ReDim OutDT2(0, 0)
                Call Command1_Click(Command1, New System.EventArgs())
            End If
        End If

        ' Rows for the remaining files are appended to file number 3, which handling the first
        ' file with data opened.
        If FileN_Max > 0 Then
            ' Continues from the file after the one that opened the output. In the hourly modes
            ' neither printing branch below matches, so only Command1_Click runs and the results
            ' build up until after the loop.
            For FileIndex = FileIndex + 1 To FileN_Max
                System.Windows.Forms.Application.DoEvents()
                Call File_Change(FileName(FileIndex))
                FileLength = FileLen(Label1.Text)

                If FileLength > 0 Then
                    HARMDIM.chk = 0

                    ' The empty Then branch skips the file when Command1 is disabled and Check10
                    ' is unchecked; checking Check10 forces every file to be processed.
                    If Command1.Enabled = False And Check10.Checked = False Then
                    Else
                        Call Command1_Click(Command1, New System.EventArgs())
                        ' This row layout copies the first-file row exactly. Both copies must
                        ' change together, or later rows will no longer line up under the header.
                        If Option2(0).Checked = True Then
                            Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")

                            Print(3, "," & System.DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                            Print(3, "," & VAMm(0) / AveCunt)
                            For i = 1 To 2
                                Print(3, "," & VAMm(i))
                            Next
                            For n_c = 0 To Yuko \ 2 - 2
                                Print(3, "," & IAMm(n_c, 0) / AveCunt)
                                For i = 1 To 2
                                    Print(3, "," & IAMm(n_c, i))
                                Next
                                Print(3, "," & PAMm(n_c, 0) / AveCunt)
                                For i = 1 To 2
                                    Print(3, "," & PAMm(n_c, i))
                                Next
                                Print(3, "," & QAMm(n_c, 0) / AveCunt)
                                For i = 1 To 2
                                    Print(3, "," & QAMm(n_c, i))
                                Next
                            Next

                            If Check6.CheckState = 1 Then
                                For j = 0 To 2
                                    Print(3, "," & V3AMm(j, 0) / AveCunt)
                                Next
                                For n_c = 0 To Yuko \ 2 - 2
                                    For k = 0 To 2
                                        Print(3, "," & I3AMm(k, n_c, 0) / AveCunt)
                                    Next k

                                    For k = 0 To 2
                                        Print(3, "," & P3AMm(k, n_c, 0) / AveCunt)
                                    Next k

                                    For k = 0 To 2
                                        Print(3, "," & Q3AMm(k, n_c, 0) / AveCunt)
                                    Next k
                                Next
                                For i = 1 To 2
                                    For j = 0 To 2
                                        Print(3, "," & V3AMm(j, i))
                                    Next j
                                    For n_c = 0 To Yuko \ 2 - 2
                                        For k = 0 To 2
                                            Print(3, "," & I3AMm(k, n_c, i))
                                        Next k
                                        For k = 0 To 2
                                            Print(3, "," & P3AMm(k, n_c, i))
                                        Next k
                                        For k = 0 To 2
                                            Print(3, "," & Q3AMm(k, n_c, i))
                                        Next k
                                    Next
                                Next
                            End If
                            PrintLine(3, "")
                        ElseIf Option2(1).Checked = True And Check11.CheckState <> 1 Then   'Rms統計情報DT
                            ' Uses the same RmsFrg test as the first file, so rows are only
                            ' appended when the output was opened.
                            If RmsFrg <> 0 Then
                                Print(3, VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv")

                                Print(3, "," & System.DateTime.FromOADate(DateValue(Label15(0).Text).ToOADate + TimeValue(Label15(1).Text).ToOADate))
                                For i = 0 To 15
                                    If Label14(Ch(i)).Enabled = True Then
                                        For j = 0 To 2
                                            Print(3, "," & OutDT2(i * 2 + 0, j) & "," & OutDT2(i * 2 + 1, j))
                                        Next j
                                    End If
                                Next i

                                PrintLine(3, "")
                            End If

                        End If
                    End If

                End If
            Next
        End If

        ' The hourly file is opened only after every file has been read. Number 3 is free here
        ' because the hourly modes never opened it above.
        If Option2(1).Checked = True And Option1(3).Checked = True And Check11.CheckState = 1 Then   'Rms時刻統計情報DT
            If VB.Right(Path, 1) = "\" Then
                FileOpen(3, Path & "Rms時刻統計DT.csv", OpenMode.Output)
            Else
                FileOpen(3, Path & "\Rms時刻統計DT.csv", OpenMode.Output)
            End If
            Print(3, "測定日時")
            For i = 0 To 15
                If Label14(Ch(i)).Enabled = True Then
                    Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max(Ave)," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min(Ave)")
                    Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max(Max)," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min(Max)")
                    Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "Max(min)," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "min(min)")
                End If
            Next i
            ' The last column, n, holds the number of samples that went into each hour slot.
            PrintLine(3, ",n")
            ' Hour slots with a count of zero are left out, so the output contains only hours that
            ' had data.
            For HourSlot = 0 To 366 * 24
                If TokeiCunt(HourSlot) > 0 Then
                    ' The hour index becomes a timestamp from 1 January of the year in Text6;
                    ' HourSlot = 30 gives 2 January 06:00.
                    Print(3, System.DateTime.FromOADate(DateSerial(Text6.Text, 1, 1).ToOADate + (HourSlot / 24)))

                    For i = 0 To 15
                        If Label14(Ch(i)).Enabled = True Then
                            k = 0
                            ' At k = 0 the stored total is divided by the slot count to give the
                            ' average; at k = 1 and 2 the stored Max and min are written as they
                            ' are.
                            Print(3, "," & OutDT(HourSlot, i * 2 + 0, k) / TokeiCunt(HourSlot) & "," & OutDT(HourSlot, i * 2 + 1, k) / TokeiCunt(HourSlot))
                            For k = 1 To 2
                                Print(3, "," & OutDT(HourSlot, i * 2 + 0, k) & "," & OutDT(HourSlot, i * 2 + 1, k))
                            Next k
                        End If
                    Next i
                    PrintLine(3, "," & TokeiCunt(HourSlot))
                End If
            Next
            ' Closes the hourly file here because the final FileClose below is tied to RmsFrg and
            ' not to this mode.
            FileClose(3)
        ElseIf Option2(1).Checked = True And Option1(4).Checked = True And Check11.CheckState = 1 Then   'Rms時刻統計情報DT
            ' Same dump as above, but each channel has one value, so there are three columns per
            ' channel instead of three pairs.
            If VB.Right(Path, 1) = "\" Then
                FileOpen(3, Path & "時刻統計DT.csv", OpenMode.Output)
            Else
                FileOpen(3, Path & "\時刻統計DT.csv", OpenMode.Output)
            End If
            Print(3, "測定日時")
            For i = 0 To 15
                If Label14(Ch(i)).Enabled = True Then
                    Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "(Ave)")
                    Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "(Max)")
                    Print(3, "," & VB.Mid(Label12(i).Text, 1, InStr(4, Label12(i).Text, "ﾚ") - 1) & "(min)")
                End If
            Next i
            PrintLine(3, ",n")
            For HourSlot = 0 To 366 * 24
                If TokeiCunt(HourSlot) > 0 Then
                    Print(3, System.DateTime.FromOADate(DateSerial(Text6.Text, 1, 1).ToOADate + (HourSlot / 24)))

                    For i = 0 To 15
                        If Label14(Ch(i)).Enabled = True Then
                            k = 0
                            ' OutDT is indexed directly by the channel number i here, because this
                            ' layout has one row per channel.
                            Print(3, "," & OutDT(HourSlot, i, k) / TokeiCunt(HourSlot))
                            For k = 1 To 2
                                Print(3, "," & OutDT(HourSlot, i, k))
                            Next k
                        End If
                    Next i
                    PrintLine(3, "," & TokeiCunt(HourSlot))
                End If
            Next
            FileClose(3)
        End If
        Label10.Visible = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' And binds more tightly than Or, so the file is closed when Option2(0) is set, or when
        ' Option2(1) is set and RmsFrg is nonzero. These are the per-file modes that left number 3
        ' open.
        If Option2(0).Checked = True Or Option2(1).Checked = True And RmsFrg <> 0 Then
            FileClose(3)
        End If

        AllSelFlg = 0
    End Sub
End Class
