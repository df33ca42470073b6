Imports M88xxVIPQ

''' <summary>生データ出力, hourly statistics and 全ﾌｧｲﾙ処理.</summary>
Public Class CsvTests
    Private ReadOnly form As Form1 = Ui.Main

    Public Sub New()
        Ui.Reset()
    End Sub

    ''' <summary>
    ''' Type 2 is set before every open. An RMS file then switches it to 3, as
    ''' RawDataOfAnRmsFileGivesMaxMinPairs checks.
    ''' </summary>
    Private Sub Open(file As String)
        Ui.Run(Sub() form.Option1(2).Checked = True)
        Ui.Open(file)
    End Sub

    ''' <summary>
    ''' Header names are matched exactly, leading space included (as in " V(Ave)"), while values are
    ''' trimmed. A name that is not found gives index -1, and r(-1) throws.
    ''' </summary>
    Friend Shared Function Column(rows As String()(), name As String) As Double()
        Dim i = Array.IndexOf(rows(0), name)
        Return rows.Skip(1).Select(Function(r) Double.Parse(r(i).Trim())).ToArray()
    End Function

    <Fact>
    Public Sub RawDataRangeAndFactors()
        Dim dir = Files.NewFolder()
        Dim data = Files.Sines(100, 10000, {1000, 500}, {0, 90})
        Files.WriteHw(IO.Path.Combine(dir, "A.MEM"), "8841", "10ms", 100, 1000, {"100V", "50V"}, data)
        Open(IO.Path.Combine(dir, "A.MEM"))
        Ui.Run(
            Sub()
                form.Option2(1).PerformClick()
                form.Check15.Checked = False
                ' Text2 bounds the rows: 2 to 5 keeps samples 2, 3, 4 and 5, which is
                ' Enumerable.Range(2, 4).
                form.Text2(0).Text = "2"
                form.Text2(1).Text = "5"
                ' Text3 multiplies a channel, so ch1 becomes data·100·2/1000 while ch2 stays at
                ' data·50/1000.
                form.Text3(0).Text = "2"
                form.Text3(1).Text = "1"
                form.Command1.PerformClick()
            End Sub)
        Dim rows = Files.Csv(IO.Path.Combine(dir, "17D12-34-56.csv")).Skip(1).ToArray()
        Assert.Equal({"ms", "ch1", "ch2"}, rows(0))
        ' Sample n sits at n/10 ms, so samples 2 to 5 read 0.2 to 0.5.
        Assert.Equal({0.2, 0.3, 0.4, 0.5}, Column(rows, "ms"))
        Assert.Equal(Enumerable.Range(2, 4).Select(Function(x) data(x, 0) * 100 * 2 / 1000.0), Column(rows, "ch1"))
        Assert.Equal(Enumerable.Range(2, 4).Select(Function(x) data(x, 1) * 50 / 1000.0), Column(rows, "ch2"))
    End Sub

    <Fact>
    Public Sub RawDataOfAnRmsFileGivesMaxMinPairs()
        Dim dir = Files.NewFolder()
        Dim data = Files.Sines(10, 1, {1000, 900, 500, 400}, {0, 90, 0, 90}, {0.1, 0.1, 0.1, 0.1})
        ' Ten samples in four columns, a Max and a min column for each of the two channels.
        Files.WriteHw(IO.Path.Combine(dir, "A.RMS"), "8841", "1s", 1, 1000, {"100V", "50V"}, data, rms:=True)
        Open(IO.Path.Combine(dir, "A.RMS"))
        Ui.Run(
            Sub()
                ' Opening the RMS file moved the type from 2 to 3.
                Assert.True(form.Option1(3).Checked)
                form.Check11.Checked = False
                form.Text2(0).Text = "0"
                form.Text3(0).Text = "1"
                form.Command1.PerformClick()
            End Sub)
        Dim rows = Files.Csv(IO.Path.Combine(dir, "17D12-34-56.csv")).Skip(1).ToArray()
        Assert.Equal({"日時", "ch1Max", "ch1min", "ch2Max", "ch2min"}, rows(0))
        ' Column 0 at 100 V with factor 1 gives data/10; the min column comes from column 1.
        Assert.Equal(Enumerable.Range(0, 10).Select(Function(x) data(x, 0) / 10.0), Column(rows, "ch1Max"))
        Assert.Equal(Enumerable.Range(0, 10).Select(Function(x) data(x, 1) / 10.0), Column(rows, "ch1min"))
    End Sub

    <Fact>
    Public Sub HourlyStatisticsOfRmsAndLoggerFiles()
        ' One sample a minute for three hours from 12:34:56 (RMS) or 12:00:30 (8420).
        Dim minutes(179, 3) As Integer
        For n = 0 To 179
            minutes(n, 0) = n
            minutes(n, 1) = -n
        Next
        Dim rmsDir = Files.NewFolder()
        Files.WriteHw(IO.Path.Combine(rmsDir, "A.RMS"), "8841", "1min", 1, 1000, {"100V", "100V"}, minutes, rms:=True)
        Open(IO.Path.Combine(rmsDir, "A.RMS"))
        Ui.Run(
            Sub()
                form.Text3(0).Text = "1"
                form.Check11.Checked = True
                ' With Check11 ticked, Command3 writes the hour-by-hour table checked below.
                form.Command3.PerformClick()
            End Sub)
        Dim rows = Files.Csv(IO.Path.Combine(rmsDir, "Rms時刻統計DT.csv"))
        ' Take(7) checks only the leading headers; more columns follow, among them n.
        Assert.Equal({"測定日時", "ch1Max(Ave)", "ch1min(Ave)", "ch1Max(Max)", "ch1min(Max)", "ch1Max(min)", "ch1min(min)"}, rows(0).Take(7))
        ' Each row is dated at the start of its hour, from 12:00 to 15:00.
        Assert.Equal({12, 13, 14, 15}.Select(Function(h) Files.Day.AddHours(h)), rows.Skip(1).Select(Function(r) CDate(r(0))))
        ' From 12:34:56, minutes 0 to 25 stay within hour 12, giving 26. Hours 13 and 14 take 60
        ' each, and hour 15 takes the last 34 of the 180.
        Assert.Equal({26.0, 60, 60, 34}, Column(rows, "n"))
        ' 13:00 holds minutes 26 to 85, scaled by 100/1000.
        Assert.Equal({5.55, 8.5, 2.6}, {rows(2)(1), rows(2)(3), rows(2)(5)}.Select(Function(v) Math.Round(Double.Parse(v), 2)))
        ' The min column holds -n, so its largest value is -2.6 and its smallest -8.5.
        Assert.Equal({-5.55, -2.6, -8.5}, {rows(2)(2), rows(2)(4), rows(2)(6)}.Select(Function(v) Math.Round(Double.Parse(v), 2)))

        Dim loggerDir = Files.NewFolder()
        Dim logged(179, 1) As Integer
        For n = 0 To 179
            logged(n, 0) = n * 100
        Next
        Files.Write8420(IO.Path.Combine(loggerDir, "A.MEM"), "1min", {"5V", "5V"}, logged)
        Open(IO.Path.Combine(loggerDir, "A.MEM"))
        Ui.Run(
            Sub()
                form.Check11.Checked = True
                form.Command3.PerformClick()
            End Sub)
        rows = Files.Csv(IO.Path.Combine(loggerDir, "時刻統計DT.csv"))
        Assert.Equal({"測定日時", "ch1(Ave)", "ch1(Max)", "ch1(min)"}, rows(0).Take(4))
        ' Starting at 12:00:30, the 180 minutes fill the 12, 13 and 14 o'clock hours exactly,
        ' giving a header and three rows.
        Assert.Equal(4, rows.Length)
        ' In the first hour the mean count is 2950 and the peak 5900, which the 5/20000 scaling
        ' turns into 0.7375 and 1.475.
        Assert.Equal({60.0, 60, 60}, Column(rows, "n"))
        ' 12:00 holds minutes 0 to 59: n·100 counts of 5 V in 20000.
        Assert.Equal({0.7375, 1.475, 0}, rows(1).Skip(1).Take(3).Select(Function(v) Math.Round(Double.Parse(v), 4)))
        ' Check11 is cleared again before the test ends.
        Ui.Run(Sub() form.Check11.Checked = False)
    End Sub

    ''' <summary>A folder of two P-Q files, the first one opened in 実効値演算.</summary>
    Private Function TwoBalancedFiles(Optional logic As Byte() = Nothing) As String
        ' The logic bytes, if any, are passed to both files.
        Dim dir = Files.NewFolder()
        PqTests.Balanced(dir, name:="A.MEM", time:="10:00:00", logic:=logic)
        PqTests.Balanced(dir, name:="B.MEM", time:="11:00:00", logic:=logic)
        Open(IO.Path.Combine(dir, "A.MEM"))
        Ui.Run(Sub() PqTests.PqMode(form))
        Return dir
    End Function

    <Fact>
    Public Sub BatchOverAFolder()
        Dim dir = TwoBalancedFiles()
        Ui.Run(
            Sub()
                form.Command3.PerformClick()
            End Sub)
        ' Command3 converts every listed file to its own CSV, named by its recording time.
        Assert.True(IO.File.Exists(IO.Path.Combine(dir, "17D10-00-00.csv")))
        Assert.True(IO.File.Exists(IO.Path.Combine(dir, "17D11-00-00.csv")))
        Dim rows = Files.Csv(IO.Path.Combine(dir, "PQp-pDT.csv"))
        ' The summary holds one row per file; sorting makes the check independent of the order the
        ' files are processed in.
        Assert.Equal({"17D10-00-00.csv", "17D11-00-00.csv"}, rows.Skip(1).Select(Function(r) r(0)).OrderBy(Function(n) n))
        For Each name In {" V(Ave)", "V(Max)", "V(min)"}
            ' Ave, Max and min all fall in the same band, since both files come from
            ' PqTests.Balanced with only name and time differing.
            Assert.All(Column(rows, name), Sub(v) Assert.InRange(v, 70.3, 71.1))
        Next
        Assert.All(Column(rows, "Q1(Ave)"), Sub(v) Assert.InRange(v, 2.15, 2.18))

        ' An empty file listed first hands the header to the next file with data.
        Dim first As String = Nothing
        Ui.Run(Sub() first = CStr(form.ListBox1.Items(0)))
        ' The listed file is overwritten with zero bytes, which keeps its name in ListBox1.
        IO.File.WriteAllBytes(IO.Path.Combine(dir, first), {})
        Ui.Run(Sub() form.Command3.PerformClick())
        rows = Files.Csv(IO.Path.Combine(dir, "PQp-pDT.csv"))
        ' A header and the row of the one file with data.
        Assert.Equal(2, rows.Length)
        Assert.InRange(Column(rows, " V(Ave)")(0), 70.3, 71.1)
    End Sub

    <Fact>
    Public Sub BatchOfRmsFilesAveragesTheSamplesOfTheStep()
        Dim dir = Files.NewFolder()
        Dim data = FormatTests.Ramp(10, 4)
        Files.WriteHw(IO.Path.Combine(dir, "A.RMS"), "8841", "1s", 1, 1000, {"100V", "50V"}, data, rms:=True)
        Files.WriteHw(IO.Path.Combine(dir, "B.RMS"), "8841", "1s", 1, 1000, {"100V", "50V"}, data, rms:=True, time:="13:00:00")
        Open(IO.Path.Combine(dir, "A.RMS"))
        ' Text4 is read on Leave, so the protected OnLeave is called by reflection after each
        ' change. The second call sets the step back to 1 for later tests.
        Dim leave = GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Ui.Run(
            Sub()
                form.Text3(0).Text = "1"
                form.Text3(1).Text = "1"
                form.Text4.Text = "2"
                leave.Invoke(form.Text4, {EventArgs.Empty})
                form.Command3.PerformClick()
                form.Text4.Text = "1"
                leave.Invoke(form.Text4, {EventArgs.Empty})
            End Sub)
        Dim rows = Files.Csv(IO.Path.Combine(dir, "Rms統計DT.csv"))
        ' A header and one row per file.
        Assert.Equal(3, rows.Length)
        ' Samples 0, 2, 4, 6 and 8 of 100 + n, scaled by 100/1000.
        Assert.Equal({10.4, 10.4}, Column(rows, "ch1Max(Ave)").Select(Function(v) Math.Round(v, 4)))
        ' The largest of those samples is 108, which gives 10.8; their mean, 104, gave the 10.4
        ' above.
        Assert.Equal({10.8, 10.8}, Column(rows, "ch1Max(Max)").Select(Function(v) Math.Round(v, 4)))
        Assert.Equal({19.6, 19.6}, Column(rows, "ch1min(Ave)").Select(Function(v) Math.Round(v, 4)))
    End Sub

    <Fact>
    Public Sub BatchWithStatisticsOnlyAndCompensationColumns()
        Dim dir = TwoBalancedFiles(New Byte(399) {})
        Ui.Run(
            Sub()
                ' Check13 clears and locks Check1, Check3 and Check5 on the shared form.
                form.Check13.Checked = True
                form.Check10.Checked = True
                form.Check12(0).Checked = True
                form.Command3.PerformClick()
                ' The boxes are undone in reverse order. Unchecking Check13 unlocks Check1, Check3
                ' and Check5 but leaves them unticked.
                form.Check12(0).Checked = False
                form.Check10.Checked = False
                form.Check13.Checked = False
            End Sub)
        ' With these settings only the summary is written, with no per-file CSV.
        Assert.False(IO.File.Exists(IO.Path.Combine(dir, "17D10-00-00.csv")))
        Dim rows = Files.Csv(IO.Path.Combine(dir, "PQp-pDT.csv"))
        ' A header and one row per file.
        Assert.Equal(3, rows.Length)
        Assert.All(Column(rows, " V(Ave)"), Sub(v) Assert.InRange(v, 70.3, 71.1))
    End Sub
End Class
