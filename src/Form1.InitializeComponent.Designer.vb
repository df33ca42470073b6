Partial Class Form1
    Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナで生成されたコード "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._Check17_15 = New System.Windows.Forms.CheckBox()
        Me._Check17_14 = New System.Windows.Forms.CheckBox()
        Me._Check17_13 = New System.Windows.Forms.CheckBox()
        Me._Check17_12 = New System.Windows.Forms.CheckBox()
        Me._Check17_11 = New System.Windows.Forms.CheckBox()
        Me._Check17_10 = New System.Windows.Forms.CheckBox()
        Me._Check17_9 = New System.Windows.Forms.CheckBox()
        Me._Check17_8 = New System.Windows.Forms.CheckBox()
        Me._Check17_7 = New System.Windows.Forms.CheckBox()
        Me._Check17_6 = New System.Windows.Forms.CheckBox()
        Me._Check17_5 = New System.Windows.Forms.CheckBox()
        Me._Check17_4 = New System.Windows.Forms.CheckBox()
        Me._Check17_3 = New System.Windows.Forms.CheckBox()
        Me._Check17_2 = New System.Windows.Forms.CheckBox()
        Me._Check17_1 = New System.Windows.Forms.CheckBox()
        Me._Check17_0 = New System.Windows.Forms.CheckBox()
        Me._Combo1_15 = New System.Windows.Forms.ComboBox()
        Me._Combo1_14 = New System.Windows.Forms.ComboBox()
        Me._Combo1_13 = New System.Windows.Forms.ComboBox()
        Me._Combo1_12 = New System.Windows.Forms.ComboBox()
        Me._Combo1_11 = New System.Windows.Forms.ComboBox()
        Me._Combo1_10 = New System.Windows.Forms.ComboBox()
        Me._Combo1_9 = New System.Windows.Forms.ComboBox()
        Me._Combo1_8 = New System.Windows.Forms.ComboBox()
        Me._Combo1_7 = New System.Windows.Forms.ComboBox()
        Me._Combo1_6 = New System.Windows.Forms.ComboBox()
        Me._Combo1_5 = New System.Windows.Forms.ComboBox()
        Me._Combo1_4 = New System.Windows.Forms.ComboBox()
        Me._Combo1_3 = New System.Windows.Forms.ComboBox()
        Me._Combo1_2 = New System.Windows.Forms.ComboBox()
        Me._Combo1_1 = New System.Windows.Forms.ComboBox()
        Me._Combo1_0 = New System.Windows.Forms.ComboBox()
        Me.Check16 = New System.Windows.Forms.CheckBox()
        Me.Check4 = New System.Windows.Forms.CheckBox()
        Me._Check12_1 = New System.Windows.Forms.CheckBox()
        Me._Check12_0 = New System.Windows.Forms.CheckBox()
        Me.Command4 = New System.Windows.Forms.Button()
        Me._Text3_15 = New System.Windows.Forms.TextBox()
        Me._Text3_14 = New System.Windows.Forms.TextBox()
        Me._Text7_7 = New System.Windows.Forms.TextBox()
        Me._Frame5_6 = New System.Windows.Forms.Panel()
        Me._Check7_6 = New System.Windows.Forms.CheckBox()
        Me._Check8_6 = New System.Windows.Forms.CheckBox()
        Me._Check9_6 = New System.Windows.Forms.CheckBox()
        Me._Text3_13 = New System.Windows.Forms.TextBox()
        Me._Text3_12 = New System.Windows.Forms.TextBox()
        Me._Text7_6 = New System.Windows.Forms.TextBox()
        Me._Frame5_5 = New System.Windows.Forms.Panel()
        Me._Check7_5 = New System.Windows.Forms.CheckBox()
        Me._Check8_5 = New System.Windows.Forms.CheckBox()
        Me._Check9_5 = New System.Windows.Forms.CheckBox()
        Me._Text3_11 = New System.Windows.Forms.TextBox()
        Me._Text3_10 = New System.Windows.Forms.TextBox()
        Me._Text7_5 = New System.Windows.Forms.TextBox()
        Me._Frame5_4 = New System.Windows.Forms.Panel()
        Me._Check7_4 = New System.Windows.Forms.CheckBox()
        Me._Check8_4 = New System.Windows.Forms.CheckBox()
        Me._Check9_4 = New System.Windows.Forms.CheckBox()
        Me.Check10 = New System.Windows.Forms.CheckBox()
        Me._Frame5_3 = New System.Windows.Forms.Panel()
        Me._Check9_3 = New System.Windows.Forms.CheckBox()
        Me._Check8_3 = New System.Windows.Forms.CheckBox()
        Me._Check7_3 = New System.Windows.Forms.CheckBox()
        Me._Frame5_2 = New System.Windows.Forms.Panel()
        Me._Check7_2 = New System.Windows.Forms.CheckBox()
        Me._Check8_2 = New System.Windows.Forms.CheckBox()
        Me._Check9_2 = New System.Windows.Forms.CheckBox()
        Me._Frame5_1 = New System.Windows.Forms.Panel()
        Me._Check7_1 = New System.Windows.Forms.CheckBox()
        Me._Check8_1 = New System.Windows.Forms.CheckBox()
        Me._Check9_1 = New System.Windows.Forms.CheckBox()
        Me._Frame5_0 = New System.Windows.Forms.Panel()
        Me._Check9_0 = New System.Windows.Forms.CheckBox()
        Me._Check8_0 = New System.Windows.Forms.CheckBox()
        Me._Check7_0 = New System.Windows.Forms.CheckBox()
        Me._Text7_4 = New System.Windows.Forms.TextBox()
        Me._Text3_8 = New System.Windows.Forms.TextBox()
        Me._Text3_9 = New System.Windows.Forms.TextBox()
        Me._Text3_7 = New System.Windows.Forms.TextBox()
        Me._Text3_6 = New System.Windows.Forms.TextBox()
        Me._Text3_5 = New System.Windows.Forms.TextBox()
        Me._Text3_4 = New System.Windows.Forms.TextBox()
        Me._Text3_3 = New System.Windows.Forms.TextBox()
        Me._Text3_2 = New System.Windows.Forms.TextBox()
        Me._Text3_1 = New System.Windows.Forms.TextBox()
        Me._Text3_0 = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me._Option2_3 = New System.Windows.Forms.RadioButton()
        Me._Option2_2 = New System.Windows.Forms.RadioButton()
        Me._Option2_1 = New System.Windows.Forms.RadioButton()
        Me._Option2_0 = New System.Windows.Forms.RadioButton()
        Me.Command3 = New System.Windows.Forms.Button()
        Me.Command2 = New System.Windows.Forms.Button()
        Me._Text7_3 = New System.Windows.Forms.TextBox()
        Me._Text7_2 = New System.Windows.Forms.TextBox()
        Me._Text7_1 = New System.Windows.Forms.TextBox()
        Me._Text7_0 = New System.Windows.Forms.TextBox()
        Me.Command10 = New System.Windows.Forms.Button()
        Me.Text5 = New System.Windows.Forms.TextBox()
        Me.Command1 = New System.Windows.Forms.Button()
        Me._Frame6_0 = New System.Windows.Forms.GroupBox()
        Me._Text9_1 = New System.Windows.Forms.TextBox()
        Me._Text9_0 = New System.Windows.Forms.TextBox()
        Me._Text8_0 = New System.Windows.Forms.TextBox()
        Me._Label35_1 = New System.Windows.Forms.Label()
        Me._Label35_0 = New System.Windows.Forms.Label()
        Me._Label34_1 = New System.Windows.Forms.Label()
        Me._Label34_0 = New System.Windows.Forms.Label()
        Me._Label33_0 = New System.Windows.Forms.Label()
        Me._Frame6_1 = New System.Windows.Forms.GroupBox()
        Me._Label35_3 = New System.Windows.Forms.Label()
        Me._Text8_1 = New System.Windows.Forms.TextBox()
        Me._Text9_3 = New System.Windows.Forms.TextBox()
        Me._Label33_1 = New System.Windows.Forms.Label()
        Me._Label34_3 = New System.Windows.Forms.Label()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.Check14 = New System.Windows.Forms.CheckBox()
        Me.Text12 = New System.Windows.Forms.TextBox()
        Me.Text11 = New System.Windows.Forms.TextBox()
        Me._Text10_2 = New System.Windows.Forms.TextBox()
        Me._Text10_1 = New System.Windows.Forms.TextBox()
        Me._Text10_0 = New System.Windows.Forms.TextBox()
        Me._Label37_6 = New System.Windows.Forms.Label()
        Me._Label38_1 = New System.Windows.Forms.Label()
        Me._Label37_5 = New System.Windows.Forms.Label()
        Me._Label37_4 = New System.Windows.Forms.Label()
        Me._Label36_2 = New System.Windows.Forms.Label()
        Me._Label37_3 = New System.Windows.Forms.Label()
        Me._Label38_0 = New System.Windows.Forms.Label()
        Me._Label36_1 = New System.Windows.Forms.Label()
        Me._Label37_1 = New System.Windows.Forms.Label()
        Me._Label37_0 = New System.Windows.Forms.Label()
        Me._Label36_0 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Check11 = New System.Windows.Forms.CheckBox()
        Me._Option1_4 = New System.Windows.Forms.RadioButton()
        Me.Text6 = New System.Windows.Forms.TextBox()
        Me._Option1_3 = New System.Windows.Forms.RadioButton()
        Me._Option1_2 = New System.Windows.Forms.RadioButton()
        Me._Option1_1 = New System.Windows.Forms.RadioButton()
        Me._Option1_0 = New System.Windows.Forms.RadioButton()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.Check15 = New System.Windows.Forms.CheckBox()
        Me.Text4 = New System.Windows.Forms.TextBox()
        Me._Text2_1 = New System.Windows.Forms.TextBox()
        Me._Text2_0 = New System.Windows.Forms.TextBox()
        Me._Label13a_0 = New System.Windows.Forms.Label()
        Me._Label23_3 = New System.Windows.Forms.Label()
        Me._Label23_2 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me._Label23_1 = New System.Windows.Forms.Label()
        Me._Label23_0 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me._Option5_1 = New System.Windows.Forms.RadioButton()
        Me._Option5_0 = New System.Windows.Forms.RadioButton()
        Me.Check1 = New System.Windows.Forms.CheckBox()
        Me.Check6 = New System.Windows.Forms.CheckBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me._Option3_1 = New System.Windows.Forms.RadioButton()
        Me._Option3_0 = New System.Windows.Forms.RadioButton()
        Me.Check5 = New System.Windows.Forms.CheckBox()
        Me.Check2 = New System.Windows.Forms.CheckBox()
        Me.Text1 = New System.Windows.Forms.TextBox()
        Me.Check3 = New System.Windows.Forms.CheckBox()
        Me.Check13 = New System.Windows.Forms.CheckBox()
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me._Option4_0 = New System.Windows.Forms.RadioButton()
        Me._Option4_1 = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelmS = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._Label15_4 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me._Label30_15 = New System.Windows.Forms.Label()
        Me._Label30_14 = New System.Windows.Forms.Label()
        Me._Label12_15 = New System.Windows.Forms.Label()
        Me._Label14_15 = New System.Windows.Forms.Label()
        Me._Label13_7 = New System.Windows.Forms.Label()
        Me._Label16_7 = New System.Windows.Forms.Label()
        Me._Label14_14 = New System.Windows.Forms.Label()
        Me._Label12_14 = New System.Windows.Forms.Label()
        Me._Label30_13 = New System.Windows.Forms.Label()
        Me._Label30_12 = New System.Windows.Forms.Label()
        Me._Label12_13 = New System.Windows.Forms.Label()
        Me._Label14_13 = New System.Windows.Forms.Label()
        Me._Label13_6 = New System.Windows.Forms.Label()
        Me._Label16_6 = New System.Windows.Forms.Label()
        Me._Label14_12 = New System.Windows.Forms.Label()
        Me._Label12_12 = New System.Windows.Forms.Label()
        Me._Label30_11 = New System.Windows.Forms.Label()
        Me._Label30_10 = New System.Windows.Forms.Label()
        Me._Label12_11 = New System.Windows.Forms.Label()
        Me._Label14_11 = New System.Windows.Forms.Label()
        Me._Label13_5 = New System.Windows.Forms.Label()
        Me._Label16_5 = New System.Windows.Forms.Label()
        Me._Label14_10 = New System.Windows.Forms.Label()
        Me._Label12_10 = New System.Windows.Forms.Label()
        Me._Label12_8 = New System.Windows.Forms.Label()
        Me._Label14_8 = New System.Windows.Forms.Label()
        Me._Label16_4 = New System.Windows.Forms.Label()
        Me._Label13_4 = New System.Windows.Forms.Label()
        Me._Label14_9 = New System.Windows.Forms.Label()
        Me._Label12_9 = New System.Windows.Forms.Label()
        Me._Label30_8 = New System.Windows.Forms.Label()
        Me._Label30_9 = New System.Windows.Forms.Label()
        Me._Label30_7 = New System.Windows.Forms.Label()
        Me._Label30_6 = New System.Windows.Forms.Label()
        Me._Label30_5 = New System.Windows.Forms.Label()
        Me._Label30_4 = New System.Windows.Forms.Label()
        Me._Label30_3 = New System.Windows.Forms.Label()
        Me._Label30_2 = New System.Windows.Forms.Label()
        Me._Label30_1 = New System.Windows.Forms.Label()
        Me._Label30_0 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me._Label28_1 = New System.Windows.Forms.Label()
        Me.V_Div = New System.Windows.Forms.Label()
        Me.T_Div = New System.Windows.Forms.Label()
        Me._Label28_0 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me._Label25_1 = New System.Windows.Forms.Label()
        Me._Label25_0 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._Label12_7 = New System.Windows.Forms.Label()
        Me._Label14_7 = New System.Windows.Forms.Label()
        Me._Label13_3 = New System.Windows.Forms.Label()
        Me._Label16_3 = New System.Windows.Forms.Label()
        Me._Label13_2 = New System.Windows.Forms.Label()
        Me._Label16_2 = New System.Windows.Forms.Label()
        Me._Label14_6 = New System.Windows.Forms.Label()
        Me._Label12_6 = New System.Windows.Forms.Label()
        Me._Label14_5 = New System.Windows.Forms.Label()
        Me._Label12_5 = New System.Windows.Forms.Label()
        Me._Label14_4 = New System.Windows.Forms.Label()
        Me._Label12_4 = New System.Windows.Forms.Label()
        Me.LabASn = New System.Windows.Forms.Label()
        Me.LabelAN = New System.Windows.Forms.Label()
        Me._Label17_2 = New System.Windows.Forms.Label()
        Me._Label17_1 = New System.Windows.Forms.Label()
        Me._Label17_0 = New System.Windows.Forms.Label()
        Me.LabelN = New System.Windows.Forms.Label()
        Me.Lab1OutN = New System.Windows.Forms.Label()
        Me.LabelT = New System.Windows.Forms.Label()
        Me.LabSTim = New System.Windows.Forms.Label()
        Me._Label16_1 = New System.Windows.Forms.Label()
        Me._Label13_1 = New System.Windows.Forms.Label()
        Me._Label16_0 = New System.Windows.Forms.Label()
        Me._Label15_3 = New System.Windows.Forms.Label()
        Me._Label15_2 = New System.Windows.Forms.Label()
        Me._Label15_1 = New System.Windows.Forms.Label()
        Me._Label15_0 = New System.Windows.Forms.Label()
        Me._Label14_3 = New System.Windows.Forms.Label()
        Me._Label14_2 = New System.Windows.Forms.Label()
        Me._Label14_1 = New System.Windows.Forms.Label()
        Me._Label14_0 = New System.Windows.Forms.Label()
        Me._Label13_0 = New System.Windows.Forms.Label()
        Me._Label12_3 = New System.Windows.Forms.Label()
        Me._Label12_2 = New System.Windows.Forms.Label()
        Me._Label12_1 = New System.Windows.Forms.Label()
        Me._Label12_0 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Check12 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Check17 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Check7 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Check8 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Check9 = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.Combo1 = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.Frame5 = New Microsoft.VisualBasic.Compatibility.VB6.PanelArray(Me.components)
        Me.Frame6 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.Label12 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label13 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label13a = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label14 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label15 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label16 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label17 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label23 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label25 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label28 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label30 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label33 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label34 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label35 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label36 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label37 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label38 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option2 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option3 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option4 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Option5 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.Text10 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text2 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text3 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text7 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text8 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Text9 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me._Frame5_6.SuspendLayout()
        Me._Frame5_5.SuspendLayout()
        Me._Frame5_4.SuspendLayout()
        Me._Frame5_3.SuspendLayout()
        Me._Frame5_2.SuspendLayout()
        Me._Frame5_1.SuspendLayout()
        Me._Frame5_0.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me._Frame6_0.SuspendLayout()
        Me._Frame6_1.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame9.SuspendLayout()
        CType(Me.Check12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Check17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Check7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Check8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Check9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Combo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Frame6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Option5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_Check17_15
        '
        Me._Check17_15.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_15, CType(15, Short))
        Me._Check17_15.Location = New System.Drawing.Point(616, 264)
        Me._Check17_15.Name = "_Check17_15"
        Me._Check17_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_15.Size = New System.Drawing.Size(48, 13)
        Me._Check17_15.TabIndex = 276
        Me._Check17_15.Text = "反転"
        Me._Check17_15.UseVisualStyleBackColor = False
        Me._Check17_15.Visible = False
        '
        '_Check17_14
        '
        Me._Check17_14.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_14, CType(14, Short))
        Me._Check17_14.Location = New System.Drawing.Point(616, 228)
        Me._Check17_14.Name = "_Check17_14"
        Me._Check17_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_14.Size = New System.Drawing.Size(48, 13)
        Me._Check17_14.TabIndex = 275
        Me._Check17_14.Text = "反転"
        Me._Check17_14.UseVisualStyleBackColor = False
        Me._Check17_14.Visible = False
        '
        '_Check17_13
        '
        Me._Check17_13.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_13, CType(13, Short))
        Me._Check17_13.Location = New System.Drawing.Point(616, 188)
        Me._Check17_13.Name = "_Check17_13"
        Me._Check17_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_13.Size = New System.Drawing.Size(48, 13)
        Me._Check17_13.TabIndex = 274
        Me._Check17_13.Text = "反転"
        Me._Check17_13.UseVisualStyleBackColor = False
        Me._Check17_13.Visible = False
        '
        '_Check17_12
        '
        Me._Check17_12.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_12, CType(12, Short))
        Me._Check17_12.Location = New System.Drawing.Point(616, 152)
        Me._Check17_12.Name = "_Check17_12"
        Me._Check17_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_12.Size = New System.Drawing.Size(48, 13)
        Me._Check17_12.TabIndex = 273
        Me._Check17_12.Text = "反転"
        Me._Check17_12.UseVisualStyleBackColor = False
        Me._Check17_12.Visible = False
        '
        '_Check17_11
        '
        Me._Check17_11.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_11, CType(11, Short))
        Me._Check17_11.Location = New System.Drawing.Point(616, 116)
        Me._Check17_11.Name = "_Check17_11"
        Me._Check17_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_11.Size = New System.Drawing.Size(48, 13)
        Me._Check17_11.TabIndex = 272
        Me._Check17_11.Text = "反転"
        Me._Check17_11.UseVisualStyleBackColor = False
        Me._Check17_11.Visible = False
        '
        '_Check17_10
        '
        Me._Check17_10.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_10, CType(10, Short))
        Me._Check17_10.Location = New System.Drawing.Point(616, 80)
        Me._Check17_10.Name = "_Check17_10"
        Me._Check17_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_10.Size = New System.Drawing.Size(48, 13)
        Me._Check17_10.TabIndex = 271
        Me._Check17_10.Text = "反転"
        Me._Check17_10.UseVisualStyleBackColor = False
        Me._Check17_10.Visible = False
        '
        '_Check17_9
        '
        Me._Check17_9.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_9, CType(9, Short))
        Me._Check17_9.Location = New System.Drawing.Point(616, 40)
        Me._Check17_9.Name = "_Check17_9"
        Me._Check17_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_9.Size = New System.Drawing.Size(48, 13)
        Me._Check17_9.TabIndex = 270
        Me._Check17_9.Text = "反転"
        Me._Check17_9.UseVisualStyleBackColor = False
        Me._Check17_9.Visible = False
        '
        '_Check17_8
        '
        Me._Check17_8.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_8, CType(8, Short))
        Me._Check17_8.Location = New System.Drawing.Point(616, 4)
        Me._Check17_8.Name = "_Check17_8"
        Me._Check17_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_8.Size = New System.Drawing.Size(48, 13)
        Me._Check17_8.TabIndex = 269
        Me._Check17_8.Text = "反転"
        Me._Check17_8.UseVisualStyleBackColor = False
        Me._Check17_8.Visible = False
        '
        '_Check17_7
        '
        Me._Check17_7.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_7, CType(7, Short))
        Me._Check17_7.Location = New System.Drawing.Point(376, 264)
        Me._Check17_7.Name = "_Check17_7"
        Me._Check17_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_7.Size = New System.Drawing.Size(48, 13)
        Me._Check17_7.TabIndex = 268
        Me._Check17_7.Text = "反転"
        Me._Check17_7.UseVisualStyleBackColor = False
        Me._Check17_7.Visible = False
        '
        '_Check17_6
        '
        Me._Check17_6.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_6, CType(6, Short))
        Me._Check17_6.Location = New System.Drawing.Point(376, 228)
        Me._Check17_6.Name = "_Check17_6"
        Me._Check17_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_6.Size = New System.Drawing.Size(48, 13)
        Me._Check17_6.TabIndex = 267
        Me._Check17_6.Text = "反転"
        Me._Check17_6.UseVisualStyleBackColor = False
        Me._Check17_6.Visible = False
        '
        '_Check17_5
        '
        Me._Check17_5.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_5, CType(5, Short))
        Me._Check17_5.Location = New System.Drawing.Point(376, 188)
        Me._Check17_5.Name = "_Check17_5"
        Me._Check17_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_5.Size = New System.Drawing.Size(48, 13)
        Me._Check17_5.TabIndex = 266
        Me._Check17_5.Text = "反転"
        Me._Check17_5.UseVisualStyleBackColor = False
        Me._Check17_5.Visible = False
        '
        '_Check17_4
        '
        Me._Check17_4.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_4, CType(4, Short))
        Me._Check17_4.Location = New System.Drawing.Point(376, 152)
        Me._Check17_4.Name = "_Check17_4"
        Me._Check17_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_4.Size = New System.Drawing.Size(48, 13)
        Me._Check17_4.TabIndex = 265
        Me._Check17_4.Text = "反転"
        Me._Check17_4.UseVisualStyleBackColor = False
        Me._Check17_4.Visible = False
        '
        '_Check17_3
        '
        Me._Check17_3.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_3, CType(3, Short))
        Me._Check17_3.Location = New System.Drawing.Point(376, 116)
        Me._Check17_3.Name = "_Check17_3"
        Me._Check17_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_3.Size = New System.Drawing.Size(48, 13)
        Me._Check17_3.TabIndex = 264
        Me._Check17_3.Text = "反転"
        Me._Check17_3.UseVisualStyleBackColor = False
        Me._Check17_3.Visible = False
        '
        '_Check17_2
        '
        Me._Check17_2.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_2, CType(2, Short))
        Me._Check17_2.Location = New System.Drawing.Point(376, 80)
        Me._Check17_2.Name = "_Check17_2"
        Me._Check17_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_2.Size = New System.Drawing.Size(48, 13)
        Me._Check17_2.TabIndex = 263
        Me._Check17_2.Text = "反転"
        Me._Check17_2.UseVisualStyleBackColor = False
        Me._Check17_2.Visible = False
        '
        '_Check17_1
        '
        Me._Check17_1.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_1, CType(1, Short))
        Me._Check17_1.Location = New System.Drawing.Point(376, 40)
        Me._Check17_1.Name = "_Check17_1"
        Me._Check17_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_1.Size = New System.Drawing.Size(48, 13)
        Me._Check17_1.TabIndex = 262
        Me._Check17_1.Text = "反転"
        Me._Check17_1.UseVisualStyleBackColor = False
        Me._Check17_1.Visible = False
        '
        '_Check17_0
        '
        Me._Check17_0.BackColor = System.Drawing.SystemColors.Control
        Me._Check17_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check17_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check17.SetIndex(Me._Check17_0, CType(0, Short))
        Me._Check17_0.Location = New System.Drawing.Point(376, 4)
        Me._Check17_0.Name = "_Check17_0"
        Me._Check17_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check17_0.Size = New System.Drawing.Size(48, 13)
        Me._Check17_0.TabIndex = 261
        Me._Check17_0.Text = "反転"
        Me._Check17_0.UseVisualStyleBackColor = False
        Me._Check17_0.Visible = False
        '
        '_Combo1_15
        '
        Me._Combo1_15.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_15, CType(15, Short))
        Me._Combo1_15.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_15.Location = New System.Drawing.Point(564, 264)
        Me._Combo1_15.Name = "_Combo1_15"
        Me._Combo1_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_15.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_15.TabIndex = 260
        Me._Combo1_15.Visible = False
        '
        '_Combo1_14
        '
        Me._Combo1_14.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_14, CType(14, Short))
        Me._Combo1_14.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_14.Location = New System.Drawing.Point(564, 224)
        Me._Combo1_14.Name = "_Combo1_14"
        Me._Combo1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_14.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_14.TabIndex = 259
        Me._Combo1_14.Visible = False
        '
        '_Combo1_13
        '
        Me._Combo1_13.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_13, CType(13, Short))
        Me._Combo1_13.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_13.Location = New System.Drawing.Point(564, 188)
        Me._Combo1_13.Name = "_Combo1_13"
        Me._Combo1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_13.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_13.TabIndex = 258
        Me._Combo1_13.Visible = False
        '
        '_Combo1_12
        '
        Me._Combo1_12.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_12, CType(12, Short))
        Me._Combo1_12.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_12.Location = New System.Drawing.Point(564, 152)
        Me._Combo1_12.Name = "_Combo1_12"
        Me._Combo1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_12.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_12.TabIndex = 257
        Me._Combo1_12.Visible = False
        '
        '_Combo1_11
        '
        Me._Combo1_11.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_11, CType(11, Short))
        Me._Combo1_11.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_11.Location = New System.Drawing.Point(564, 116)
        Me._Combo1_11.Name = "_Combo1_11"
        Me._Combo1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_11.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_11.TabIndex = 256
        Me._Combo1_11.Visible = False
        '
        '_Combo1_10
        '
        Me._Combo1_10.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_10, CType(10, Short))
        Me._Combo1_10.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_10.Location = New System.Drawing.Point(564, 80)
        Me._Combo1_10.Name = "_Combo1_10"
        Me._Combo1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_10.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_10.TabIndex = 255
        Me._Combo1_10.Visible = False
        '
        '_Combo1_9
        '
        Me._Combo1_9.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_9, CType(9, Short))
        Me._Combo1_9.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_9.Location = New System.Drawing.Point(564, 40)
        Me._Combo1_9.Name = "_Combo1_9"
        Me._Combo1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_9.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_9.TabIndex = 254
        Me._Combo1_9.Visible = False
        '
        '_Combo1_8
        '
        Me._Combo1_8.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_8, CType(8, Short))
        Me._Combo1_8.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_8.Location = New System.Drawing.Point(564, 0)
        Me._Combo1_8.Name = "_Combo1_8"
        Me._Combo1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_8.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_8.TabIndex = 253
        Me._Combo1_8.Visible = False
        '
        '_Combo1_7
        '
        Me._Combo1_7.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_7, CType(7, Short))
        Me._Combo1_7.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_7.Location = New System.Drawing.Point(324, 260)
        Me._Combo1_7.Name = "_Combo1_7"
        Me._Combo1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_7.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_7.TabIndex = 252
        Me._Combo1_7.Visible = False
        '
        '_Combo1_6
        '
        Me._Combo1_6.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_6, CType(6, Short))
        Me._Combo1_6.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_6.Location = New System.Drawing.Point(324, 224)
        Me._Combo1_6.Name = "_Combo1_6"
        Me._Combo1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_6.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_6.TabIndex = 251
        Me._Combo1_6.Visible = False
        '
        '_Combo1_5
        '
        Me._Combo1_5.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_5, CType(5, Short))
        Me._Combo1_5.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_5.Location = New System.Drawing.Point(324, 188)
        Me._Combo1_5.Name = "_Combo1_5"
        Me._Combo1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_5.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_5.TabIndex = 250
        Me._Combo1_5.Visible = False
        '
        '_Combo1_4
        '
        Me._Combo1_4.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_4, CType(4, Short))
        Me._Combo1_4.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_4.Location = New System.Drawing.Point(324, 148)
        Me._Combo1_4.Name = "_Combo1_4"
        Me._Combo1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_4.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_4.TabIndex = 249
        Me._Combo1_4.Visible = False
        '
        '_Combo1_3
        '
        Me._Combo1_3.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_3, CType(3, Short))
        Me._Combo1_3.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_3.Location = New System.Drawing.Point(324, 112)
        Me._Combo1_3.Name = "_Combo1_3"
        Me._Combo1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_3.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_3.TabIndex = 248
        Me._Combo1_3.Visible = False
        '
        '_Combo1_2
        '
        Me._Combo1_2.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_2, CType(2, Short))
        Me._Combo1_2.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_2.Location = New System.Drawing.Point(324, 76)
        Me._Combo1_2.Name = "_Combo1_2"
        Me._Combo1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_2.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_2.TabIndex = 247
        Me._Combo1_2.Visible = False
        '
        '_Combo1_1
        '
        Me._Combo1_1.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_1, CType(1, Short))
        Me._Combo1_1.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_1.Location = New System.Drawing.Point(324, 36)
        Me._Combo1_1.Name = "_Combo1_1"
        Me._Combo1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_1.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_1.TabIndex = 246
        Me._Combo1_1.Visible = False
        '
        '_Combo1_0
        '
        Me._Combo1_0.BackColor = System.Drawing.SystemColors.Window
        Me._Combo1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Combo1_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._Combo1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Combo1.SetIndex(Me._Combo1_0, CType(0, Short))
        Me._Combo1_0.Items.AddRange(New Object() {"Ch 1", "Ch 2", "Ch 3", "Ch 4", "Ch 5", "Ch 6", "Ch 7", "Ch 8", "Ch 9", "Ch10", "Ch11", "Ch12", "Ch13", "Ch14", "Ch15", "Ch16"})
        Me._Combo1_0.Location = New System.Drawing.Point(324, 0)
        Me._Combo1_0.Name = "_Combo1_0"
        Me._Combo1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Combo1_0.Size = New System.Drawing.Size(53, 20)
        Me._Combo1_0.TabIndex = 245
        Me._Combo1_0.Visible = False
        '
        'Check16
        '
        Me.Check16.BackColor = System.Drawing.SystemColors.Control
        Me.Check16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check16.Location = New System.Drawing.Point(446, 5)
        Me.Check16.Name = "Check16"
        Me.Check16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check16.Size = New System.Drawing.Size(117, 16)
        Me.Check16.TabIndex = 244
        Me.Check16.Text = "Ch入替・個別反転"
        Me.Check16.UseVisualStyleBackColor = False
        '
        'Check4
        '
        Me.Check4.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Check4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Check4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check4.Location = New System.Drawing.Point(552, 344)
        Me.Check4.Name = "Check4"
        Me.Check4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Check4.Size = New System.Drawing.Size(89, 17)
        Me.Check4.TabIndex = 220
        Me.Check4.Text = "時間移動FFT"
        Me.Check4.UseVisualStyleBackColor = False
        Me.Check4.Visible = False
        '
        '_Check12_1
        '
        Me._Check12_1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check12_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check12_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check12.SetIndex(Me._Check12_1, CType(1, Short))
        Me._Check12_1.Location = New System.Drawing.Point(536, 428)
        Me._Check12_1.Name = "_Check12_1"
        Me._Check12_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check12_1.Size = New System.Drawing.Size(117, 17)
        Me._Check12_1.TabIndex = 208
        Me._Check12_1.Text = "理論補償値の計算"
        Me._Check12_1.UseVisualStyleBackColor = False
        '
        '_Check12_0
        '
        Me._Check12_0.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check12_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check12_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check12.SetIndex(Me._Check12_0, CType(0, Short))
        Me._Check12_0.Location = New System.Drawing.Point(676, 312)
        Me._Check12_0.Name = "_Check12_0"
        Me._Check12_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check12_0.Size = New System.Drawing.Size(121, 17)
        Me._Check12_0.TabIndex = 198
        Me._Check12_0.Text = "補償前電圧の計算"
        Me._Check12_0.UseVisualStyleBackColor = False
        '
        'Command4
        '
        Me.Command4.BackColor = System.Drawing.SystemColors.Control
        Me.Command4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Command4.Enabled = False
        Me.Command4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command4.Location = New System.Drawing.Point(740, 448)
        Me.Command4.Name = "Command4"
        Me.Command4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Command4.Size = New System.Drawing.Size(69, 21)
        Me.Command4.TabIndex = 195
        Me.Command4.Text = "ﾍﾞｸﾄﾙ表示"
        Me.Command4.UseVisualStyleBackColor = False
        '
        '_Text3_15
        '
        Me._Text3_15.AcceptsReturn = True
        Me._Text3_15.BackColor = System.Drawing.SystemColors.Window
        Me._Text3_15.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text3_15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.SetIndex(Me._Text3_15, CType(15, Short))
        Me._Text3_15.Location = New System.Drawing.Point(664, 282)
        Me._Text3_15.MaxLength = 0
        Me._Text3_15.Name = "_Text3_15"
        Me._Text3_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text3_15.Size = New System.Drawing.Size(61, 19)
        Me._Text3_15.TabIndex = 184
        Me._Text3_15.Text = "1"
        Me._Text3_15.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._Text3_15.Visible = False
        '
        '_Text3_14
        '
        Me._Text3_14.AcceptsReturn = True
        Me._Text3_14.BackColor = System.Drawing.SystemColors.Window
        Me._Text3_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text3_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.SetIndex(Me._Text3_14, CType(14, Short))
        Me._Text3_14.Location = New System.Drawing.Point(664, 242)
        Me._Text3_14.MaxLength = 0
        Me._Text3_14.Name = "_Text3_14"
        Me._Text3_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text3_14.Size = New System.Drawing.Size(61, 19)
        Me._Text3_14.TabIndex = 183
        Me._Text3_14.Text = "1"
        Me._Text3_14.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._Text3_14.Visible = False
        '
        '_Text7_7
        '
        Me._Text7_7.AcceptsReturn = True
        Me._Text7_7.BackColor = System.Drawing.SystemColors.Window
        Me._Text7_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text7_7.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text7_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.SetIndex(Me._Text7_7, CType(7, Short))
        Me._Text7_7.Location = New System.Drawing.Point(676, 262)
        Me._Text7_7.MaxLength = 0
        Me._Text7_7.Name = "_Text7_7"
        Me._Text7_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text7_7.Size = New System.Drawing.Size(45, 22)
        Me._Text7_7.TabIndex = 182
        Me._Text7_7.Text = "200"
        Me._Text7_7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Frame5_6
        '
        Me._Frame5_6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Frame5_6.Controls.Add(Me._Check7_6)
        Me._Frame5_6.Controls.Add(Me._Check8_6)
        Me._Frame5_6.Controls.Add(Me._Check9_6)
        Me._Frame5_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame5_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.SetIndex(Me._Frame5_6, CType(6, Short))
        Me._Frame5_6.Location = New System.Drawing.Point(728, 222)
        Me._Frame5_6.Name = "_Frame5_6"
        Me._Frame5_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_6.Size = New System.Drawing.Size(73, 45)
        Me._Frame5_6.TabIndex = 178
        '
        '_Check7_6
        '
        Me._Check7_6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check7_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check7_6.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Check7_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check7.SetIndex(Me._Check7_6, CType(6, Short))
        Me._Check7_6.Location = New System.Drawing.Point(4, 0)
        Me._Check7_6.Name = "_Check7_6"
        Me._Check7_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check7_6.Size = New System.Drawing.Size(73, 17)
        Me._Check7_6.TabIndex = 181
        Me._Check7_6.Text = "極性反転"
        Me._Check7_6.UseVisualStyleBackColor = False
        '
        '_Check8_6
        '
        Me._Check8_6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check8_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check8_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check8.SetIndex(Me._Check8_6, CType(6, Short))
        Me._Check8_6.Location = New System.Drawing.Point(4, 16)
        Me._Check8_6.Name = "_Check8_6"
        Me._Check8_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check8_6.Size = New System.Drawing.Size(73, 17)
        Me._Check8_6.TabIndex = 180
        Me._Check8_6.Text = "Y-Δ+30"
        Me._Check8_6.UseVisualStyleBackColor = False
        '
        '_Check9_6
        '
        Me._Check9_6.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check9_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check9_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check9.SetIndex(Me._Check9_6, CType(6, Short))
        Me._Check9_6.Location = New System.Drawing.Point(4, 32)
        Me._Check9_6.Name = "_Check9_6"
        Me._Check9_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check9_6.Size = New System.Drawing.Size(69, 12)
        Me._Check9_6.TabIndex = 179
        Me._Check9_6.Text = "Y-Δ-30"
        Me._Check9_6.UseVisualStyleBackColor = False
        '
        '_Text3_13
        '
        Me._Text3_13.AcceptsReturn = True
        Me._Text3_13.BackColor = System.Drawing.SystemColors.Window
        Me._Text3_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text3_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.SetIndex(Me._Text3_13, CType(13, Short))
        Me._Text3_13.Location = New System.Drawing.Point(664, 206)
        Me._Text3_13.MaxLength = 0
        Me._Text3_13.Name = "_Text3_13"
        Me._Text3_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text3_13.Size = New System.Drawing.Size(61, 19)
        Me._Text3_13.TabIndex = 169
        Me._Text3_13.Text = "1"
        Me._Text3_13.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._Text3_13.Visible = False
        '
        '_Text3_12
        '
        Me._Text3_12.AcceptsReturn = True
        Me._Text3_12.BackColor = System.Drawing.SystemColors.Window
        Me._Text3_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text3_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text3.SetIndex(Me._Text3_12, CType(12, Short))
        Me._Text3_12.Location = New System.Drawing.Point(664, 168)
        Me._Text3_12.MaxLength = 0
        Me._Text3_12.Name = "_Text3_12"
        Me._Text3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text3_12.Size = New System.Drawing.Size(61, 19)
        Me._Text3_12.TabIndex = 168
        Me._Text3_12.Text = "1"
        Me._Text3_12.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me._Text3_12.Visible = False
        '
        '_Text7_6
        '
        Me._Text7_6.AcceptsReturn = True
        Me._Text7_6.BackColor = System.Drawing.SystemColors.Window
        Me._Text7_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._Text7_6.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Text7_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Text7.SetIndex(Me._Text7_6, CType(6, Short))
        Me._Text7_6.Location = New System.Drawing.Point(676, 188)
        Me._Text7_6.MaxLength = 0
        Me._Text7_6.Name = "_Text7_6"
        Me._Text7_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Text7_6.Size = New System.Drawing.Size(45, 22)
        Me._Text7_6.TabIndex = 167
        Me._Text7_6.Text = "200"
        Me._Text7_6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        '_Frame5_5
        '
        Me._Frame5_5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Frame5_5.Controls.Add(Me._Check7_5)
        Me._Frame5_5.Controls.Add(Me._Check8_5)
        Me._Frame5_5.Controls.Add(Me._Check9_5)
        Me._Frame5_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Frame5_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.SetIndex(Me._Frame5_5, CType(5, Short))
        Me._Frame5_5.Location = New System.Drawing.Point(728, 148)
        Me._Frame5_5.Name = "_Frame5_5"
        Me._Frame5_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame5_5.Size = New System.Drawing.Size(73, 45)
        Me._Frame5_5.TabIndex = 163
        '
        '_Check7_5
        '
        Me._Check7_5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check7_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check7_5.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._Check7_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check7.SetIndex(Me._Check7_5, CType(5, Short))
        Me._Check7_5.Location = New System.Drawing.Point(4, 0)
        Me._Check7_5.Name = "_Check7_5"
        Me._Check7_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check7_5.Size = New System.Drawing.Size(73, 17)
        Me._Check7_5.TabIndex = 166
        Me._Check7_5.Text = "極性反転"
        Me._Check7_5.UseVisualStyleBackColor = False
        '
        '_Check8_5
        '
        Me._Check8_5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check8_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check8_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check8.SetIndex(Me._Check8_5, CType(5, Short))
        Me._Check8_5.Location = New System.Drawing.Point(4, 16)
        Me._Check8_5.Name = "_Check8_5"
        Me._Check8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Check8_5.Size = New System.Drawing.Size(73, 17)
        Me._Check8_5.TabIndex = 165
        Me._Check8_5.Text = "Y-Δ+30"
        Me._Check8_5.UseVisualStyleBackColor = False
        '
        '_Check9_5
        '
        Me._Check9_5.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me._Check9_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._Check9_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
#End Region
End Class
