Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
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
	''' Dim at class level declares Private fields. Each new Form1 starts them at 0 or Nothing, and
	''' nothing carries over from an earlier instance.
	''' </summary>
	Dim Tip As Short
	''' <summary>
	''' In VB.NET a declaration such as "Dim hd, ap As Short" gives every listed name the stated
	''' type, so both hd and ap are Short.
	''' </summary>
	Dim hd, ap As Short
	''' <summary>
	''' LogecN and RmsFrg are both Short, with a range of -32768 to 32767. With the default integer
	''' overflow checks, assigning 40000 to either raises an OverflowException instead of wrapping.
	''' </summary>
	Dim LogecN, RmsFrg As Short
	Dim PalecN As Short
	''' <summary>
	''' AllSelFlg is a Short, not a Boolean. Any value other than 0 counts as True when it is used
	''' in a condition.
	''' </summary>
	Dim AllSelFlg As Short
	''' <summary>
	''' AveCunt is a 32-bit Integer and starts at 0. Dividing by it while it is 0 behaves
	''' differently by operator: "/" gives Infinity, or NaN when the dividend is also 0, and raises
	''' no error, while the integer operator "\" raises a DivideByZeroException.
	''' </summary>
	Dim AveCunt As Integer
	''' <summary>
	''' Single keeps about 7 significant decimal digits. For example, 16777216 + 1 stays 16777216 in
	''' Single, so adding many small values to a large total can leave the total unchanged.
	''' </summary>
	Dim FDt() As Single
	Dim VF As Single
End Class
