Imports M88xxVIPQ

''' <summary>Opening files (Button2, the file list) and reading each layout.</summary>
Public Class FormatTests
    Private ReadOnly form As Form1 = Ui.Main

    Public Sub New()
        ' xUnit makes a new instance for each test, so Ui.Reset runs before every one.
        Ui.Reset()
    End Sub

    ''' <summary>
    ''' Each column starts at 100 times its number and moves one count per sample, up in even
    ''' columns and down in odd ones, so n = 3 gives 103, 197, 303; swapped columns or samples read
    ''' back as different values.
    ''' </summary>
    Friend Shared Function Ramp(samples As Integer, columns As Integer) As Integer(,)
        Dim data(samples - 1, columns - 1) As Integer
        For n = 0 To samples - 1
            For c = 0 To columns - 1
                data(n, c) = (c + 1) * 100 + n * (If(c Mod 2 = 0, 1, -1))
            Next
        Next
        Return data
    End Function

    ''' <summary>
    ''' DTLood leaves the samples in HARMDIM.Dt, which AssertColumns then checks.
    ''' </summary>
    Private Sub Load(file As String)
        Ui.Open(file)
        Ui.Run(Sub() form.DTLood())
    End Sub

    Private Sub AssertColumns(data As Integer(,))
        For n = 0 To data.GetLength(0) - 1
            For c = 0 To data.GetLength(1) - 1
                ' The writers in Files add model offsets (8192 for MR8880, 16384 plus 64 in the
                ' high byte for 8847, 2048 for 8840, a factor of 16 for 886x), so equality here
                ' means DTLood removed them and kept the column order.
                Assert.Equal(data(n, c), CInt(HARMDIM.Dt(n, c)))
            Next
        Next
    End Sub

    <Fact>
    Public Sub Button2ListsTheFolderAndFillsTheReadouts()
        Dim dir = Files.NewFolder()
        Dim data = Ramp(40, 2)
        ' The RMS file shares the folder with the two .MEM files but must not be listed.
        Files.WriteHw(IO.Path.Combine(dir, "A.MEM"), "8841", "10ms", 100, 1000, {"100V", "50V"}, data)
        Files.WriteHw(IO.Path.Combine(dir, "B.MEM"), "8841", "10ms", 100, 1000, {"100V", "50V"}, data)
        Files.WriteHw(IO.Path.Combine(dir, "C.RMS"), "8841", "10ms", 100, 1000, {"100V", "50V"}, data)
        Ui.Open(IO.Path.Combine(dir, "A.MEM"))
        Ui.Run(
            Sub()
                ' The list is sorted before comparing because its order is not what is being
                ' tested.
                Assert.Equal({"A.MEM", "B.MEM"}, form.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
                Assert.Equal("A.MEM", form.ListBox1.SelectedItem)
                Assert.Equal("8841", form.Label15(4).Text)
                Assert.Equal(Files.Day, CDate(form.Label15(0).Text))
                Assert.Equal("12:34:56", form.Label15(1).Text)
                Assert.Equal("10ms/DIV", form.Label15(2).Text)
                ' 10000 samples a second is 100 samples per DIV at 10 ms/DIV.
                Assert.Equal("40", form.LabASn.Text)
                Assert.Equal("10000", form.Label21.Text)
                Assert.Equal("100V/DIV", form.Label14(0).Text)
                Assert.Equal("50V/DIV", form.Label14(1).Text)
                ' Only two ranges were written, so the third readout is off.
                Assert.False(form.Label14(2).Enabled)
                Assert.True(form.Command1.Enabled)
                ' Backslashes become slashes and GetFullPath normalises the path before it is
                ' compared.
                Assert.Equal(IO.Path.Combine(dir, "17D12-34-56.csv"), IO.Path.GetFullPath(form.Text5.Text.Replace("\", "/")))
            End Sub)
        Ui.Run(Sub() form.DTLood())
        AssertColumns(data)
    End Sub

    <Fact>
    Public Sub Reads8840WithMinPerDivAndClearsUnusedRows()
        Dim dir = Files.NewFolder()
        Dim data = Ramp(30, 2)
        Files.Write8840(IO.Path.Combine(dir, "A.MEM"), "1min/DIV", {"10V", "20V"}, data)
        Load(IO.Path.Combine(dir, "A.MEM"))
        Ui.Run(
            Sub()
                Assert.Equal("8840", form.Label15(4).Text)
                Assert.Equal("12:34:56", form.Label15(1).Text)
                Assert.Equal("20V", form.Label14(1).Text.Trim())
                ' Indices 2 to 15 cover every channel after the two that were written.
                For m As Short = 2 To 15
                    Assert.False(form.Label14(m).Enabled)
                Next
                ' 1 min/DIV at 100 samples a DIV is 100/60 samples a second.
                Assert.Equal("1.7", form.Label21.Text)
            End Sub)
        Assert.Equal(1, CInt(HARMDIM.ChN))
        AssertColumns(data)
    End Sub

    <Fact>
    Public Sub ReadsEachHwModel()
        Dim data = Ramp(25, 3)
        Dim file = IO.Path.Combine(Files.NewFolder(), "A.MEM")
        ' Each pass rewrites the same file with the same ramp, so only the layout differs between
        ' passes.
        For Each model In {"8835", "8847", "MR8880", "8860"}
            Files.WriteHw(file, model, "10ms", 100, 1000, {"100V", "50V", "20V"}, data)
            Load(file)
            Ui.Run(Sub() Assert.Equal(model, form.Label15(4).Text))
            AssertColumns(data)
        Next

        ' A truncated file fails to load, and leaves the next file free to open and load.
        Files.WriteHw(file, "8841", "10ms", 100, 1000, {"100V", "50V", "20V"}, data)
        Dim whole = IO.File.ReadAllBytes(file)
        ' Dropping the last two bytes removes one 16-bit word, the final sample of the last
        ' channel.
        IO.File.WriteAllBytes(file, whole.Take(whole.Length - 2).ToArray())
        Assert.ThrowsAny(Of Exception)(Sub() Load(file))
        ' After the failed load, the cursor must be back to Default.
        Ui.Run(Sub() Assert.Equal(Cursors.Default, form.Cursor))
        IO.File.WriteAllBytes(file, whole)
        Load(file)
        AssertColumns(data)
    End Sub

    <Fact>
    Public Sub RmsFileGivesMaxMinPairs()
        Dim dir = Files.NewFolder()
        Dim data = Ramp(20, 4)
        ' With rms:=True the four columns are the Max and min pairs of the two ranges, at 1 sample
        ' per DIV and 1 s/DIV.
        Files.WriteHw(IO.Path.Combine(dir, "A.RMS"), "8841", "1s", 1, 1000, {"100V", "50V"}, data, rms:=True)
        Load(IO.Path.Combine(dir, "A.RMS"))
        AssertColumns(data)
    End Sub

    <Fact>
    Public Sub Mr8880LogicChannelKeepsTheAnalogColumn()
        Dim dir = Files.NewFolder()
        Dim data = Ramp(10, 2)
        ' Each byte is n·16 + 3, so the high nibble carries n and the low nibble a constant 3; for
        ' example, n = 5 gives 83.
        Dim logic = Enumerable.Range(0, 10).Select(Function(n) CByte(n * 16 + 3)).ToArray()
        Files.WriteHw(IO.Path.Combine(dir, "A.MEM"), "MR8880", "10ms", 100, 1000, {"100V", "50V"}, data, logic:=logic)
        Load(IO.Path.Combine(dir, "A.MEM"))
        AssertColumns(data)
        For n = 0 To 9
            ' The logic value lands in column 2, after the two analog columns, and equals the high
            ' nibble.
            Assert.Equal(n, CInt(HARMDIM.Dt(n, 2)))
        Next
    End Sub

    <Fact>
    Public Sub Logger8420WithAnOffBlockFirst()
        Dim dir = Files.NewFolder()
        Dim data = Ramp(12, 1)
        ' A Nothing range writes an OFF block for channel 1, so the single data column belongs to
        ' channel 2.
        Files.Write8420(IO.Path.Combine(dir, "A.MEM"), "10ms", {Nothing, "5V"}, data)
        Load(IO.Path.Combine(dir, "A.MEM"))
        Ui.Run(
            Sub()
                Assert.Equal("8420", form.Label15(4).Text)
                Assert.Equal("12:00:30", form.Label15(1).Text)
                ' The first channel that is on takes readout 0; the spaces of the padded range are
                ' dropped before comparing.
                Assert.Equal("5V/fs", form.Label14(0).Text.Replace(" ", ""))
                Assert.True(form.Option1(4).Checked)
                Assert.True(form.Command1.Enabled)
            End Sub)
        Assert.Equal(5.0F, HARMDIM.chl(0))
        AssertColumns(data)
    End Sub

    <Fact>
    Public Sub UnknownFileDisablesConversion()
        Dim dir = Files.NewFolder()
        ' 1024 zero bytes match no known header.
        IO.File.WriteAllBytes(IO.Path.Combine(dir, "X.MEM"), New Byte(1023) {})
        Files.WriteHw(IO.Path.Combine(dir, "A.MEM"), "8841", "10ms", 100, 1000, {"100V"}, Ramp(10, 1))
        Ui.Run(Sub() form.Option1(2).Checked = True)
        Ui.Open(IO.Path.Combine(dir, "A.MEM"))
        ' Opening a valid file first enables Command1, so the checks below show that the unknown
        ' file turns it off.
        Ui.Run(Sub() Assert.True(form.Command1.Enabled))
        Ui.Open(IO.Path.Combine(dir, "X.MEM"))
        Ui.Run(
            Sub()
                Assert.False(form.Command1.Enabled)
                Assert.False(form.Command2.Enabled)
                ' The readouts are cleared rather than left over from A.MEM.
                Assert.Equal("", form.Label14(0).Text)
                Assert.Equal("", form.Label15(0).Text)
            End Sub)
    End Sub
End Class
