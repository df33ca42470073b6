Imports M88xxVIPQ

''' <summary>PQデータFFT, CHデータFFT and 時間移動FFT on files of 6400 samples a second.</summary>
Public Class FftTests
    Private ReadOnly form As Form1 = Ui.Main

    Public Sub New()
        ' xUnit builds a new instance for each test, so Ui.Reset runs before every test.
        Ui.Reset()
    End Sub

    ''' <summary>ch1 = 100·sin(ωt) + 10·sin(5ωt+30°), ch2 = 100·cos(ωt) + 10·sin(3ωt+120°), scaled 1:1.</summary>
    Private Shared Function TwoChannels(dir As String) As String
        ' 4096 samples at 6400 a second hold exactly 32 cycles of 50 Hz (128 samples each), so the
        ' 50, 150 and 250 Hz parts each complete a whole number of cycles in the record.
        Dim data(4095, 1) As Integer
        For n = 0 To 4095
            Dim wt = 2 * Math.PI * 50 * n / 6400
            ' Counts are ten times the values in the summary: 1000 counts read back as about 100
            ' and 100 counts as about 10 in the checks below.
            data(n, 0) = CInt(Math.Round(1000 * Math.Sin(wt) + 100 * Math.Sin(5 * wt + Math.PI / 6)))
            data(n, 1) = CInt(Math.Round(1000 * Math.Cos(wt) + 100 * Math.Sin(3 * wt + 2 * Math.PI / 3)))
        Next
        Dim file = IO.Path.Combine(dir, "A.MEM")
        ' 320 samples per DIV at 50 ms/DIV gives 6400 samples a second, the rate the sines above
        ' assume; 4096 \ 320 = 12 goes into the DIV-count field.
        Files.WriteHw(file, "8841", "50ms", 320, 100, {"10V", "10V"}, data)
        Return file
    End Function

    ''' <summary>
    ''' Applies setUp and clicks Command1 inside Ui.Run, then reads the CSV written beside the
    ''' input; the name 17D12-34-56 comes from day 17 and the 12:34:56 time that WriteHw stores.
    ''' </summary>
    Private Function Run(file As String, setUp As Action) As String()()
        Ui.Open(file)
        Ui.Run(
            Sub()
                setUp()
                form.Command1.PerformClick()
            End Sub)
        Return Files.Csv(IO.Path.GetDirectoryName(file) & "/17D12-34-56.csv")
    End Function

    Private Shared Function Row(rows As String()(), hz As Double) As String()
        ' Header rows fail the parse and are skipped; First throws if no row lies within 0.001 Hz
        ' of hz, and that fails the test.
        Return rows.First(Function(r) Double.TryParse(r(0).Trim(), Nothing) AndAlso Math.Abs(Double.Parse(r(0).Trim()) - hz) < 0.001)
    End Function

    Private Shared Function Value(text As String) As Double
        Return Double.Parse(text.Trim())
    End Function

    <Fact>
    Public Sub ChannelFftGivesAmplitudesAndPhases()
        Dim rows = Run(TwoChannels(Files.NewFolder()),
            Sub()
                form.Option2(3).PerformClick()
                form.Text3(0).Text = "1"
                form.Text3(1).Text = "1"
            End Sub)
        Assert.Equal({"Hz", "ch1", "θ1", "ch2", "θ2"}, rows(1))
        Dim fundamental = Row(rows, 50), fifth = Row(rows, 250)
        Assert.InRange(Value(fundamental(1)), 99.5, 100.5)
        Assert.InRange(Value(fifth(1)), 9.9, 10.1)
        Assert.InRange(Value(fifth(2)), 29, 31)
        Assert.InRange(Value(fundamental(3)), 99.5, 100.5)
        ' ch2's fundamental is a cosine, a sine at 90°; Abs accepts either sign of the reported
        ' phase.
        Assert.InRange(Math.Abs(Value(fundamental(4))), 89, 91)
        Assert.InRange(Value(Row(rows, 150)(4)), 119, 121)
        ' No 100 Hz part was put into ch1, so its bin must stay near zero.
        Assert.InRange(Value(Row(rows, 100)(1)), 0, 0.1)
    End Sub

    <Fact>
    Public Sub PqFftOfALongBalancedFile()
        Dim file = IO.Path.Combine(Files.NewFolder(), "A.MEM")
        ' 32768 samples at 6400 a second; the amplitudes and phases match the forward case of
        ' PqTests.Balanced.
        Files.WriteHw(file, "8841", "50ms", 320, 1000, {"100V", "100V", "100V", "100V"},
                      Files.Sines(32768, 6400, {1000, 1000, 500, 500}, {30, 90, -30, 90}))
        Dim rows = Run(file,
            Sub()
                PqTests.PqMode(form)
                form.Option2(2).PerformClick()
            End Sub)
        Assert.Equal({"Hz", "V", "3VRms", "I1", "3IRms", "P1", "Q1"}, rows(1))
        Assert.All(rows.Skip(2), Sub(r) Assert.Equal(7, r.Length))
        Dim fundamental = Row(rows, 50)
        ' 1000 counts are 100 V peak, so the RMS is 100/√2 ≈ 70.71; the 500-count current gives
        ' 50/√2 ≈ 35.36 with PqMode's settings.
        Assert.InRange(Value(fundamental(1)), 70.4, 71.0)
        Assert.InRange(Value(fundamental(3)), 35.2, 35.5)
    End Sub

    <Fact>
    Public Sub MovingFftWritesOneFilePerChannel()
        Dim file = TwoChannels(Files.NewFolder())
        Ui.Open(file)
        Ui.Run(
            Sub()
                form.Option2(3).PerformClick()
                form.Check4.Checked = True
                form.Text11.Text = "9"
                form.Text10(0).Text = "0"
                form.Command1.PerformClick()
            End Sub)
        For Each channel In {"ch1", "ch2"}
            Dim rows = Files.Csv(IO.Path.GetDirectoryName(file) & "/17D12-34-56" & channel & ".csv")
            ' The 50 Hz column is located by its header text rather than by position.
            Dim bin = Array.IndexOf(rows(0), "0.05kHz")
            Assert.Equal({"ms", "オーバー"}, rows(0).Take(2))
            Assert.Equal(52, rows.Length - 1)
            ' Each window sees the same steady sine, so every row's 50 Hz amplitude stays near
            ' 100.
            Assert.All(rows.Skip(1), Sub(r) Assert.InRange(Value(r(bin)), 99.0, 101.0))
        Next
    End Sub
End Class
