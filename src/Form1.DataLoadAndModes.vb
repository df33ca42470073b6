' Loads a binary waveform file into the sample table HARMDIM.Dt and keeps the form's mode, option
' and input controls consistent with one another. DTLood chooses a read layout by Tip, reads file
' 1 named in Label1.Text, maps file channels to table columns through HARMDIM.Ch, applies the
' Check17 polarity to each channel, and then works out the per-channel range HARMDIM.chl. The
' event handlers form chains: Option1 enables commands from the model number in Label15(4) and
' from RmsFrg, and calls Option2_Click to set the panels. Option5 writes Text1, whose change
' recomputes Lab1OutN, and Label26 can reset Text2(0), which recomputes Label24.
Option Strict Off
Option Explicit On

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shares Tip, RmsFrg, LogecN, PalecN and hd with the rest of the form. If Tip matches no
    ''' branch, nothing is read and Dt stays as the ReDim left it, all zeros.
    ''' </summary>
    Sub DTLood()
        Dim a As Short
        Dim ch2 As Short
        Dim i As Short
        Dim DtCol As Short

        Dim b1 As Short

        Dim DbSbi As Integer
        Dim SbdbId As Integer

        Dim DbId As Integer
        Dim DbSkip As Short

        Dim SbId As String

        Dim k86() As Short

        Dim KBLB(1) As Byte

        ' ChN ends as the highest i whose Ch(i) label is enabled. If none is enabled, ChN keeps
        ' its previous value. The Tip 47 branch reads only channels up to ChN.
        For i = 0 To 15
            If Label14(HARMDIM.Ch(i)).Enabled Then HARMDIM.ChN = i
        Next i

        ' The upper bounds are inclusive, so this makes LabASn+1 rows. For example, Yuko=8,
        ' RmsFrg=1, LogecN=2 and PalecN=0 give 8*2-1+4 = 19 as the last column, which is 20
        ' columns. This uses LogecN before the branches below clamp it.
        ReDim HARMDIM.Dt(LabASn.Text, HARMDIM.Yuko * (1 + RmsFrg) - 1 + LogecN * 2 + PalecN)
        Label10.Text = "データ読込中"
        Label10.Visible = True
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Lets the label and the wait cursor repaint before the blocking read starts.
        System.Windows.Forms.Application.DoEvents()

        Dim Sample As Integer
        FileOpen(1, Label1.Text, OpenMode.Binary)
        ' A read that fails part way still closes file 1 and restores the cursor and label.
        Try

        '全波形
        If Tip = 40 Then
            ' Reading two bytes that end at 1024*hd leaves the file position on the first data
            ' byte. Positions in a Binary FileOpen start at 1.
            FileGet(1, KBLB, 1024 * hd - 1)

            '全波形(rec normal) ＣＨ1 ch3へ
            ch2 = 0
            ' When Check16 is checked, ch2 flips between 0 and 1. The first file block then lands
            ' in Ch(1) and the second in Ch(0), which swaps the first two channels.
            If (Check16.CheckState = System.Windows.Forms.CheckState.Checked) And ch2 <= 1 Then
                ch2 = (ch2 + 1) Mod 2
            End If
            ' A disabled channel reads no bytes. Each enabled channel's block therefore starts
            ' where the previous read stopped. The data is channel-major: all samples of one
            ' channel, then all samples of the next.
            If Label14(HARMDIM.Ch(ch2)).Enabled Then
                For Sample = 0 To LabASn.Text - 1
                    FileGet(1, KBLB(0))
                    FileGet(1, KBLB(1))
                    ' Each sample is two bytes, high byte first, and 8 is taken off the high byte.
                    ' Bytes 8 and 0 give 0. Bytes 15 and 255 give 7*256+255 = 2047. Bytes 0 and 0
                    ' give -2048.
                    a = KBLB(0) - 8
                    ' CShort(True) is -1 in VB, so the factor is -1 when Check17 is checked and 1
                    ' when it is not, which inverts the channel's sign.
                    HARMDIM.Dt(Sample, HARMDIM.Ch(ch2)) = (a * 256 + KBLB(1)) * (CShort(Check17(HARMDIM.Ch(ch2)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)
                Next Sample
            End If

            '全波形(rec normal) ＣＨ2
            ch2 = 1
            If (Check16.CheckState = System.Windows.Forms.CheckState.Checked) And ch2 <= 1 Then
                ch2 = (ch2 + 1) Mod 2
            End If
            If Label14(HARMDIM.Ch(ch2)).Enabled Then
                For Sample = 0 To LabASn.Text - 1
                    FileGet(1, KBLB)
                    a = KBLB(0) - 8
                    HARMDIM.Dt(Sample, HARMDIM.Ch(ch2)) = (a * 256 + KBLB(1)) * (CShort(Check17(HARMDIM.Ch(ch2)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)
                Next Sample
            End If

            '全波形(rec normal) 
            For ch2 = 2 To 7
                If Label14(HARMDIM.Ch(ch2)).Enabled Then
                    For Sample = 0 To LabASn.Text - 1
                        FileGet(1, KBLB)
                        a = KBLB(0) - 8
                        HARMDIM.Dt(Sample, HARMDIM.Ch(ch2)) = (a * 256 + KBLB(1)) * (CShort(Check17(HARMDIM.Ch(ch2)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)
                    Next Sample
                End If
            Next ch2

            ' Clamps the logic count: 1 or 2 become 1, and anything above 2 becomes 2. The logic
            ' bytes follow all the analog blocks, with LogecN bytes per sample stored unchanged.
            If 0 < LogecN And LogecN < 3 Then LogecN = 1 '0.1.x.x
            If LogecN > 2 Then LogecN = 2 '0.1.x.x

            If LogecN Then
                For Sample = 0 To LabASn.Text - 1
                    For ch2 = HARMDIM.Yuko To HARMDIM.Yuko + LogecN - 1
                        FileGet(1, KBLB(0))
                        a = KBLB(0)
                        HARMDIM.Dt(Sample, ch2) = a
                    Next
                Next Sample
            End If

            '全波形　筐体形式8840
        ElseIf Tip = 41 Then

            ' Sized for the whole record in one read: LabASn samples times Yuko*(RmsFrg+1) Short
            ' values each, read from position 512*hd+1.
            ReDim k86((LabASn.Text - 1) * HARMDIM.Yuko * (RmsFrg + 1) + HARMDIM.Yuko * (RmsFrg + 1) - 1)
            '88PW=88LHからヘッダー分の512Byteを飛ばす。
            FileGet(1, k86, 512 * hd + 1)

            For Sample = 0 To LabASn.Text - 1
                For ch2 = 0 To HARMDIM.Yuko * (RmsFrg + 1) - 1
                    ' File channel k's columns (its Max/min pair in an RMS file) land in the
                    ' columns of row Ch(k).
                    DtCol = HARMDIM.Ch(ch2 \ (RmsFrg + 1)) * (RmsFrg + 1) + ch2 Mod (RmsFrg + 1)
                    ' Samples are interleaved: sample n of column c sits at k86(c + n*Yuko*(RmsFrg+1)).
                    HARMDIM.Dt(Sample, DtCol) = HARMDIM.CBLB_Int(k86(ch2 + Sample * HARMDIM.Yuko * (RmsFrg + 1))) * (CShort(Check17(DtCol \ (RmsFrg + 1)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)
                Next ch2
                ' After the For loop, ch2 is one past its last value, Yuko*(RmsFrg+1), which is
                ' the first column after the analog data. One logic byte per sample is read from
                ' the file position after the whole k86 block.
                If LogecN Then
                    FileGet(1, KBLB(0))
                    ' The high nibble goes to the first logic column and the low nibble, when
                    ' LogecN is 2, to the next. A byte of 90 gives 5 and 10.
                    a = KBLB(0) \ 16
                    b1 = (KBLB(0) Mod 16)
                    HARMDIM.Dt(Sample, ch2) = a
                    If LogecN = 2 Then HARMDIM.Dt(Sample, ch2 + 1) = b1
                End If
            Next Sample

            '全波形　筐体形式8880又は88PS(ADの範囲が0から16384なのでオフセットをする)
        ElseIf Tip = 80 Then

            ' Same layout and column mapping as the Tip 41 branch. Only the 8192 offset in the
            ' loop below differs.
            ReDim k86((LabASn.Text - 1) * HARMDIM.Yuko * (RmsFrg + 1) + HARMDIM.Yuko * (RmsFrg + 1) - 1)
            '88PW=88LHからヘッダー分の512Byteを飛ばす。
            FileGet(1, k86, 512 * hd + 1)

            For Sample = 0 To LabASn.Text - 1
                For ch2 = 0 To HARMDIM.Yuko * (RmsFrg + 1) - 1
                    DtCol = HARMDIM.Ch(ch2 \ (RmsFrg + 1)) * (RmsFrg + 1) + ch2 Mod (RmsFrg + 1)

                    '88PSの12bit A/DのデータレンジはD3-16392なので8192を引きます 16ステップの1chとかで
                    'D3-1024になるのでDT側で補正します　右シフトは無効で行います

                    HARMDIM.Dt(Sample, DtCol) = (HARMDIM.CBLB_Int(k86(ch2 + Sample * HARMDIM.Yuko * (RmsFrg + 1))) - 8192) * (CShort(Check17(DtCol \ (RmsFrg + 1)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)

                Next ch2
                If LogecN Then
                    FileGet(1, KBLB(0))
                    a = KBLB(0) \ 16
                    b1 = (KBLB(0) Mod 16)
                    HARMDIM.Dt(Sample, ch2) = a
                    If LogecN = 2 Then HARMDIM.Dt(Sample, ch2 + 1) = b1
                End If
            Next Sample

        ElseIf Tip = 47 Then
            ' One Short per channel per sample with no RMS columns, so the stride between samples
            ' is Yuko.
            ReDim k86((LabASn.Text - 1) * HARMDIM.Yuko + HARMDIM.Yuko - 1)
            '88PW=88LHからヘッダー分の512Byteを飛ばす。
            FileGet(1, k86, 512 * hd + 1)

            For Sample = 0 To LabASn.Text - 1
                ' Reads only file channels 0 to ChN. Each lands directly in column Ch(ch2).
                For ch2 = 0 To HARMDIM.ChN
                    DtCol = HARMDIM.Ch(ch2)
                    a = HARMDIM.CBLB_47(k86(ch2 + Sample * HARMDIM.Yuko))

                    HARMDIM.Dt(Sample, DtCol) = a * (CShort(Check17(HARMDIM.Ch(ch2)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)

                Next ch2
            Next Sample
            '全波形　筐体形式88HW
        ElseIf Tip = 20 Then

            '88HWの空読み
            FileGet(1, KBLB(0), 512 * hd - 1)
            ' The two single-byte reads end at position 512*hd, so the sample data starts at
            ' 512*hd+1.
            FileGet(1, KBLB(1))

            For Sample = 0 To LabASn.Text - 1
                For ch2 = 0 To HARMDIM.Yuko * (RmsFrg + 1) - 1
                    FileGet(1, KBLB)
                    ' Treats the high byte as a signed 8-bit value: 200 becomes 72-128 = -56.
                    ' Bytes 255 and 255 then give -256+255 = -1, a signed 16-bit value stored high
                    ' byte first.
                    a = (KBLB(0) And 127) - (KBLB(0) And 128) '0.1.x.x

                    DtCol = HARMDIM.Ch(ch2) '0.1.x.x
                    HARMDIM.Dt(Sample, DtCol) = (a * 256 + KBLB(1)) * (CShort(Check17(HARMDIM.Ch(ch2)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)
                Next ch2

                ' When PalecN is nonzero, LogecN two-byte words per sample are read and discarded.
                ' The first sample uses LogecN before the clamp below.
                If PalecN Then
                    For DtCol = HARMDIM.Yuko To HARMDIM.Yuko + LogecN - 1
                        FileGet(1, KBLB)
                    Next
                End If

                ' Only 1 and 2 are clamped here, both to 1. Values above 2 pass unchanged.
                If 0 < LogecN And LogecN < 3 Then LogecN = 1 '0.1.x.x

                ' Each logic column takes a two-byte word, but only the high nibble of its first
                ' byte is stored.
                If LogecN Then
                    For DtCol = HARMDIM.Yuko To HARMDIM.Yuko + LogecN - 1
                        FileGet(1, KBLB)

                        a = KBLB(0) \ 16
                        b1 = (KBLB(0) Mod 16)
                        HARMDIM.Dt(Sample, DtCol) = a
                    Next DtCol
                End If
            Next Sample
            '============== と思いたいけど★
        ElseIf Tip = 86 Then
            ' FileGet into a String reads as many bytes as the string holds, so Space(8) sets up
            ' an 8-byte signature read.
            SbId = Space(8)
            FileGet(1, SbId, 512 * hd + 1)
            ' A wrong signature leaves Dt as zeros and returns before chl and LoodFile are set.
            If SbId <> "LWBBWINF" Then FileClose(1) : Me.Cursor = System.Windows.Forms.Cursors.Default : Label10.Visible = False : Exit Sub
            '2018-----------
            FileGet(1, DbSbi, 512 * hd + 1 + 16)

            SbdbId = 512 * hd + 1 + DbSbi
            '2018
            DbId = 512 * hd + 1 + 32

            ' Walks the sub-blocks that start 32 bytes into the header. ch2 counts the channel
            ' blocks found, so Sok86kisu row k holds file channel k.
            ch2 = 0
            Do
                FileGet(1, SbId, DbId)

                If SbId = "SXACAWMN" Then
                    ' The Short at offset 14 shifts where the scale fields lie inside this channel
                    ' block.
                    FileGet(1, DbSkip, DbId + 14)
                    FileGet(1, DbSbi, DbId + DbSkip + 49)
                    FileGet(1, KBLB(0))
                    ' Each scale value is a 4-byte Integer followed by one byte that B1Conv turns
                    ' into a power of ten.
                    HARMDIM.Sok86kisu(ch2, 0) = DbSbi * 10 ^ B1Conv(KBLB(0))
                    FileGet(1, DbSbi, DbId + DbSkip + 54)
                    FileGet(1, KBLB(0))
                    HARMDIM.Sok86kisu(ch2, 1) = DbSbi * 10 ^ B1Conv(KBLB(0))
                    FileGet(1, DbSkip, DbId + DbSkip + 59)
                    ' Reinterprets the Short as unsigned: a negative value gains 65536, so -1
                    ' becomes 65535.
                    HARMDIM.Sok86kisu(ch2, 2) = DbSkip - (DbSkip < 0) * 65536
                    ch2 = ch2 + 1

                ElseIf ch2 > 0 Then
                    ' Blocks before the first channel block are skipped. The walk ends at the
                    ' first non-channel block after at least one channel block.
                    Exit Do
                End If
                ' The Short at offset 12 goes through SbSkip to give the step to the next
                ' sub-block.
                FileGet(1, DbSkip, DbId + 12)
                DbId = DbId + SbSkip(DbSkip)
            Loop
            ' The data section must carry its own signature, and 32 bytes further on a second
            ' signature, whose Integer at offset 16 is the offset to the sample rows.
            FileGet(1, SbId, SbdbId)
            If SbId <> "LWBBWDAT" Then FileClose(1) : Me.Cursor = System.Windows.Forms.Cursors.Default : Label10.Visible = False : Exit Sub
            SbdbId = SbdbId + 32
            FileGet(1, SbId, SbdbId)
            If SbId <> "LXIIWBLK" Then FileClose(1) : Me.Cursor = System.Windows.Forms.Cursors.Default : Label10.Visible = False : Exit Sub
            FileGet(1, DbSbi, SbdbId + 16)

            SbdbId = SbdbId + DbSbi

            ' Holds one sample row, and is refilled from the file for each sample.
            ReDim k86(HARMDIM.Yuko * (RmsFrg + 1) - 1)


            ' Reading the byte just before SbdbId leaves the position on the first sample row.
            FileGet(1, KBLB(0), SbdbId - 1)
            For Sample = 0 To LabASn.Text - 1
                FileGet(1, k86)
                For ch2 = 0 To HARMDIM.Yuko * (RmsFrg + 1) - 1

                    DtCol = HARMDIM.Ch(ch2 \ (RmsFrg + 1)) * (RmsFrg + 1) + ch2 Mod (RmsFrg + 1)

                    ' The raw Short is read as unsigned, offset by the ratio of the channel's
                    ' second and first scale values, then divided by 16. With a raw -16 and a
                    ' ratio of 0, the result is 65520/16 = 4095 before polarity.
                    HARMDIM.Dt(Sample, DtCol) = (k86(ch2) - (k86(ch2) < 0) * 65536 + HARMDIM.Sok86kisu(ch2, 1) / HARMDIM.Sok86kisu(ch2, 0)) / 16 * (CShort(Check17(DtCol \ (RmsFrg + 1)).CheckState = System.Windows.Forms.CheckState.Checked) * 2 + 1)

                Next ch2
            Next Sample
        End If

        '=================================================================================
        Finally
            FileClose(1)
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Label10.Visible = False
        End Try

        ' Runs after Finally, so an exception in the read skips it. Each of the 16 rows gets its
        ' range from the text of Label14 unless Tip is 86.
        For ch2 = 0 To 15
            If Tip = 86 Then
                ' For this model the range comes from the scale factors of the file channel
                ' Comb(ch2) that landed in this row, and V_Div, not from the label.
                HARMDIM.chl(ch2) = HARMDIM.Sok86kisu(HARMDIM.Comb(ch2), 0) * HARMDIM.Sok86kisu(HARMDIM.Comb(ch2), 2) / 1000! * 16 * CDbl(V_Div.Text)
            ElseIf InStr(Label14(ch2).Text, "mV") > 0 Then
                ' Val reads only the leading number: "500mV" gives 0.5.
                HARMDIM.chl(ch2) = Val(Mid(Label14(ch2).Text, 1, 3)) / 1000
            ElseIf InStr(Label14(ch2).Text, "A") > 0 And LCase(Strings.Right(Label1.Text, 3)) = "rms" Then
                ' The "rms" test is on the last three letters of the file name, in any case. "50A"
                ' gives 5 here and 12.5 in the next case.
                HARMDIM.chl(ch2) = Val(Label14(ch2).Text) / 10
            ElseIf InStr(Label14(ch2).Text, "A") > 0 Then
                HARMDIM.chl(ch2) = Val(Label14(ch2).Text) / 4
            Else
                HARMDIM.chl(ch2) = Val(Mid(Label14(ch2).Text, 1, 3))
            End If
        Next ch2

        Me.Cursor = System.Windows.Forms.Cursors.Default
        ' Only a load that reaches this line records the file. A signature mismatch or an
        ' exception leaves LoodFile on the previous file.
        HARMDIM.LoodFile = Label1.Text
        Label10.Visible = False
    End Sub

    Private Sub Lab1OutN_Change() _
        Handles Lab1OutN.TextChanged
        ' Normalises the number's text, so "1.50" becomes "1.5". CSng raises an exception when the
        ' text is not numeric.
        Lab1OutN.Text = CStr(CSng(Lab1OutN.Text))
    End Sub

    Private Sub Label21_Change(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.TextChanged
        ' Check13 is available only when the value in Label21 is 200 or more.
        If Val(Label21.Text) < 200 Then
            Check13.Enabled = False
        Else
            Check13.Enabled = True
        End If

        ' Skipped while AllSelFlg is nonzero. A value of 1000 gives 0.5.
        If AllSelFlg = 0 Then Text10(1).Text = CStr(Val(Label21.Text) / 2000!)
    End Sub

    Private Sub Label26_Change() _
        Handles Label26.TextChanged

        Dim ChFormfrom As Integer

        ' ChFormfrom only decides whether Text2(0) is reset, and resetting it recomputes Label24
        ' through text2_TextChanged.
        If Tip = 20 Then
            ChFormfrom = Label26.Text
            Text2(0).Text = 0
        Else
            ' For example, LabASn 10000, Label26 10 and Label21 1000 give 1000-40 = 960, so the
            ' start is reset to 0. Assigning to an Integer rounds the result.
            ChFormfrom = LabASn.Text / 100! * Label26.Text - Val(Label21.Text) / 25
            If ChFormfrom > 0 Then Text2(0).Text = 0
        End If


    End Sub

    Private Sub Option1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles Option1.CheckedChanged
        ' CheckedChanged fires for the button being unchecked too, so only the newly checked one
        ' acts.
        If eventSender.Checked Then

            Dim Index As Short = Option1.GetIndex(eventSender)
            Command3.Enabled = True
            Option2(0).Enabled = True
            Option2(2).Enabled = True
            Frame2.Enabled = True
            ' Command1 and Command2 are enabled by mode, by the model number in Label15(4) and, in
            ' modes 1 and 3, by RmsFrg.
            If Index = 0 Then 'L
                If Val(Label15(4).Text) = 8840 Then
                    Command1.Enabled = True
                    Command2.Enabled = True
                Else
                    Command1.Enabled = False
                    Command2.Enabled = False
                End If
            ElseIf Index = 1 Then 'L/H
                If (Val(Label15(4).Text) = 8835 Or Val(Label15(4).Text) = 8841 Or Val(Label15(4).Text) = 8807 Or Val(Label15(4).Text) = 8880 Or Val(Label15(4).Text) = 8861) And RmsFrg = 0 Then
                    Command1.Enabled = True
                    Command2.Enabled = True
                Else
                    Command1.Enabled = False
                    Command2.Enabled = False
                End If
            ElseIf Index = 2 Then 'H
                Command1.Enabled = False
                Command2.Enabled = False
            ElseIf Index = 3 Then 'S
                Option2(0).Enabled = False
                Option2(2).Enabled = False
                ' S mode disables options 0 and 2, so a checked one is moved to 1, and its Click
                ' sets the panels.
                If Option2(0).Checked Or Option2(2).Checked Then Option2(1).Checked = True : Option2_Click(Option2(1), New System.EventArgs())
                If RmsFrg = 1 Then
                    Command1.Enabled = True
                    Command2.Enabled = True
                Else
                    Command1.Enabled = False
                    Command2.Enabled = False
                End If
            ElseIf Index = 4 Then
                ' Setting Checked in code does not raise Click, so the handler is called directly
                ' to switch the panels.
                Option2(1).Checked = True
                Option2_Click(Option2(1), New System.EventArgs())
                Frame2.Enabled = False
                If Val(Label15(4).Text) = 8420 Then
                    Command1.Enabled = True
                    Command2.Enabled = True
                Else
                    Command1.Enabled = False
                    Command2.Enabled = False
                End If
            End If
            ' Check11 is usable only in modes 3 and 4. This runs after Option2_Click and overrides
            ' its Check11 setting.
            If Index < 3 Then
                Check11.CheckState = System.Windows.Forms.CheckState.Unchecked
                Check11.Enabled = False
            Else
                Check11.Enabled = True
            End If

            ' Rechecked after the mode branches, because the Option2_Click calls above tested
            ' Command1 before it was set for the new mode.
            If Command1.Enabled And Option2(0).Checked Then
                Command4.Enabled = True
            Else
                Command4.Enabled = False
            End If
            If (Index = 4) And (Val(Label15(4).Text) <> 8420) Then Command1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Modes 0 and 2 show Frame3 and the Frame5 group, mode 1 shows Frame4, and mode 3 shows
    ''' neither. Text1, Check1 and Check3 are enabled only in mode 0.
    ''' </summary>
    Private Sub Option2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option2.Click
        Dim Index As Short = Option2.GetIndex(sender)
        Dim w1 As Short

        If Index = 0 Then
            Frame3.Visible = True
            Frame4.Visible = False
            Text1.Enabled = True
            Check1.Enabled = True
            Check3.Enabled = True
            For w1 = 0 To 6
                Frame5(w1).Visible = True
            Next
            Check12(0).Visible = True
            Check12(1).Visible = True
            Check4.Visible = False
            Check4.CheckState = System.Windows.Forms.CheckState.Unchecked
        ElseIf Index = 1 Then
            Frame4.Visible = True
            Frame3.Visible = False
            For w1 = 0 To 6
                Frame5(w1).Visible = False
            Next
            Check12(0).Visible = False
            Check12(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            Check12(1).Visible = False
            Check12(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            Check4.Visible = False
            Check4.CheckState = System.Windows.Forms.CheckState.Unchecked
        ElseIf Index = 2 Then
            Frame3.Visible = True
            Frame4.Visible = False
            Text1.Enabled = False
            Check1.Enabled = False
            Check3.Enabled = False
            For w1 = 0 To 6
                Frame5(w1).Visible = True
            Next
            Check12(0).Visible = False
            Check12(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            Check12(1).Visible = False
            Check12(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            Check4.Visible = False
            Check4.CheckState = System.Windows.Forms.CheckState.Unchecked
        ElseIf Index = 3 Then
            Frame3.Visible = False
            Frame4.Visible = False
            Text1.Enabled = False
            Check1.Enabled = False
            Check3.Enabled = False
            For w1 = 0 To 6
                Frame5(w1).Visible = False
            Next
            Check12(0).Visible = False
            Check12(0).CheckState = System.Windows.Forms.CheckState.Unchecked
            Check12(1).Visible = False
            Check12(1).CheckState = System.Windows.Forms.CheckState.Unchecked
            Check4.Visible = True
        End If

        ' Even modes show the eight Text7 inputs, group boxes and labels. Odd modes show the
        ' sixteen Text3 and Label30 pairs instead.
        If Index Mod 2 = 0 Then
            For w1 = 0 To 7
                Text7(w1).Visible = True
            Next
            Line(True)
            For w1 = 0 To 7
                Label13(w1).Visible = True
            Next
            For w1 = 0 To 7
                Label16(w1).Visible = True
            Next
            Label29.Visible = False
            For w1 = 0 To 15
                Text3(w1).Visible = False
                Label30(w1).Visible = False
            Next
        Else
            For w1 = 0 To 7
                Text7(w1).Visible = False
            Next
            Line(False)
            For w1 = 0 To 7
                Label13(w1).Visible = False
            Next
            For w1 = 0 To 7
                Label16(w1).Visible = False
            Next
            Label29.Visible = True
            For w1 = 0 To 15
                Text3(w1).Visible = True
                Label30(w1).Visible = True
            Next
        End If
        ' With Option Strict Off, True converts to -1, so the test below holds when Option1(3) or
        ' Option1(4) is checked.
        If Index = 3 Then
            Check11.CheckState = System.Windows.Forms.CheckState.Unchecked
            Check11.Enabled = False
        ElseIf Option1(3).Checked = -1 Or Option1(4).Checked = -1 Then
            Check11.Enabled = True
        End If

        If Command1.Enabled And Option2(0).Checked Then
            Command4.Enabled = True
        Else
            Command4.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides all eight group boxes together.
    ''' </summary>
    Private Sub Line(ByVal Visi As Boolean)
        GroupBox1.Visible = Visi
        GroupBox2.Visible = Visi
        GroupBox3.Visible = Visi
        GroupBox4.Visible = Visi
        GroupBox5.Visible = Visi
        GroupBox6.Visible = Visi
        GroupBox7.Visible = Visi
        GroupBox8.Visible = Visi
    End Sub


    Private Sub Option4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option4.CheckedChanged
        Dim Index As Short = Option4.GetIndex(sender)


        Dim w1 As Short

        ' The same seven Check8/Check9 pairs swap their -30 and +30 captions, depending on
        ' Option4(1).
        If Option4(1).Checked Then
            For w1 = 0 To 6
                Check8(w1).Text = "Y-Δ-30"
                Check9(w1).Text = "Y-Δ+30"
            Next w1
        Else
            For w1 = 0 To 6
                Check9(w1).Text = "Y-Δ-30"
                Check8(w1).Text = "Y-Δ+30"
            Next w1
        End If
    End Sub

    Private Sub Option5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option5.CheckedChanged
        Dim Index As Short = Option5.GetIndex(sender)

        ' Text1 gets 1000/VF: 1000/60 for index 1 and 1000/50 otherwise. Writing it raises
        ' Text1_TextChanged.
        If Index = 1 Then
            Text1.Text = CStr(16.666666666666668)
            VF = 60
        Else
            Text1.Text = "20"
            VF = 50
        End If
    End Sub

    Private Sub Text1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.TextChanged
        ' A zero or non-numeric entry is replaced by 1, which raises this handler again with the
        ' new value.
        If Val(Text1.Text) = 0 Then Text1.Text = 1

        ' Computed only when the first three characters of _Label15_2 parse to a positive number,
        ' so the divisor is never zero.
        If Val(Mid(_Label15_2.Text, 1, 3)) > 0 Then
            Lab1OutN.Text = CStr(Val(Text1.Text) * 1 / Val(Mid(Label15(2).Text, 1, 3)) * T_Div.Text / 1000 * ms)
        End If

        ' Check5 is enabled only when Text1 is exactly 20.
        If Val(Text1.Text) = 20 Then
            Check5.Enabled = True
        Else
            Check5.Enabled = False

        End If
    End Sub

    Private Sub Text11_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) _
        Handles Text11.TextChanged

        '追加 Sum=2^n
        If Val(Label21.Text) > 0 Then
            ' Label38(1) is 2 to the power of Text11. With Label21 at 1000 and Text11 at 3, both
            ' labels become 8, and Text10(2) becomes 0.125 unless Check14 is checked.
            Label38(1).Text = 2 ^ Val(Text11.Text)
            Label38(0).Text = 1000 / Label21.Text * Label38(1).Text
            If Check14.CheckState = System.Windows.Forms.CheckState.Unchecked Then Text10(2).Text = 1 / Label38(0).Text
        End If
    End Sub

    Private Sub text2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.TextChanged
        Dim Index As Short = Text2.GetIndex(eventSender)
        ' Counts the steps of size CSVStep in the inclusive range, rounded down: 0 to 999 with a
        ' step of 10 gives 100.
        Label24.Text = Int((Val(Text2(1).Text) - Val(Text2(0).Text) + 1) / CSVStep)
    End Sub

End Class
