' Holds program-wide state (raw samples, 16-entry channel maps, 42 header fields, FFT work and
' twiddle arrays, output tables) and helpers for raw data. Hed_Sp cuts a header string into
' 12-character fields, FFT runs in-place radix-2 butterflies over FFTr/FFTi with the Wr/Wi tables,
' and the byte functions turn raw bytes and swapped words into signed values.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module HARMDIM
	Public Const Pi As Single = 3.1415925
	Public Dt(,) As Short
	Public chk As Short
	Public ChN As Short
	Public chl(15) As Single
    Public Ch(15) As Short '' 20120718 初期化は、Form1内のForm1_Load1で設定しています
	Public Comb(15) As Short

	Public Sok86kisu(15, 3) As Single

	Public HedDT(41) As String

    Public LoodFile As String
    Public Path As String

    Public PQVI(,,) As Single

	Public P As Integer
	Public Br() As Integer
	Public FFTi() As Single
	Public FFTr() As Single
	Public Wr() As Single
	Public Wi() As Single
	Public OutDT(,,) As Single
    Public OutDT2(,) As Single '' 初期化をForm1内のForm1_Load1で行っています。
	Public CSVStep As Single
	
	Public ms As Single

	Public Sn(,) As Double
	Public Sn1() As Double
	Public Cs(,) As Double
	Public Cs1() As Double
	
	Public Yuko As Short
	Public TokeiCunt() As Integer
	
	Public SPTime As Single
	Public SamplTim As Single
	
	Public FDt() As Single
	Public FileName() As String
	Public FileTime() As Date
	Public FileN_Max As Short
	
	Public Fbunp() As Short
	Structure Hed
		''' <summary>
		''' Hed_Sp reads 42 fields of 12 characters, which is 504 of these 512.
		''' </summary>
		<VBFixedString(512)> Public Dt As String
	End Structure
	Structure Str12
		<VBFixedString(12)> Public Dt As String
	End Structure
	
	Public Sub Hed_Sp(ByVal Dt As String)
		Dim i As Short
		For i = 0 To 41
			' Field i starts at character i*12+1 (field 2 covers characters 25 to 36), and NUL
			' padding is stripped.
			HedDT(i) = VB.Replace(Mid(Dt, i * 12 + 1, 12), Chr(0), "")
		Next 
	End Sub
	
	
	'==================================================================
	' FFT処理
	'==================================================================
	Sub FFT(ByRef P As Integer, ByRef l0 As Object, ByRef FFTi() As Single, ByRef FFTr() As Single) '高速フーリエ変換
		
		Dim be, bf, k As Integer
		Dim n, m2, n3, n4 As Integer
		Dim L8, BfR, BfI, BeR, BeI As Single
		
		' l0 is log2 of the point count, and FFTr/FFTi need 2^l0 elements; no bit reversal happens
		' here. For 8 points, stage 0 pairs (0,1),(2,3)… and stage 2 pairs (0,4)…(3,7).
		For L8 = 0 To l0 - 1 '0～10(FFTB-1)
			
			m2 = 2 ^ L8 '2^0=1 ... 2^(FFTB-1)
			n3 = 2 ^ (l0 - 1 - L8)
			
			For k = 0 To n3 - 1
				
				For n4 = 0 To m2 - 1
					
					be = k * 2 * m2 + n4
					bf = be + m2
					' The largest n is 2^(l0-1)-1, which sets the size Wr and Wi need.
					n = n4 * n3
					
					BeR = FFTr(be) + FFTr(bf) * Wr(n) - FFTi(bf) * Wi(n) 
					BeI = FFTi(be) + FFTr(bf) * Wi(n) + FFTi(bf) * Wr(n) 
					BfR = FFTr(be) - FFTr(bf) * Wr(n) + FFTi(bf) * Wi(n) 
					BfI = FFTi(be) - FFTr(bf) * Wi(n) - FFTi(bf) * Wr(n) 
					
					FFTr(be) = BeR
					FFTi(be) = BeI
					FFTr(bf) = BfR
					FFTi(bf) = BfI
					
				Next n4
			Next k
		Next L8
	End Sub
	
	Public Function SbSkip(ByRef sk As Short) As Short
		' Rounds sk up to a multiple of 16, since True is -1: 20 gives (1+1)*16 = 32, and 32 stays
		' 32.
		SbSkip = (sk \ 16 - ((sk Mod 16) > 0)) * 16
	End Function
	Public Function B1Conv(ByRef B As Byte) As Short
		' Reads the byte as signed: 200 becomes -56, and values up to 127 are unchanged.
		B1Conv = B + (B > 127) * 256
	End Function
	Public Function CBLB_Int(ByVal Dt As Short) As Short
		Dim B As String
		B = VB.Right("000" & Hex(Dt), 4)
		' Swaps the bytes: 258 (&H0102) becomes 513 (&H0201).
		CBLB_Int = Val("&H" & VB.Right(B, 2) & VB.Left(B, 2))
	End Function
    Public Function CBLB_47(ByVal Dt As Short) As Short
        Dim B As String
        B = VB.Right("000" & Hex(Dt), 4)
        ' With &H0050, the low byte 80 gives (80-64)*256 + 0 - 16384 = -12288; every input stays
        ' within the Short range.
        CBLB_47 = (Val("&H" & VB.Right(B, 2)) - 64) * 256 + Val("&H" & VB.Left(B, 2)) - 16384
    End Function
End Module
