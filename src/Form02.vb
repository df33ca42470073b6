Option Strict Off
Option Explicit On
''' <summary>
''' The vector display (ﾍﾞｸﾄﾙ表示) and the automatic phase check (自動位相確認): the fundamental
''' phasors of the loaded data, the line voltages ch1 and ch2 (V connection, common "－" terminal)
''' and the currents of each pair, with angles relative to ch1.
''' </summary>
Partial Friend Class Form02
	Inherits System.Windows.Forms.Form

	''' <summary>RMS of the fundamental (scaled as the other jobs scale Dt) and angle in degrees.</summary>
	Friend Amplitude(), Angle() As Single

	''' <summary>Every show, the first one included, works the phasors out again.</summary>
	Private Sub Form02_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
		If Visible Then Phasors()
	End Sub

	''' <summary>
	''' Works out the phasors over the whole cycles of the supply frequency chosen on Form1, and
	''' with Check2 ticked sets the rotation there: ch2 leading ch1 is forward (Option4(0)),
	''' lagging is reverse (Option4(1)).
	''' </summary>
	Private Sub Phasors()
		If Dt Is Nothing OrElse Yuko < 2 Then Exit Sub
		Dim freq As Single = IIf(Form1.Option5(1).Checked, 60, 50)
		Dim rate As Single = Val(Form1.Label21.Text)
		Dim vDiv As Single = Val(Form1.V_Div.Text)
		If rate <= 0 Or vDiv = 0 Then Exit Sub
		Dim n As Integer = Math.Min(Val(Form1.LabASn.Text), UBound(Dt, 1))
		If n * freq >= rate Then n = Int(Int(n * freq / rate) * rate / freq)
		Dim cols As Integer = Math.Min(Yuko - 1, UBound(Dt, 2))
		ReDim Amplitude(cols), Angle(cols)
		Dim col, i As Integer
		For col = 0 To cols
			Dim re As Double = 0, im As Double = 0
			For i = 0 To n - 1
				re += Dt(i, col) * Math.Cos(2 * Math.PI * freq * i / rate)
				im -= Dt(i, col) * Math.Sin(2 * Math.PI * freq * i / rate)
			Next i
			Amplitude(col) = Math.Sqrt(re * re + im * im) * Math.Sqrt(2) / n * chl(col) / vDiv
			Angle(col) = Math.Atan2(im, re) * 180 / Math.PI
		Next col
		Dim ref As Single = Angle(0)
		Label1.Text = ""
		For col = 0 To cols
			Angle(col) = Angle(col) - ref
			Angle(col) = Angle(col) - 360 * Math.Round(Angle(col) / 360)
			Label1.Text = Label1.Text & "ch" & (col + 1) & "  " & Format(Amplitude(col), "0.###") & "  " & Format(Angle(col), "0.0") & "°" & vbCrLf
		Next col
		If Form1.Check2.Checked Then
			If Angle(1) > 0 Then
				Form1.Option4(0).Checked = True
			Else
				Form1.Option4(1).Checked = True
			End If
		End If
		Picture1.Invalidate()
	End Sub

	Private Sub Picture1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture1.Paint
		If Amplitude Is Nothing Then Exit Sub
		Dim c As New PointF(Picture1.ClientSize.Width / 2, Picture1.ClientSize.Height / 2)
		Dim r As Single = Math.Min(c.X, c.Y) * 0.9!
		Dim vMax As Single = Math.Max(Amplitude(0), Amplitude(1))
		Dim iMax As Single = 0
		Dim col As Integer
		For col = 2 To UBound(Amplitude)
			iMax = Math.Max(iMax, Amplitude(col))
		Next col
		For col = 0 To UBound(Amplitude)
			' Voltages and currents each get their own scale.
			Dim peak As Single = IIf(col < 2, vMax, iMax)
			If peak = 0 Then Continue For
			Dim len As Single = Amplitude(col) / peak * r * IIf(col < 2, 1, 0.7!)
			Dim tip As New PointF(c.X + len * Math.Cos(Angle(col) * Math.PI / 180), c.Y - len * Math.Sin(Angle(col) * Math.PI / 180))
			Using pen As New Pen(If(col < 2, Color.Yellow, Color.Cyan), 2)
				pen.CustomEndCap = New System.Drawing.Drawing2D.AdjustableArrowCap(4, 4)
				e.Graphics.DrawLine(pen, c, tip)
			End Using
			e.Graphics.DrawString("ch" & (col + 1), Font, Brushes.White, tip)
		Next col
	End Sub

	Private Sub Form02_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' Form1 hid itself when it opened this display.
		Form1.Show()
	End Sub
End Class
