''' <summary>
''' Starts the shared main window and checks, on its UI thread, that the title gives the bitness,
''' Text6 the year and each Combo1(i) selects entry i.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsAboutBitnessYearAndChannels()
        Dim form = Ui.Main
        Ui.Run(
            Sub()
                Assert.Contains(If(IntPtr.Size = 8, "64Bit", "32Bit"), form.Text)
                Assert.Equal(CStr(Date.Now.Year), form.Text6.Text)
                For i As Short = 0 To 15
                    Assert.Equal(CInt(i), form.Combo1(i).SelectedIndex)
                Next
            End Sub)
        Assert.Contains(Ui.TakeBoxes(), Function(b) b.StartsWith("ソフトウェアについて"))
    End Sub
End Class
