<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76SalarioProgProcessa
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		Me.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents cmdProcessa As VBLibrary.VB6CommandButton
	Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label4 As VBLibrary.VB6Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SalarioProgProcessa))
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.cmdProcessa = New VBLibrary.VB6CommandButton
		Me.txeCompet = New VBLibrary.VB6MaskEdBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.Label4 = New VBLibrary.VB6Label
		Me.Frame1.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmdProcessa)
		Me.Frame1.Controls.Add(Me.txeCompet)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(24, 144)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(345, 57)
		Me.Frame1.TabIndex = 5
		Me.Frame1.TabStop = False
		'
		'cmdProcessa
		'
		Me.cmdProcessa.BackColor = System.Drawing.SystemColors.Control
		Me.cmdProcessa.Enabled = False
		Me.cmdProcessa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdProcessa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdProcessa.Location = New System.Drawing.Point(224, 24)
		Me.cmdProcessa.Name = "cmdProcessa"
		Me.cmdProcessa.Size = New System.Drawing.Size(89, 22)
		Me.cmdProcessa.TabIndex = 6
		Me.cmdProcessa.Text = "&Processa"
		Me.cmdProcessa.UseVisualStyleBackColor = False
		'
		'txeCompet
		'
		Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeCompet.HidePromptOnLeave = True
		Me.txeCompet.Location = New System.Drawing.Point(156, 24)
		Me.txeCompet.Mask = "####\/##"
		Me.txeCompet.Name = "txeCompet"
		Me.txeCompet.ResetOnPrompt = False
		Me.txeCompet.ResetOnSpace = False
		Me.txeCompet.Size = New System.Drawing.Size(61, 20)
		Me.txeCompet.TabIndex = 7
		Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(21, 27)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(131, 13)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Competência da alteração"
		'
		'Picture1
		'
		Me.Picture1.AutoSize = True
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.Picture1.Controls.Add(Me.Label1)
		Me.Picture1.Controls.Add(Me.Label2)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(394, 49)
		Me.Picture1.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 4)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(243, 13)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Alterações de Cargo/Salário programadas"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(32, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(266, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Dispara o processamento das alterações programadas."
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(394, 39)
		Me.CRTBAR1.TabIndex = 3
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.Color.Blue
		Me.Label4.Location = New System.Drawing.Point(8, 96)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(378, 45)
		Me.Label4.TabIndex = 4
		Me.Label4.Text = "As alterações serão executadas de acordo com a programação. Os eventuais erros se" & _
			"rão registrados no log de resumo e exibidos ao final do processo."
		'
		'f76SalarioProgProcessa
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(394, 216)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Label4)
		Me.HelpContextID = 30204200
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, 4)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76SalarioProgProcessa"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Salários"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
