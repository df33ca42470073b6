Imports M88xxVIPQ
Imports M88xxVIPQ.My

''' <summary>The waveform window (Command2) and the vector window (Command4), and back.</summary>
Public Class WindowTests
    Private ReadOnly form As Form1 = Ui.Main

    ''' <summary>
    ''' Each test starts from the default choices and a new balanced file opened through the file
    ''' dialog, so no test sees another's settings.
    ''' </summary>
    Public Sub New()
        Ui.Reset()
        Ui.Open(PqTests.Balanced(Files.NewFolder()))
    End Sub

    <Fact>
    Public Sub WaveformWindowScrollsAndReturns()
        Ui.Run(
            Sub()
                form.Command2.PerformClick()
                ' Read inside Run, since default instances belong to the thread that asks for
                ' them; this is the same Form2 that Command2 showed.
                Dim wave = MyProject.Forms.Form2
                Assert.True(wave.Visible)
                Assert.False(form.Visible)
                ' 400 samples at 2000 a second: 0.2 s, 10 steps of 20 ms, less the view width.
                Assert.Equal(0.2 * 50 - 50 + 50 - 1, wave.HScroll1.Maximum)
                ' Text2 sets the view width in 20 ms steps, so with a width of 4 the Maximum is
                ' still 10 - 4 + 4 - 1 = 9.
                wave.Text2.Text = "4"
                Assert.Equal(0.2 * 50 - 4 + 4 - 1, wave.HScroll1.Maximum)
                wave.Picture1.Refresh()
                Assert.Equal(0, wave.FirstSample)
                ' Four steps of 20 ms at 2000 samples a second gives 4 * 2000 \ 50 = 160 samples
                ' drawn.
                Assert.Equal(4 * 2000 \ 50, wave.SampleCount)
                wave.HScroll1.Value = 3
                wave.Picture1.Refresh()
                ' Scroll value 3 starts the view three steps in, at sample 3 * 2000 \ 50 = 120.
                Assert.Equal(3 * 2000 \ 50, wave.FirstSample)
                wave.Close()
                Assert.True(form.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub VectorWindowShowsPhasorsAndReturns()
        Ui.Run(
            Sub()
                PqTests.PqMode(form)
                form.Command4.PerformClick()
                Dim vectors = MyProject.Forms.Form02
                Assert.True(vectors.Visible)
                Assert.False(form.Visible)
                ' Vwv leads Vuv by 60°, Iu lags it by 60° and Iw leads it by 60°.
                Assert.InRange(vectors.Angle(1), 59, 61)
                Assert.InRange(vectors.Angle(2), -61, -59)
                Assert.InRange(vectors.Angle(3), 59, 61)
                Assert.InRange(vectors.Amplitude(0), 70.4, 71.0)
                vectors.Close()
                Assert.True(form.Visible)
            End Sub)
    End Sub
End Class
