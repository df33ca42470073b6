Imports M88xxVIPQ

''' <summary>Handlers of Form1's controls: channel swap and invert, the file list, FFT size, rate, exit.</summary>
Public Class ControlTests
    Private ReadOnly form As Form1 = Ui.Main
    Private ReadOnly data As Integer(,) = Files.Sines(100, 10000, {1000, 500, 300}, {0, 90, 45})
    Private ReadOnly file As String = IO.Path.Combine(Files.NewFolder(), "A.MEM")

    Public Sub New()
        Ui.Reset()
        Files.WriteHw(file, "8841", "10ms", 100, 1000, {"100V", "50V", "20V"}, data)
    End Sub

    <Fact>
    Public Sub ChannelSwapAndInvert()
        Ui.Run(
            Sub()
                form.Check16.Checked = True
                form.Combo1(0).SelectedIndex = 1
                Assert.Equal(0, form.Combo1(1).SelectedIndex)
            End Sub)
        Ui.Open(file)
        Ui.Run(Sub() form.DTLood())
        For n = 0 To 99
            Assert.Equal(data(n, 0), CInt(HARMDIM.Dt(n, 1)))
            Assert.Equal(data(n, 1), CInt(HARMDIM.Dt(n, 0)))
        Next
        Ui.Run(
            Sub()
                form.Check17(2).CheckState = CheckState.Checked
                form.Option2(1).PerformClick()
                form.Command1.PerformClick()
                form.Check17(2).CheckState = CheckState.Unchecked
            End Sub)
        For n = 0 To 99
            Assert.Equal(-data(n, 2), CInt(HARMDIM.Dt(n, 2)))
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
                GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.ListBox1, {EventArgs.Empty})
            End Sub)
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
                Assert.False(form.Check9(0).Enabled)
                form.Check8(0).CheckState = CheckState.Unchecked
                Assert.True(form.Check9(0).Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Ui.Run(Sub() form.Hide())
        Dim exe = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "M88xxVIPQ.exe")
        Using program = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                Click(VisibleWindow("OK"))
                Dim exitButton = VisibleWindow("終了")
                Assert.False(program.HasExited)
                Click(exitButton)
                ' Mono's finalizers may still fail as the process ends, so only the end is checked.
                Assert.True(program.WaitForExit(20000))
            Finally
                If Not program.HasExited Then program.Kill()
                Ui.Run(Sub() form.Show())
            End Try
        End Using
    End Sub

    Private Shared Sub Click(window As String)
        Xdotool($"mousemove --window {window} 5 5 click 1")
    End Sub

    ''' <summary>The id of the shown window with this name, waited for up to 20 s.</summary>
    Private Shared Function VisibleWindow(name As String) As String
        For attempt = 1 To 40
            For Each id In Xdotool("search --onlyvisible --name .").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If Xdotool("getwindowname " & id).Trim() = name Then Return id
            Next
            Threading.Thread.Sleep(500)
        Next
        Throw New TimeoutException(name)
    End Function

    Private Shared Function Xdotool(arguments As String) As String
        Using tool = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8})
            Dim output = tool.StandardOutput.ReadToEnd()
            tool.WaitForExit()
            Return output
        End Using
    End Function
End Class
