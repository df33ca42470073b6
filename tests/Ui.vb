Imports System.Threading
Imports M88xxVIPQ.My

''' <summary>
''' Runs the program's main window as the program does: the default instance of Form1, shown on
''' its own UI thread. Message boxes are closed by a timer, which keeps their texts.
''' </summary>
Friend Module Ui
    Private ReadOnly started As New Lazy(Of Form1)(AddressOf Start)
    Private ReadOnly boxes As New List(Of String)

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
            If f.Modal Then
                SyncLock boxes
                    boxes.Add(f.Text & ":" & String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                End SyncLock
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Runs the action on the UI thread and waits for it.</summary>
    Friend Sub Run(action As Action)
        Main.Invoke(action)
    End Sub

    ''' <summary>Texts of the message boxes closed since the last call.</summary>
    Friend Function TakeBoxes() As List(Of String)
        SyncLock boxes
            Dim taken As New List(Of String)(boxes)
            boxes.Clear()
            Return taken
        End SyncLock
    End Function
End Module
