Imports System.Threading
Imports M88xxVIPQ.My

' The tests share the one main window, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's main window as the program does: the default instance of Form1, shown on
''' its own UI thread. Message boxes are closed by a timer, which keeps their titles.
''' </summary>
Friend Module Ui
    Private ReadOnly started As New Lazy(Of Form1)(AddressOf Start)
    Private ReadOnly boxes As New List(Of String)

    ''' <summary>The path the next file dialog is answered with.</summary>
    Friend FileToOpen As String

    ''' <summary>The main window, started once for all tests.</summary>
    Friend ReadOnly Property Main As Form1
        Get
            Return started.Value
        End Get
    End Property

    Private Function Start() As Form1
        Dim ready As New ManualResetEvent(False)
        Dim form As Form1 = Nothing
        Dim thread As New Thread(
            Sub()
                Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
                AddHandler closer.Tick, AddressOf CloseBoxes
                closer.Start()
                ' Default instances belong to the thread that asks for them.
                form = MyProject.Forms.Form1
                form.Show()
                ready.Set()
                System.Windows.Forms.Application.Run()
            End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.IsBackground = True
        thread.Start()
        ready.WaitOne()
        Return form
    End Function

    Private Sub CloseBoxes(sender As Object, e As EventArgs)
        For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToArray()
            Dim open = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open")
            If f.Modal AndAlso open IsNot Nothing AndAlso FileToOpen IsNot Nothing Then
                f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileToOpen
                FileToOpen = Nothing
                open.PerformClick()
            ElseIf f.Modal Then
                SyncLock boxes
                    boxes.Add(f.Text)
                End SyncLock
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Friend Sub Run(action As Action)
        Main.Invoke(
            Sub()
                Try
                    action()
                Catch
                    ' A job that stopped half way may leave its files open for the next test.
                    Microsoft.VisualBasic.FileSystem.FileClose()
                    Throw
                End Try
            End Sub)
    End Sub

    ''' <summary>Puts back the choices that tests change, as the program starts with them.</summary>
    Friend Sub Reset()
        Run(
            Sub()
                Dim form = Main
                form.Show()
                For Each box In {form.Check1, form.Check3, form.Check4, form.Check5, form.Check6, form.Check10, form.Check11, form.Check13, form.Check15, form.Check16, form.Check12(0), form.Check12(1)}
                    box.Checked = False
                Next
                ' After Check16, whose reset of the mapping opens the chosen file again.
                form.Option1(2).Checked = True
                form.Check2.Checked = True
                form.Option2(0).PerformClick()
                form.Text2(0).Text = "0"
            End Sub)
    End Sub

    ''' <summary>Opens the file as a user does: Button2, and the file dialog answered with it.</summary>
    Friend Sub Open(file As String)
        FileToOpen = file
        Run(Sub() Main.Button2.PerformClick())
    End Sub

    ''' <summary>Titles of the message boxes closed since the last call.</summary>
    Friend Function TakeBoxes() As List(Of String)
        SyncLock boxes
            Dim taken As New List(Of String)(boxes)
            boxes.Clear()
            Return taken
        End SyncLock
    End Function
End Module
