' Reads the header of a chosen waveform file and fills the form's readouts, and also handles form
' load, double-click and the button that moves on to Form02. File_Change opens the file as binary
' file 1 and recognises one of three header layouts. It sets the labels and the shared values Tip,
' hd, Yuko, ms, SPTime, LogecN and chk, which later handlers read. The double-click handler runs
' Command1_Click only while chk is -1. Form1_Load maps each of the sixteen combo, Comb and Ch
' entries to its own index, and File_Change uses Ch to pick the Label14 box for each channel.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Threading.Thread
Imports System.Math
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

#Disable Warning
    ''' <summary>
    ''' Loads the waveform only when Label1 names a file other than LoodFile, so Form02 opens with
    ''' data for the file now selected; this form is then hidden, not closed.
    ''' </summary>
    Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
#enable Warning
        'CSV化のまえに波形呼込みを行なっていない場合は呼込みをする
        If LoodFile <> Label1.Text Then DTLood()
        Form02.Show()
        Me.Hide()
    End Sub

#Disable Warning
	Private Sub Dir1_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
#enable Warning
		
	End Sub
    ''' <summary>
    ''' Reads the header of the chosen file through file number 1 and fills the readouts. The format
    ''' is chosen from the first nine bytes or from the first header record. File 1 is closed on
    ''' every path.
    ''' </summary>
    Sub File_Change(ByVal FileNem As String)
        Dim i As Short, k As Short
        Dim PH As Short
        Dim ModelName As String
        Dim m As Short
        Dim n As Short
        Dim Piece As Short
        Dim a As Single
        Dim stt As String
        ' Holds one header record so the first record can be read from byte 1; it is resized later
        ' to hold the remaining records.
        Dim MH(0) As Hed
        ' Per-channel enable flags for up to 16 channels; in the 8825 layout they hold 0 or -1
        ' rather than Boolean values.
        Dim x(15) As Object

        'フォルダ名、初期ディレクトリに代入
        Label1.Text = Path & "\" & FileNem

        'データファイルオープン
        LogecN = 0
        FileOpen(1, Label1.Text, OpenMode.Binary)
        ' A header field that fails to parse still closes file 1.
        Try
        ' The first nine bytes decide the layout: a fixed identifier means fixed byte offsets,
        ' anything else is parsed as header records.
        Dim wk = New String(" ", 9)
        FileGet(1, wk, 1)
        stt = wk
        Label9.Text = "時間軸"
        'ラベル26に時間軸の振れ幅を代入
        If stt = "HIOKI8825" Then
            Label15(4).Text = 8840
            T_Div.Text = 100
            V_Div.Text = 80
            If Option1(2).Checked Then
                Option1(0).Checked = True
            End If
            ' Tip records which layout and model was read; the other paths set 80, 86, 47, 41 or
            ' 20.
            Tip = 40
            chk = -1
            Label11.Visible = True
            Text5.Visible = True
            If Option1(4).Checked = False Then Command1.Enabled = True
            Command2.Enabled = True
            Dim wk1 = New String(" ", 2)
            FileGet(1, wk1, 16)
            ' Val of the two characters at byte 16 gives 0 if they are not digits.
            hd = Val(wk1)
            Debug.Print(CStr(hd))
            Dim wk2 = New String(" ", 8)
            FileGet(1, wk2, 25)
            Label15(0).Text = wk2

            wk2 = New String(" ", 8)
            FileGet(1, wk2, 34)
            Label15(1).Text = wk2

            wk2 = New String(" ", 8)
            FileGet(1, wk2, 76)
            Label15(3).Text = wk2

            Dim wk3 = New String(" ", 7)
            ' No position is given, so reading continues right after the previous eight-byte read
            ' at 76, that is from byte 84.
            FileGet(1, wk3)
            a = Val(wk3)

            wk2 = New String(" ", 9)
            FileGet(1, wk2, 94)
            Label15(2).Text = wk2

            wk2 = New String(" ", 8)
            FileGet(1, wk2, 117)
            Yuko = 0
            For m = 0 To 7
                ' Each of the eight characters is a channel flag; a "1" gives x(m) = -1 and raises
                ' Yuko by one, so "11000000" leaves Yuko at 2.
                x(m) = Val(Mid(wk2, m + 1, 1)) * -1
                Yuko = Yuko - x(m)
                Label12(m).Text = "ch" & m + 1 & "ﾚﾝｼﾞ"
            Next

            For m = 0 To 7 'ｷｮｸｿｳCH番号のCHと文字部分を抜き出してコレクションを設定
                wk2 = New String(" ", 10)
                ' Channel names are ten bytes at 28-byte steps from byte 139, so the third
                ' channel's name starts at byte 195.
                FileGet(1, wk2, 139 + m * 28)
                Label14(Ch(m)).Text = wk2
                ' -1 converts to True and 0 to False.
                Label14(Ch(m)).Enabled = x(m)
            Next
            ' Only eight channels exist in this layout, so slots 9 to 16 get placeholders.
            For m = 8 To 15
                Label12(m).Text = "ch--ﾚﾝｼﾞ"
                Label14(Ch(m)).Text = "--"
                Label14(Ch(m)).Enabled = False
            Next

            '        DTValue    ms    Label15(2).Text    SamplTim    Label15(3).Text
            '       28.770078   1    10ms/DIV    0.1    1000
            If InStr(Label15(2).Text, "ms") > 0 Then
                ms = 1000
            ElseIf InStr(Label15(2).Text, "u") > 0 Then
                ms = 1000000.0#
            ElseIf InStr(Label15(2).Text, "min") > 0 Then
                ms = 1 / 60
            Else
                ms = 1
            End If
            ' Mid takes the first three characters and Val stops at the first letter, so
            ' "10ms/DIV" gives 10; with T_Div 100 and Text1 1, 1/10*100/1000*1000 = 10, rounded to
            ' three decimals.
            Lab1OutN.Text = Int(Val(Text1.Text) * 1 / Val(Mid(Label15(2).Text, 1, 3)) * T_Div.Text / 1000 * ms * 1000 + 0.5) / 1000
            LabASn.Text = a
            ' Samples per second: with "10ms/DIV" and T_Div 100, 1/10*100*1000 = 10000, rounded to
            ' one decimal.
            Label21.Text = Int(1 / Val(Mid(Label15(2).Text, 1, 3)) * T_Div.Text * ms * 10 + 0.5) / 10 '小数点２位を四捨五入
            ' Seconds per sample: 10/100/1000 = 0.0001 in the same example.
            SPTime = Val(Mid(Label15(2).Text, 1, 3)) / T_Div.Text / ms
            ' Recording length in seconds from sample count and rate, e.g. 10001 samples at 10000
            ' per second gives 1.
            LabSTim.Text = (LabASn.Text - 1) / Label21.Text
            wk2 = New String(" ", 6)
            FileGet(1, wk2, 42)
            Label26.Text = Val(wk2)
            RmsFrg = 0
        Else
            ' Hed_Sp splits the record into HedDT fields; the first two characters of field 0 give
            ' the record type, and the file header must be "HW".
            FileGet(1, MH, 1)
            Call Hed_Sp(MH(0).Dt)
            stt = Mid(HedDT(0), 1, 2)

            hd = Val(HedDT(1))

            ModelName = HedDT(2)
            Label15(4).Text = ModelName
            ' The "886" prefix test accepts every model name beginning with those three
            ' characters.
            If (ModelName = "8807" Or ModelName = "8835" Or ModelName = "8841" Or ModelName = "MR8880" Or ModelName = "8847" Or Mid(ModelName, 1, 3) = "886") And stt = "HW" Then
                ' An RMS recording moves a checked option 2 to option 3, otherwise to option 1.
                If Mid(HedDT(4), 1, 3) = "RMS" Then
                    If Option1(2).Checked Then Option1(3).Checked = True
                    RmsFrg = 1
                Else
                    If Option1(2).Checked Then Option1(1).Checked = True
                    RmsFrg = 0
                End If
                If ModelName = "MR8880" Then
                    Tip = 80
                ElseIf Mid(ModelName, 1, 3) = "886" Then
                    Tip = 86
                ElseIf ModelName = "8847" Then
                    Tip = 47
                Else
                    Tip = 41
                End If
                chk = -1
                Label11.Visible = True
                Text5.Visible = True
                If Option1(4).Checked = False And Check10.Checked = False Then Command1.Enabled = True
                Command2.Enabled = True
                If Tip = 80 Then
                    T_Div.Text = 100
                Else
                    ' MR8880 files use a fixed 100 instead of header field 10.
                    T_Div.Text = Val(HedDT(10))
                End If
                V_Div.Text = Val(HedDT(14))
                ' CDate raises an error if field 7 is not a date; the Finally block still closes
                ' file 1.
                Label15(0).Text = CDate(HedDT(7))
                Label15(1).Text = Mid(HedDT(8), 1, 8)
                Label15(3).Text = Val(HedDT(5))
                a = Val(HedDT(6))
                Label15(2).Text = HedDT(11) & "/DIV"
                Yuko = 0 '有効CH数
                Piece = 0 'CKYYXのため
                If InStr(Label15(2).Text, "ms") > 0 Then
                    ms = 1000
                ElseIf InStr(Label15(2).Text, "us") > 0 Then
                    ms = 1000000.0#
                ElseIf InStr(Label15(2).Text, "min") > 0 Then
                    ms = 1 / 60
                Else
                    ms = 1
                End If
                ' Seconds per DIV times the first four characters of Label15(3), rounded to two
                ' decimals; "10ms/DIV" with 20 gives 10*20/1000 = 0.2.
                LabSTim.Text = Int(Val(Mid(Label15(2).Text, 1, 3)) * Val(Mid(Label15(3).Text, 1, 4)) / ms * 100 + 0.5) / 100 '小数点３位を四捨五入 ver2.0.4.7841 2021.4.16 FIX 秒/(DIV/s)=(秒/DIV)/s
                Lab1OutN.Text = Int(Val(Text1.Text) * 1 / Val(Mid(Label15(2).Text, 1, 3)) * T_Div.Text / 1000 * ms * 1000 + 0.5) / 1000
                LabASn.Text = a
                Label21.Text = Int(1 / Val(Mid(Label15(2).Text, 1, 3)) * T_Div.Text * ms * 10 + 0.5) / 10 '小数点２位を四捨五入
                SPTime = Val(Mid(Label15(2).Text, 1, 3)) / T_Div.Text / ms
                Label26.Text = Val(HedDT(19))
                ' hd counts header records including the first, so the other hd-1 are read
                ' starting at byte 513; hd = 1 gives an empty array and the loop below does not
                ' run.
                ReDim MH(hd - 2)
                FileGet(1, MH, 513)
                k = 0
                For m = 0 To hd - 2
                    Call Hed_Sp(MH(m).Dt)
                    ' Every HC record not marked OFF becomes the next visible channel; HL records
                    ' are only counted.
                    If HedDT(0) = "HC" And HedDT(2) <> "OFF" Then
                        x(Yuko) = True
                        ' Numbers above 100 are split into unit and channel, so 203 is shown as
                        ' "ch2-3".
                        If Val(HedDT(1)) > 100 Then
                            Label12(Yuko).Text = "ch" & (HedDT(1) \ 100) & "-" & (HedDT(1) Mod 100) & "ﾚﾝｼﾞ"
                        Else
                            Label12(Yuko).Text = "ch" & HedDT(1) & "ﾚﾝｼﾞ"
                        End If
                        Yuko = Yuko + 1
                        Label14(Ch(k)).Text = HedDT(4)
                        Label14(Ch(k)).Text = Label14(Ch(k)).Text & "/DIV"
                        ' k and Yuko rise together here, so x(k) is the flag just set.
                        Label14(Ch(k)).Enabled = x(k) 'CkbChNumが参照渡し
                        k = k + 1
                    ElseIf HedDT(0) = "HL" Then
                        LogecN = LogecN + 1
                    End If
                Next
                ' Blanks the unused slots from Yuko through 15.
                If Yuko <= 14 Then 'Ch(15)が有効なKyotsuCHでない時
                    For k = Yuko To 15
                        x(k) = False
                        Label12(k).Text = "ch--ﾚﾝｼﾞ"
                        Label14(Ch(k)).Text = "--"
                        Label14(Ch(k)).Enabled = x(k)
                    Next
                End If
            ElseIf ModelName = "8420" And stt = "HW" Then '8420だったら
                Label9.Text = "ｻﾝﾌﾟﾘﾝｸﾞ間隔"
                Option1(4).Checked = True
                RmsFrg = 0
                Tip = 20
                chk = -1
                Label11.Visible = True
                Text5.Visible = True
                If Option1(4).Checked = False And Check10.Checked = False Then Command1.Enabled = True
                Command2.Enabled = True
                T_Div.Text = 1
                V_Div.Text = 20000

                wk = New String(" ", 8)
                FileGet(1, wk, 85)
                Label15(0).Text = wk

                wk = New String(" ", 9)
                FileGet(1, wk, 97)
                ' Mid starts two characters before the first colon, so a one-digit hour keeps its
                ' leading space; with no colon n is 0 and Mid raises an error, and Finally still
                ' closes the file.
                n = InStr(1, wk, ":") '9:2はｺﾛﾝの所を戻り値にしているので2が引かれ可変するため
                '秒（初)付加機能のため分単位まで
                Label15(1).Text = Mid(wk, n - 2, 8)

                wk = New String(" ", 8)
                FileGet(1, wk, 73)
                Label15(3).Text = wk


                wk = New String(" ", 7)
                FileGet(1, wk, 181)
                a = Val(wk)

                wk = New String(" ", 5)
                FileGet(1, wk, 145)
                Label15(2).Text = wk

                Yuko = 0
                wk = " "
                ' Single-character counts at bytes 469 and 470 set the starting LogecN and PalecN;
                ' HL blocks add to LogecN.
                FileGet(1, wk, 469)
                LogecN = Val(wk)
                FileGet(1, wk, 470)
                PalecN = Val(wk)

                ' At most sixteen blocks (k 0 to 15) get labels; any blocks from 16 to hd-2 are
                ' only counted below.
                If hd > 17 Then
                    PH = 15
                Else
                    PH = hd - 2
                End If
                For k = 0 To PH
                    Dim wk1 = New String(" ", 2) : Dim wk2 = New String(" ", 3)
                    ' Block k+1 starts at byte 512*(k+1)+1; the type is at its start, the OFF
                    ' marker 24 bytes in, the channel number 12 in and the range 48 in. Piece
                    ' stays 0.
                    FileGet(1, wk1, 512 * (k + 1 + Piece) + 1)
                    FileGet(1, wk2, 512 * (k + 1 + Piece) + 1 + 24)
                    Debug.Print(wk1)
                    If wk1 = "HC" And wk2 <> "OFF" Then
                        x(Yuko) = True
                        FileGet(1, wk1, 512 * (k + 1 + Piece) + 13)
                        Label12(Yuko).Text = "ch" & Val(wk1) & "ﾚﾝｼﾞ"
                        Yuko = Yuko + 1
                        wk1 = New String(" ", 10)
                        FileGet(1, wk1, 49 + (k + 1) * 512)
                        Label14(Ch(Yuko - 1)).Text = wk1
                        Label14(Ch(Yuko - 1)).Text = Label14(Ch(Yuko - 1)).Text & "/fs"
                        Label14(Ch(Yuko - 1)).Enabled = x(Yuko - 1) 'CkbChNumが参照渡し
                    ElseIf wk1 = "HL" Then
                        LogecN = LogecN + 1
                    End If
                Next
                If Yuko <= 14 Then 'Ch(15)が有効なKyotsuCHでない時
                    For k = Yuko To 15
                        x(k) = False
                        Label12(k).Text = "ch--ﾚﾝｼﾞ"
                        Label14(Ch(k)).Text = "--"
                        Label14(Ch(k)).Enabled = x(k)
                    Next

                End If

                ' The extra blocks only raise Yuko and LogecN, since there are no more label
                ' slots.
                If hd > 17 Then
                    For k = 16 To hd - 2
                        Dim wk1 = New String(" ", 2) : Dim wk2 = New String(" ", 3)
                        FileGet(1, wk1, 512 * (k + 1 + Piece) + 1)
                        FileGet(1, wk2, 512 * (k + 1 + Piece) + 1 + 24)
                        Debug.Print(wk1)
                        If wk1 = "HC" And wk2 <> "OFF" Then
                            Yuko = Yuko + 1
                            wk1 = New String(" ", 10)
                        ElseIf wk1 = "HL" Then
                            LogecN = LogecN + 1
                        End If
                    Next
                End If

                If InStr(Label15(2).Text, "ms") > 0 Then
                    ms = 1000
                ElseIf InStr(Label15(2).Text, "us") > 0 Then
                    ms = 1000000.0#
                ElseIf InStr(Label15(2).Text, "min") > 0 Then
                    ms = 1 / 60
                Else
                    ms = 1
                End If
                LabSTim.Text = Int(Val(Mid(Label15(2).Text, 1, 3)) * Val(Mid(Label15(3).Text, 1, 4)) / ms * 100 + 0.5) / 100 '小数点３位を四捨五入 ver2.0.4.7841 2021.4.16 FIX 秒/(DIV/s)=(秒/DIV)/s
                ' One sample per interval, so no T_Div factor is used.
                Lab1OutN.Text = 1
                LabASn.Text = a
                ' Samples per second from the interval alone: "10ms" gives 1/10*1000 = 100.
                Label21.Text = Int(1 / Val(Mid(Label15(2).Text, 1, 3)) * ms * 10 + 0.5) / 10 '小数点２位を四捨五入
                SPTime = Val(Mid(Label15(2).Text, 1, 3)) / T_Div.Text / ms
                wk = New String(" ", 5)
                FileGet(1, wk, 205)
                Label26.Text = Val(wk)
            Else
                chk = 0
                Label11.Visible = False
                Text5.Visible = False
                If Option1(4).Checked = False Then Command1.Enabled = False
                Command2.Enabled = False
                For i = 0 To 15
                    Label14(Ch(i)).Text = ""
                Next
                For i = 0 To 3
                    Label15(i).Text = ""
                Next
                FileClose(1)
                Exit Sub
            End If
            ' Same value as SPTime, set for both header-record paths; an unknown file has already
            ' left the method.
            SamplTim = Val(Mid(Label15(2).Text, 1, 3)) / ms / T_Div.Text
        End If
        Finally
            FileClose(1)
        End Try
        ' The end index defaults to the last sample, count minus 1, unless AllSelFlg is set.
        If AllSelFlg = 0 Then Text2(1).Text = Val(LabASn.Text) - 1
        ' A drive root already ends in a backslash, so none is added; the name is the last two
        ' characters of the date, "D", then the time.
        If VB.Right(Path, 2) = ":\" Then
            Text5.Text = Path & VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv"
        Else
            Text5.Text = Path & "\" & VB.Right(Label15(0).Text, 2) & "D" & VB6.Format(CDate(Label15(1).Text), "hh-mm-SS") & ".csv"
        End If
        'ファイルが選択されたときCSV化ボタンをEnableにするフラグを立てる

        If Command1.Enabled = True And Option2(0).Checked = True Then
            Command4.Enabled = True
        Else
            Command4.Enabled = False
        End If
        'データファイル名をボタンに表示
        Text11_TextChanged(Text11, New System.EventArgs())

    End Sub


#Disable Warning
	''' <summary>
	''' chk is -1 only after File_Change has recognised a supported header.
	''' </summary>
	Private Sub File1_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As	System.EventArgs) _
		Handles ListBox1.DoubleClick
#enable Warning
		'Data分割(Command1)を実行可ならダブルクリックで分割実行
        If chk = -1 Then  'DataDiver実行が有効な場合
            Call Command1_Click(Command1, New System.EventArgs())
        End If
	End Sub
#Disable Warning
	Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
#enable Warning
        ' The local Yuko hides the shared one, so the loop below leaves the channel count from
        ' File_Change alone.
        Dim Yuko As Short

        Visible = True
        Dim msg As String
        msg = "このソフトは、HIOKIﾒﾓﾘｰﾊｲｺｰﾀﾞ8808,8835,8840,8841-2,8421,8860-1,MR8847,MR8880で測定し、CF等にセーブした波形データファイル(バイナリ形式)から、Excelで処理可能なCSV形式に変換したり、指定間隔毎の電圧、電流、有効・無効電力を求め、ＣＳＶ形式のファイルに変換するソフトです。"
        msg = msg & Chr(13) & "有効無効電力測定では、測定器の時間軸は50～200ms/DIVに設定してください。"
        msg = msg & Chr(13) & "8808は1DIVで80回、その他は1DIVで100回サンブリングを行います。このため50Hzの電源では50ms/DIVで1ｻｲｸﾙ32or40回、200ms/DIVで8or10回サンプリングされます。"
        msg = msg & Chr(13) & "このソフトでは60Hzの地域で使用できるようにするため、電圧・電流は三相の実効値、有効・無効電力は三相合算値としています。このため単相回路の測定はできません。"
        msg = msg & Chr(13) & "電圧・電流の入力はch1とch2に線間電圧がＶ接続になるよう入力し(｢－｣端が共通)、電流は７回路まで測定でき、"
        msg = msg & "電圧測定チャンネル(ch1とch2)の｢＋｣側測定相にch3とch4、ch5とch6、ch7とch8、ch9とch10にそれぞれ二電力計法となるよう接続します。"
        msg = msg & Chr(13) & "基本波分や第５調波の計算機能は50Hzの限定機能となります。"
        msg = msg & Chr(13) & Chr(13) & "このソフトは、サンプル社開発部の山田が作りました。"
        msg = msg & Chr(13) & Chr(13) & "取説は、http://manual.example/"
        MsgBox(msg, vbOKOnly, "ソフトウェアについて")

        ' Sets defaults before any file is chosen, including an empty two-dimensional output array
        ' and 50.0 for VF.
        CSVStep = 1
        Text6.Text = Year(Now)
        ReDim OutDT2(0, 0)
        VF = 50.0#
        ' Identity mapping for all sixteen channels, so Ch(m) = m until a combo selection changes
        ' it.
        For Yuko = 0 To 15
            Combo1(Yuko).SelectedIndex = Yuko
            Comb(Yuko) = Yuko
            Ch(Yuko) = Yuko
        Next

    End Sub
End Class
