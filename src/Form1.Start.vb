' Drives the main form. Check boxes show or hide frames and lock or unlock related options. The
' load handler puts the process bitness in the title, shows usage notes and seeds shared module
' state (CSVStep, OutDT2, the Comb and Ch channel maps). Command2 reads the selected binary file
' when its path differs from LoodFile, then sizes Form2's scroll bar and switches to Form2.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.ControlChars
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
	Private Sub _Check12_1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _Check12_1.CheckedChanged
		_Frame6_1.Visible = _Check12_1.Checked
	End Sub
	
	Private Sub Check6_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check6.CheckedChanged
		Frame7.Visible = Check6.Checked
	End Sub
	
	Private Sub Check2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check2.CheckedChanged
		If Check2.Checked Then
			_Option4_0.Enabled = False
			_Option4_1.Enabled = False
		Else
			_Option4_0.Enabled = True
			_Option4_1.Enabled = True
		End If

	End Sub
	
	''' <summary>
	''' Checking Check13 clears and disables Check1, Check3 and Check5, but unchecking only
	''' re-enables them, so they stay cleared.
	''' </summary>
	Private Sub Check13_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check13.CheckedChanged
		If Check13.Checked Then
			Check1.Checked = False
			Check3.Checked = False
			Check5.Checked = False
			Check1.Enabled = False
			Check3.Enabled = False
			Check5.Enabled = False
		Else
			Check1.Enabled = True
			Check3.Enabled = True
			Check5.Enabled = True
		End If
	End Sub
	
	Private Sub Check4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check4.CheckedChanged
		Frame8.Visible = Check4.Checked
	End Sub
	
	
	Private Sub Lab1OutN_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Lab1OutN.Click
		
	End Sub
	
	
	
	Private Sub Label21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label21.Click
		
	End Sub
	
	
	Private Sub Label26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label26.Click
		
	End Sub
	
	
	Private Sub Form1_Load1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' IntPtr.Size is 4 in a 32-bit process and 8 in a 64-bit one, so "XX" in the title becomes
        ' "32" or "64"; any other size leaves it unchanged.
        If IntPtr.Size = 4 Then '32ビット動作だったならば…
            Me.Text = Replace(Me.Text, "XX", "32")
        ElseIf IntPtr.Size = 8 Then
            Me.Text = Replace(Me.Text, "XX", "64")
        End If


        Me.Visible = True
		
		Dim Msg As String
		Msg = "このソフトは、HIOKIﾒﾓﾘｰﾊｲｺｰﾀﾞ8808,8835,8840,8841-2,8421,8860-1,MR8847,MR8880で" _
		     & "測定し、CF等にセーブした波形データファイル(バイナリ形式)から、Excelで処理可能なCSV形式に変換" _
		     & "したり、指定間隔毎の電圧、電流、有効・無効電力を求め、ＣＳＶ形式のファイルに変換するソフトです。"
		
		Msg = Msg & Constants.vbCr & "有効無効電力測定では、測定器の時間軸は50～200ms/DIVに設定してください。"
		' At 100 samples per division and 50 ms/DIV, a 20 ms cycle at 50 Hz spans 0.4 division,
		' which gives 40 samples, or 32 at 80 samples per division.
		Msg = Msg & Constants.vbCr & "8808は1DIVで80回、その他は1DIVで100回サンブリングを行います。このため50Hzの電源では50ms/DIVで1ｻｲｸﾙ32or40回、200ms/DIVで8or10回サンプリングされます。"
        Msg = Msg & Constants.vbCr & "このソフトでは60Hzの地域で使用できるようにするため、電圧・電流は三相の実効値、有効・無効電力は三相合算値としています。このため単相回路の測定はできません。"
		Msg = Msg & Constants.vbCr & "電圧・電流の入力はch1とch2に線間電圧がＶ接続になるよう入力し(｢－｣端が共通)、電流は７回路まで測定でき、"
		Msg = Msg & "電圧測定チャンネル(ch1とch2)の｢＋｣側測定相にch3とch4、ch5とch6、ch7とch8、ch9とch10にそれぞれ二電力計法となるよう接続します。"
		Msg = Msg & Constants.vbCr & "基本波分や第５調波の計算機能は50Hzの限定機能となります。"
		Msg = Msg & Constants.vbCr & Constants.vbCr & "このソフトは、架空工業㈱総合研究所NW技術G山田が作りました。"
		Msg = Msg & Constants.vbCr & Constants.vbCr & "取説は、http://manual.example/Harm/"
		
		MsgBox(Msg, MsgBoxStyle.OkOnly, "ソフトウェアについて")
		
		'110221
		CSVStep = 1 '配列の時間間隔

		Text6.Text = VB.Year(VB.Now)

        ' A 1×1 array (indices 0,0), so OutDT2 is not Nothing once the form has loaded.
        OutDT2 = New Single(0, 0) {} '' 初期化追加
		VF = 50
		
		Dim ii As Short
		' Sets an identity mapping for all 16 channels, matching the 0 to 15 bounds of Comb and
		' Ch; each Combo1 box needs at least ii+1 items or setting SelectedIndex throws.
		For ii = 0 To 15 '20110223
			Combo1(ii).SelectedIndex = ii
			Comb(ii) = ii
			Ch(ii) = ii '20120724
		Next 
		
	End Sub
	
	Private Sub Command10_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command10.Click
		End
	End Sub
	
	Private Sub Command2_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command2.Click
		
		If LoodFile <> Label1.Text Then DTLood() 'バイナリの読み込み
		' A scroll bar only reaches Maximum - LargeChange + 1, so the top reachable value is
		' LabSTim*50 - Text2; for example, LabSTim 10, Text2 100 and LargeChange 10 give Maximum
		' 409 and a top value of 400.
		Form2.HScroll1.Maximum = LabSTim.Text * 50 - Val(Form2.Text2.Text) + Form2.HScroll1.LargeChange - 1

		' Below 2 steps (LabSTim under 0.04) there is nothing to scroll.
		If (LabSTim.Text * 50) < 2 Then
			Form2.HScroll1.Enabled = False
		Else
			Form2.HScroll1.Enabled = True
		End If
		
		Form2.Show()
		Me.Hide()
		
	End Sub
	
	Private Sub Check12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Check12.Click
		
	End Sub
End Class
