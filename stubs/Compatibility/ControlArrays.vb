' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not
' on Mono: the control arrays the upgraded forms use, with only the members they call.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6
    ''' <summary>
    ''' Controls joined under one name by index, as in VB6. Each member's events are raised by the
    ''' array with the member control as sender.
    ''' </summary>
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly indices As New Dictionary(Of Control, Short)
        Private ReadOnly members As New Dictionary(Of Short, T)

        ''' <summary>
        ''' Only these five events are passed on in this stub. The library's control arrays also
        ''' pass on their members' other events, such as Enter, Leave, KeyPress and the mouse
        ''' events.
        ''' </summary>
        Public Event Click As EventHandler
        Public Event TextChanged As EventHandler
        Public Event CheckedChanged As EventHandler
        Public Event CheckStateChanged As EventHandler
        Public Event SelectedIndexChanged As EventHandler

        Protected Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Short) As T
            Get
                Return members(index)
            End Get
        End Property

        Public Sub SetIndex(ByVal ctl As T, ByVal index As Short)
            indices(ctl) = index
            members(index) = ctl
            AddHandler ctl.Click, AddressOf OnClick
            AddHandler ctl.TextChanged, AddressOf OnTextChanged
            If TypeOf ctl Is CheckBox Then
                AddHandler DirectCast(CObj(ctl), CheckBox).CheckedChanged, AddressOf OnCheckedChanged
                AddHandler DirectCast(CObj(ctl), CheckBox).CheckStateChanged, AddressOf OnCheckStateChanged
            ElseIf TypeOf ctl Is RadioButton Then
                AddHandler DirectCast(CObj(ctl), RadioButton).CheckedChanged, AddressOf OnCheckedChanged
            ElseIf TypeOf ctl Is ComboBox Then
                AddHandler DirectCast(CObj(ctl), ComboBox).SelectedIndexChanged, AddressOf OnSelectedIndexChanged
            End If
        End Sub

        Public Function GetIndex(ByVal ctl As T) As Short
            Return indices(ctl)
        End Function

        Private Sub OnClick(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent Click(sender, e)
        End Sub

        Private Sub OnTextChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent TextChanged(sender, e)
        End Sub

        Private Sub OnCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckedChanged(sender, e)
        End Sub

        Private Sub OnCheckStateChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent CheckStateChanged(sender, e)
        End Sub

        Private Sub OnSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
            RaiseEvent SelectedIndexChanged(sender, e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class CheckBoxArray
        Inherits BaseControlArray(Of CheckBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class GroupBoxArray
        Inherits BaseControlArray(Of GroupBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class PanelArray
        Inherits BaseControlArray(Of Panel)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class RadioButtonArray
        Inherits BaseControlArray(Of RadioButton)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)
        Public Sub New(ByVal container As IContainer)
            MyBase.New(container)
        End Sub
    End Class
End Namespace
