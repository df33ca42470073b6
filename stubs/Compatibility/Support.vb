' Stand-in for the VB6 compatibility library's VB6 functions (Microsoft.VisualBasic.Compatibility),
' which is not on Mono: Format of a date with VB6's format letters, and SetDefault.
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ''' <summary>
        ''' Formats a date as VB6 does: the letters h, n, s, d, m and y are read without regard to
        ''' case, m after h stands for minutes, a run of two or more gives two digits (four for
        ''' yyyy), and any other character is copied. Hours run 00-23.
        ''' </summary>
        Public Function Format(ByVal Expression As Date, ByVal Style As String) As String
            Dim result As New System.Text.StringBuilder()
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            While i < Style.Length
                Dim c As Char = Char.ToLowerInvariant(Style(i))
                Dim n As Integer = 1
                While i + n < Style.Length AndAlso Char.ToLowerInvariant(Style(i + n)) = c
                    n += 1
                End While
                Dim value As Integer = -1
                Select Case c
                    Case "h"c : value = Expression.Hour
                    Case "n"c : value = Expression.Minute
                    Case "s"c : value = Expression.Second
                    Case "d"c : value = Expression.Day
                    Case "m"c : value = If(afterHour, Expression.Minute, Expression.Month)
                    Case "y"c : value = If(n >= 4, Expression.Year, Expression.Year Mod 100)
                End Select
                If value < 0 Then
                    result.Append(Style, i, n)
                Else
                    result.Append(value.ToString(New String("0"c, Math.Min(n, 4))))
                    If c <> "h"c AndAlso c <> "m"c Then afterHour = False
                    If c = "h"c Then afterHour = True
                End If
                i += n
            End While
            Return result.ToString()
        End Function

        ''' <summary>Makes the button its form's default button, or clears it.</summary>
        Public Sub SetDefault(ByVal button As Button, ByVal value As Boolean)
            Dim form As Form = button.FindForm()
            If form Is Nothing Then Return
            If value Then
                form.AcceptButton = button
            ElseIf form.AcceptButton Is button Then
                form.AcceptButton = Nothing
            End If
        End Sub
    End Module
End Namespace
