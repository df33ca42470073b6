Option Strict Off
Option Explicit On
''' <summary>
''' The waveform display (波形表示). One scroll step is 1/50 s: HScroll1.Value is the left edge of
''' the view and Text2 its width in those steps. Each channel in use gets its own band.
''' </summary>
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form

	''' <summary>First sample and sample count of the last drawing.</summary>
	Friend FirstSample, SampleCount As Integer

	Private Sub HScroll1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HScroll1.ValueChanged
		Picture1.Invalidate()
	End Sub

	Private Sub Text2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2.TextChanged
		' A new width sets the bar up again as Form1's Command2 does.
		If Not Visible Or Val(Text2.Text) < 1 Then Exit Sub
		HScroll1.LargeChange = Val(Text2.Text)
		HScroll1.Maximum = Form1.LabSTim.Text * 50 - Val(Text2.Text) + HScroll1.LargeChange - 1
		Picture1.Invalidate()
	End Sub

	Private Sub Picture1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
		If Dt Is Nothing Then Exit Sub
		Dim rate As Single = Val(Form1.Label21.Text)
		Dim vDiv As Single = Val(Form1.V_Div.Text)
		If vDiv = 0 Then vDiv = 1
		FirstSample = Math.Max(0, HScroll1.Value * rate / 50)
		SampleCount = Math.Min(Val(Text2.Text) * rate / 50, UBound(Dt, 1) - FirstSample)
		If SampleCount < 2 Then Exit Sub
		Dim colors() As Color = {Color.Yellow, Color.Cyan, Color.Lime, Color.Magenta, Color.Orange, Color.White, Color.Red, Color.DodgerBlue}
		Dim bandH As Single = Picture1.ClientSize.Height / (ChN + 1)
		Dim xStep As Single = Picture1.ClientSize.Width / (SampleCount - 1)
		Dim col, i As Integer
		For col = 0 To Math.Min(ChN, UBound(Dt, 2))
			' Each band is scaled to the largest value it shows.
			Dim values(SampleCount - 1) As Single
			Dim peak As Single = 0
			For i = 0 To SampleCount - 1
				values(i) = Dt(FirstSample + i, col) * chl(col) / vDiv
				peak = Math.Max(peak, Math.Abs(values(i)))
			Next i
			If peak = 0 Then peak = 1
			Dim mid As Single = bandH * (col + 0.5!)
			Dim pts(SampleCount - 1) As PointF
			For i = 0 To SampleCount - 1
				pts(i) = New PointF(i * xStep, mid - values(i) / peak * bandH * 0.45!)
			Next i
			Using pen As New Pen(colors(col Mod colors.Length))
				e.Graphics.DrawLines(pen, pts)
			End Using
			e.Graphics.DrawString("ch" & (col + 1) & " " & Format(peak, "0.###"), Font, Brushes.White, 2, mid - bandH / 2)
		Next col
	End Sub

	Private Sub Form2_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Form1 hid itself when it opened this display.
		Form1.Show()
	End Sub
End Class
