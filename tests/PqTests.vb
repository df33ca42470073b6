Imports M88xxVIPQ

''' <summary>実効値演算 (P-Q to CSV), its 10 ms mode and the automatic phase check.</summary>
Public Class PqTests
    Private ReadOnly form As Form1 = Ui.Main

    Public Sub New()
        Ui.Reset()
    End Sub

    ''' <summary>
    ''' A balanced 50 Hz load lagging 30°, 2000 samples a second: ch1 = Vuv, ch2 = Vwv (100 V
    ''' peak), ch3 = Iu, ch4 = Iw (50 A peak); reverse rotation exchanges v and w. A fifth
    ''' harmonic, when given, adds that many counts at 0° to each voltage and at 150° to each current.
    ''' Logic bytes, when given, follow the samples.
    ''' </summary>
    Friend Shared Function Balanced(dir As String, Optional reverse As Boolean = False, Optional samples As Integer = 400, Optional name As String = "A.MEM", Optional time As String = "12:34:56", Optional fifth As Integer = 0, Optional logic As Byte() = Nothing) As String
        Dim s = If(reverse, -1, 1)
        Dim file = IO.Path.Combine(dir, name)
        Dim data = Files.Sines(samples, 2000, {1000, 1000, 500, 500}, {30 * s, 90 * s, -30, If(reverse, -150, 90)})
        Dim harmonic = Files.Sines(samples, 2000, {fifth, fifth, fifth, fifth}, {0, 0, 150, 150}, {250, 250, 250, 250})
        For n = 0 To samples - 1
            For c = 0 To 3
                data(n, c) += harmonic(n, c)
            Next
        Next
        Files.WriteHw(file, "8841", "50ms", 100, 1000, {"100V", "100V", "100V", "100V"}, data, logic:=logic, time:=time)
        Return file
    End Function

    ''' <summary>Picks 実効値演算 with PT 1 and a clamp factor of 1.</summary>
    Friend Shared Sub PqMode(form As Form1)
        form.Option2(0).PerformClick()
        form.Text7(0).Text = "1"
        form.Text7(1).Text = "0.2"
    End Sub

    Private Function Convert(file As String, Optional setUp As Action = Nothing) As String()()
        Ui.Open(file)
        Ui.Run(
            Sub()
                PqMode(form)
                setUp?.Invoke()
                form.Command1.PerformClick()
            End Sub)
        Return Files.Csv(IO.Path.GetDirectoryName(file) & "/17D12-34-56.csv")
    End Function

    Private Shared Sub Near(expected As Double, actual As String)
        Assert.InRange(Double.Parse(actual.Trim()), expected * 0.995, expected * 1.005)
    End Sub

    ''' <summary>V, I, P = √3·V·I·cos30°/1000 and Q = √3·V·I·sin30°/1000 in the named columns.</summary>
    Private Shared Sub AssertVipq(header As String(), row As String())
        Dim v = 100 / Math.Sqrt(2), i = 50 / Math.Sqrt(2)
        Near(v, row(Array.IndexOf(header, "V(V)")))
        Near(i, row(Array.IndexOf(header, "I1(A)")))
        Near(Math.Sqrt(3) * v * i * Math.Cos(Math.PI / 6) / 1000, row(Array.IndexOf(header, "P1(kW)")))
        Near(Math.Sqrt(3) * v * i * Math.Sin(Math.PI / 6) / 1000, row(Array.IndexOf(header, "Q1(kVar)")))
    End Sub

    <Fact>
    Public Sub RmsPqWithEveryOptionColumn()
        Dim rows = Convert(Balanced(Files.NewFolder(), fifth:=20),
            Sub()
                form.Check13.Checked = False
                form.Check1.Checked = True
                form.Check3.Checked = True
                form.Check5.Checked = True
                form.Check6.Checked = True
                form.Check12(0).Checked = True
                form.Check12(1).Checked = True
            End Sub)
        Ui.Run(Sub() form.Check12(0).Checked = False)
        Ui.Run(Sub() form.Check12(1).Checked = False)
        Assert.Equal({Files.Day.ToString("yyyy/MM/dd"), "12:34:56", "PT=1", "ｸﾗﾝﾌﾟ1=0.2"}, rows(0))
        Dim header = rows(1)
        For Each name In {"基本(V)", "基本1(A)", "5次(V)", "5次1(A)", "Vuv", "I1u", "Q1w", "補償前V", "理論補償値", "周波数"}
            Assert.Contains(name, header)
        Next
        Assert.Equal(12, rows.Length)
        ' 周波数 is the last column, and the first interval has no period to give it.
        Assert.Equal(header.Length - 1, Array.IndexOf(header, "周波数"))
        For Each row In rows.Skip(2)
            Assert.Equal(header.Length - If(row Is rows(2), 1, 0), row.Length)
            AssertVipq(header, row)
            Assert.InRange(Double.Parse(row(Array.IndexOf(header, "5r1(ﾟ)"))), 149, 151)
            Near(100 / Math.Sqrt(2), row(Array.IndexOf(header, "基本(V)")))
            Near(100 / Math.Sqrt(2), row(Array.IndexOf(header, "Vuv")))
        Next
        Near(50, rows(3)(Array.IndexOf(header, "周波数")))
    End Sub

    <Fact>
    Public Sub TenMsMovingAverageOnALongFile()
        Dim rows = Convert(Balanced(Files.NewFolder(), samples:=33000), Sub() form.Check13.Checked = True)
        Ui.Run(Sub() form.Check13.Checked = False)
        Dim header = rows(1)
        Assert.Equal(825, rows.Length)
        For Each row In rows.Skip(2)
            AssertVipq(header, row)
        Next
    End Sub

    <Fact>
    Public Sub PhaseCheckFindsTheRotation()
        For Each reverse In {False, True}
            Dim rows = Convert(Balanced(Files.NewFolder(), reverse), Sub() form.Check2.Checked = True)
            Ui.Run(
                Sub()
                    Assert.Equal(Not reverse, form.Option4(0).Checked)
                    Assert.Equal(reverse, form.Option4(1).Checked)
                End Sub)
            AssertVipq(rows(1), rows(2))
        Next
    End Sub
End Class
