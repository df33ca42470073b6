Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Because these fields are WithEvents, any method declared with Handles attaches to the
	''' control the field holds, and assigning a new control moves those handlers to it.
	''' </summary>
	Friend WithEvents Button2 As System.Windows.Forms.Button
	Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
	''' <summary>
	''' Class-level Dim makes these fields Private to Form1 and shared by all its methods.
	''' </summary>
	Dim Tip As Short
	Dim hd, ap As Short
	Dim LogecN, RmsFrg As Short
	Dim PalecN As Short
	Dim AllSelFlg As Short
	Dim AveCunt As Integer
	''' <summary>
	''' The array has no bounds, so it is Nothing until ReDim or an assignment gives it elements.
	''' </summary>
	Dim FDt() As Single
	Dim VF As Single
End Class
