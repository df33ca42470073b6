Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	Dim VAMm(2) As Single
	Dim IAMm(6, 2) As Single
	Dim PAMm(6, 2) As Single
	Dim QAMm(6, 2) As Single
	Dim V3AMm(2, 2) As Single
	Dim I3AMm(2, 6, 2) As Single
	Dim P3AMm(2, 6, 2) As Single
	Dim Q3AMm(2, 6, 2) As Single
	Dim V5AMm(2) As Single
	Dim I5AMm(6, 2) As Single
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
		If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents _Check17_15 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_14 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_13 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_12 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_11 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_10 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_9 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_8 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_7 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_5 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check17_0 As System.Windows.Forms.CheckBox
	Public WithEvents _Combo1_15 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_14 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_13 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_12 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_11 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_10 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_9 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_8 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_7 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_6 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_5 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_4 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_3 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_2 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_1 As System.Windows.Forms.ComboBox
	Public WithEvents _Combo1_0 As System.Windows.Forms.ComboBox
	Public WithEvents Check16 As System.Windows.Forms.CheckBox
	Public WithEvents Check4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check12_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check12_0 As System.Windows.Forms.CheckBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Public WithEvents _Text3_15 As System.Windows.Forms.TextBox
	Public WithEvents _Text3_14 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_7 As System.Windows.Forms.TextBox
	Public WithEvents _Check7_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Check9_6 As System.Windows.Forms.CheckBox
	Public WithEvents _Frame5_6 As System.Windows.Forms.Panel
	Public WithEvents _Text3_13 As System.Windows.Forms.TextBox
	Public WithEvents _Text3_12 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_6 As System.Windows.Forms.TextBox
	Public WithEvents _Check7_5 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_5 As System.Windows.Forms.CheckBox
	Public WithEvents _Check9_5 As System.Windows.Forms.CheckBox
	Public WithEvents _Frame5_5 As System.Windows.Forms.Panel
	Public WithEvents _Text3_11 As System.Windows.Forms.TextBox
	Public WithEvents _Text3_10 As System.Windows.Forms.TextBox
	Public WithEvents _Text7_5 As System.Windows.Forms.TextBox
	Public WithEvents _Check7_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Check9_4 As System.Windows.Forms.CheckBox
	Public WithEvents _Frame5_4 As System.Windows.Forms.Panel
	Public WithEvents Check10 As System.Windows.Forms.CheckBox
	Public WithEvents _Check9_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Check7_3 As System.Windows.Forms.CheckBox
	Public WithEvents _Frame5_3 As System.Windows.Forms.Panel
	Public WithEvents _Check7_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Check9_2 As System.Windows.Forms.CheckBox
	Public WithEvents _Frame5_2 As System.Windows.Forms.Panel
	Public WithEvents _Check7_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Check9_1 As System.Windows.Forms.CheckBox
	Public WithEvents _Frame5_1 As System.Windows.Forms.Panel
	Public WithEvents _Check9_0 As System.Windows.Forms.CheckBox
	Public WithEvents _Check8_0 As System.Windows.Forms.CheckBox
	Public WithEvents _Check7_0 As System.Windows.Forms.CheckBox
#End Region 
End Class
