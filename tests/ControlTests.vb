Imports M88xxVIPQ

''' <summary>Handlers of Form1's controls: channel swap and invert, the file list, FFT size, rate, exit.</summary>
Public Class ControlTests
    ''' <summary>
    ''' This is one shared form. Settings left by one test are seen by the next, here and in
    ''' CsvTests, unless the test undoes them, as several do at their end.
    ''' </summary>
    Private ReadOnly form As Form1 = Ui.Main
    Private ReadOnly data As Integer(,) = Files.Sines(100, 10000, {1000, 500, 300}, {0, 90, 45})
    Private ReadOnly file As String = IO.Path.Combine(Files.NewFolder(), "A.MEM")

    ''' <summary>
    ''' xUnit builds a new instance for every Fact, so each test starts after Ui.Reset, with A.MEM
    ''' freshly written into the folder Files.NewFolder returned.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
        Files.WriteHw(file, "8841", "10ms", 100, 1000, {"100V", "50V", "20V"}, data)
    End Sub

    ''' <summary>
    ''' Opens the file, ticks Check16 and the invert of one row, converts in 生データ出力, then
    ''' picks a channel on selector 0 and converts again; the rows of that second CSV.
    ''' </summary>
    Private Function MapAndConvert(file As String, picked As Short, inverted As Short) As String()()
        ' Option1(2) is chosen before the file is opened, the same order CsvTests.Open uses.
        Ui.Run(Sub() form.Option1(2).Checked = True)
        Ui.Open(file)
        Ui.Run(
            Sub()
                form.Check16.Checked = True
                form.Check17(inverted).CheckState = CheckState.Checked
                form.Option2(1).PerformClick()
                For i As Short = 0 To 2
                    form.Text3(i).Text = "1"
                Next
                form.Command1.PerformClick()
                ' Form1's Load starts selector i on channel i. Picking channel picked on selector
                ' 0 therefore makes the selector that held it take channel 0, which the next line
                ' checks.
                form.Combo1(0).SelectedIndex = picked
                Assert.Equal(0, form.Combo1(picked).SelectedIndex)
                form.Command1.PerformClick()
                ' Cleared again so the shared form leaves with no row inverted.
                form.Check17(inverted).CheckState = CheckState.Unchecked
            End Sub)
        ' The name carries the recording time, as 17D10-00-00.csv does for a file written at
        ' 10:00:00 in CsvTests. Skip(1) drops the line above the column names, leaving the names
        ' in rows(0) for CsvTests.Column.
        Return Files.Csv(IO.Path.GetDirectoryName(file) & "/17D12-34-56.csv").Skip(1).ToArray()
    End Function

    ''' <summary>Each value of the column is the file's column times the factor, to 4 places.</summary>
    Private Shared Sub AssertColumn(rows As String()(), name As String, data As Integer(,), column As Integer, factor As Double)
        Dim values = CsvTests.Column(rows, name)
        For n = 0 To values.Length - 1
            ' The third argument rounds both numbers to 4 decimal places before they are compared.
            Assert.Equal(data(n, column) * factor, values(n), 4)
        Next
    End Sub

    <Fact>
    Public Sub ChannelSwapAndInvert()
        Dim ramp = FormatTests.Ramp(100, 3)
        Files.WriteHw(file, "8841", "10ms", 100, 1000, {"100V", "50V", "20V"}, ramp)
        ' Channel 3 goes to selector 0 and row 1 is inverted. So ch1 shows column 2 at 20 V, ch2
        ' is column 1 negated, ch3 takes column 0, and the range label follows the moved channel.
        Dim rows = MapAndConvert(file, 2, 1)
        Ui.Run(Sub() Assert.Equal("20V/DIV", form.Label14(0).Text))
        AssertColumn(rows, "ch1", ramp, 2, 20 / 1000)
        AssertColumn(rows, "ch2", ramp, 1, -50 / 1000)
        AssertColumn(rows, "ch3", ramp, 0, 100 / 1000)
    End Sub

    <Fact>
    Public Sub ChannelSwapAndInvertOf886xFile()
        ' Scale factors 1000 and 2000: 16 and 32 times the stored value.
        Dim ramp = FormatTests.Ramp(20, 2)
        Files.WriteHw(file, "8860", "10ms", 100, 1000, {"100V", "50V"}, ramp)
        ' Row 0 is inverted and now shows the second channel, so the invert follows the output
        ' row: ch1 is column 1 times -32.
        Dim rows = MapAndConvert(file, 1, 0)
        AssertColumn(rows, "ch1", ramp, 1, -32)
        AssertColumn(rows, "ch2", ramp, 0, 16)
    End Sub

    <Fact>
    Public Sub ChannelSwapAndInvertMoveRmsPairs()
        Dim ramp = FormatTests.Ramp(20, 4)
        Dim rmsFile = IO.Path.ChangeExtension(file, "RMS")
        ' Two channels but four columns, since each RMS channel is a Max and min pair.
        Files.WriteHw(rmsFile, "8841", "1s", 1, 1000, {"100V", "50V"}, ramp, rms:=True)
        ' Moving a channel moves both of its columns, and the inverted row 1 negates both columns
        ' of the channel it now shows.
        Dim rows = MapAndConvert(rmsFile, 1, 1)
        AssertColumn(rows, "ch1Max", ramp, 2, 50 / 1000)
        AssertColumn(rows, "ch1min", ramp, 3, 50 / 1000)
        AssertColumn(rows, "ch2Max", ramp, 0, -100 / 1000)
        AssertColumn(rows, "ch2min", ramp, 1, -100 / 1000)
    End Sub

    <Fact>
    Public Sub RmsAndLoggerTypesSelectRawDataWithItsPanels()
        ' Option2(0) is set first for both types, so the checks show the switch: Option2(1)
        ' becomes checked, Frame3 hides, and Frame4 and Text3(0) show.
        For Each type As Short In {3, 4}
            Ui.Run(
                Sub()
                    form.Option1(2).Checked = True
                    form.Option2(0).PerformClick()
                    form.Option1(type).Checked = True
                    Assert.True(form.Option2(1).Checked)
                    Assert.False(form.Frame3.Visible)
                    Assert.True(form.Frame4.Visible)
                    Assert.True(form.Text3(0).Visible)
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheListRunsTheConversion()
        Ui.Open(file)
        Dim output = IO.Path.GetDirectoryName(file) & "/17D12-34-56.csv"
        Ui.Run(
            Sub()
                form.Option2(1).PerformClick()
                Assert.False(IO.File.Exists(output))
                ' OnDoubleClick is protected, so it is called by reflection to raise ListBox1's
                ' DoubleClick as a user would.
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListBox1, {EventArgs.Empty})
            End Sub)
        ' Two lines stand ahead of the data in these CSVs, so 102 lines hold 100 rows.
        Assert.Equal(102, Files.Csv(output).Length)
    End Sub

    <Fact>
    Public Sub RateAndFftSizeUpdateTheirReadouts()
        Ui.Open(file)
        Ui.Run(
            Sub()
                Assert.True(form.Check13.Enabled)
                Assert.Equal("5", form.Text10(1).Text)
                form.Text11.Text = "10"
                Assert.Equal("1024", form.Label38(1).Text)
                Assert.Equal(102.4, Double.Parse(form.Label38(0).Text))
            End Sub)
        ' The same path is rewritten as an 8420 file, so reopening it must refresh the readouts.
        ' Label21, the rate that Form2 divides by 50 per scroll step, must then read 100.
        Files.Write8420(file, "10ms", {"5V"}, data)
        Ui.Open(file)
        Ui.Run(
            Sub()
                Assert.Equal("100", form.Label21.Text)
                Assert.False(form.Check13.Enabled)
                Assert.Equal("0.05", form.Text10(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub YDeltaBoxesOfAPairLockEachOther()
        Ui.Run(
            Sub()
                form.Check8(0).CheckState = CheckState.Checked
                ' Checking one box of the pair locks the other; unchecking unlocks it again, so
                ' the form is left as before.
                Assert.False(form.Check9(0).Enabled)
                form.Check8(0).CheckState = CheckState.Unchecked
                Assert.True(form.Check9(0).Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        ' The test process holds its own Form1 with the same buttons. Hiding it keeps the window
        ' search from finding those instead of the started program's.
        Ui.Run(Sub() form.Hide())
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "M88xxVIPQ.exe")
        ' The program runs as its own process under mono because the exit button calls End, which
        ' would stop the test process as well.
        Using program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                ' Form1's Load opens a message box before the rest of its setup, so its OK button
                ' is clicked first.
                Click(VisibleWindow("OK"))
                Dim exitButton = VisibleWindow("終了")
                ' The program is still running after the message box, so the exit click is what
                ' ends it.
                Assert.False(program.HasExited)
                Click(exitButton)
                ' Mono's finalizers may still fail as the process ends, so only the end is checked.
                Assert.True(program.WaitForExit(20000))
            Finally
                ' The program is killed if it is still alive, so a hang does not outlive the test,
                ' and the shared form is shown again.
                If Not program.HasExited Then program.Kill()
                Ui.Run(Sub() form.Show())
            End Try
        End Using
    End Sub

    Private Shared Sub Click(window As String)
        ' Moves the pointer 5 pixels into the window and clicks the left button.
        Xdotool($"mousemove --window {window} 5 5 click 1")
    End Sub

    ''' <summary>The id of the shown window with this name, waited for up to 20 s.</summary>
    Private Shared Function VisibleWindow(name As String) As String
        ' 40 tries, 500 ms apart, make up the 20 s.
        For attempt = 1 To 40
            ' --name takes a regular expression, and "." matches every visible window that has a
            ' name. The exact name is then compared here.
            For Each id In Xdotool("search --onlyvisible --name .").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If Xdotool("getwindowname " & id).Trim() = name Then Return id
            Next
            Threading.Thread.Sleep(500)
        Next
        Throw New TimeoutException(name)
    End Function

    Private Shared Function Xdotool(arguments As String) As String
        ' Output is decoded as UTF-8 so names such as 終了 compare correctly. It is read to the end
        ' before WaitForExit so a full pipe cannot block the tool.
        Using tool = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Dim output = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output
        End Using
    End Function
End Class
