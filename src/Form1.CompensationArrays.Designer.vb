Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents Text8 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents Text9 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
