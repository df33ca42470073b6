<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing AndAlso components IsNot Nothing Then components.Dispose()
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents HScroll1 As System.Windows.Forms.HScrollBar
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.Picture1 = New System.Windows.Forms.PictureBox()
		Me.HScroll1 = New System.Windows.Forms.HScrollBar()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Text2 = New System.Windows.Forms.TextBox()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.Picture1.BackColor = System.Drawing.Color.Black
		Me.Picture1.Location = New System.Drawing.Point(8, 8)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(704, 400)
		'
		'HScroll1
		'
		Me.HScroll1.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
		Me.HScroll1.LargeChange = 50
		Me.HScroll1.Location = New System.Drawing.Point(8, 416)
		Me.HScroll1.Name = "HScroll1"
		Me.HScroll1.Size = New System.Drawing.Size(704, 17)
		'
		'Label1
		'
		Me.Label1.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(8, 444)
		Me.Label1.Name = "Label1"
		Me.Label1.Text = "表示幅 (×20ms)"
		'
		'Text2
		'
		Me.Text2.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
		Me.Text2.Location = New System.Drawing.Point(120, 440)
		Me.Text2.Name = "Text2"
		Me.Text2.Size = New System.Drawing.Size(60, 19)
		Me.Text2.Text = "50"
		'
		'Form2
		'
		Me.ClientSize = New System.Drawing.Size(720, 468)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.HScroll1)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Text2)
		Me.Name = "Form2"
		Me.Text = "波形表示"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
