<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76SelecaoTabFaixa
	Inherits VBLibrary.VB6Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SelecaoTabFaixa))
		Me.PL1 = New CRPLst80.PL
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label4 = New VBLibrary.VB6Label
		Me.cmdPList_001 = New VBLibrary.VB6CommandButton
		Me.cmdPList_000 = New VBLibrary.VB6CommandButton
		Me.optModo_001 = New VBLibrary.VB6OptionButton
		Me.optModo_000 = New VBLibrary.VB6OptionButton
		Me.cmdCancela = New VBLibrary.VB6CommandButton
		Me.cmdContinua = New VBLibrary.VB6CommandButton
		Me.txTbFx = New VBLibrary.VB6TextBox
		Me.txTbFxVig = New VBLibrary.VB6TextBox
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.SuspendLayout()
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(256, 92)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 0
		'
		'Picture1
		'
		Me.Picture1.AutoSize = True
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.Picture1.Controls.Add(Me.Label3)
		Me.Picture1.Controls.Add(Me.Label4)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(318, 57)
		Me.Picture1.TabIndex = 10
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 4)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(236, 13)
		Me.Label3.TabIndex = 11
		Me.Label3.Text = "Seleção de Tabela de Faixas de Valores"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(20, 21)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(271, 28)
		Me.Label4.TabIndex = 12
		Me.Label4.Text = "Seleciona uma Tabela de Faixas de Valores para enquadramento do Valor a ser reajus" & _
			"tado"
		'
		'cmdPList_001
		'
		Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_001.DisabledPicture = CType(resources.GetObject("cmdPList_001.DisabledPicture"), System.Drawing.Image)
		Me.cmdPList_001.Enabled = False
		Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_001.Location = New System.Drawing.Point(208, 131)
		Me.cmdPList_001.Name = "cmdPList_001"
		Me.cmdPList_001.Picture = CType(resources.GetObject("cmdPList_001.Picture"), System.Drawing.Image)
		Me.cmdPList_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_001.TabIndex = 9
		Me.cmdPList_001.Text = "..."
		Me.cmdPList_001.UseVisualStyleBackColor = False
		'
		'cmdPList_000
		'
		Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_000.DisabledPicture = CType(resources.GetObject("cmdPList_000.DisabledPicture"), System.Drawing.Image)
		Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_000.Location = New System.Drawing.Point(208, 103)
		Me.cmdPList_000.Name = "cmdPList_000"
		Me.cmdPList_000.Picture = CType(resources.GetObject("cmdPList_000.Picture"), System.Drawing.Image)
		Me.cmdPList_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_000.TabIndex = 8
		Me.cmdPList_000.Text = "..."
		Me.cmdPList_000.UseVisualStyleBackColor = False
		'
		'optModo_001
		'
		Me.optModo_001.BackColor = System.Drawing.SystemColors.Control
		Me.optModo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optModo_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optModo_001.Location = New System.Drawing.Point(120, 76)
		Me.optModo_001.Name = "optModo_001"
		Me.optModo_001.Size = New System.Drawing.Size(85, 17)
		Me.optModo_001.TabIndex = 7
		Me.optModo_001.TabStop = True
		Me.optModo_001.Text = "&Local"
		Me.optModo_001.UseVisualStyleBackColor = False
		'
		'optModo_000
		'
		Me.optModo_000.BackColor = System.Drawing.SystemColors.Control
		Me.optModo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optModo_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optModo_000.Location = New System.Drawing.Point(24, 76)
		Me.optModo_000.Name = "optModo_000"
		Me.optModo_000.Size = New System.Drawing.Size(85, 17)
		Me.optModo_000.TabIndex = 6
		Me.optModo_000.TabStop = True
		Me.optModo_000.Text = "&Global"
		Me.optModo_000.UseVisualStyleBackColor = False
		'
		'cmdCancela
		'
		Me.cmdCancela.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCancela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancela.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancela.Location = New System.Drawing.Point(229, 172)
		Me.cmdCancela.Name = "cmdCancela"
		Me.cmdCancela.Size = New System.Drawing.Size(76, 22)
		Me.cmdCancela.TabIndex = 5
		Me.cmdCancela.Text = "Ca&ncela"
		Me.cmdCancela.UseVisualStyleBackColor = False
		'
		'cmdContinua
		'
		Me.cmdContinua.BackColor = System.Drawing.SystemColors.Control
		Me.cmdContinua.Enabled = False
		Me.cmdContinua.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdContinua.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdContinua.Location = New System.Drawing.Point(149, 172)
		Me.cmdContinua.Name = "cmdContinua"
		Me.cmdContinua.Size = New System.Drawing.Size(76, 22)
		Me.cmdContinua.TabIndex = 4
		Me.cmdContinua.Text = "&Continua"
		Me.cmdContinua.UseVisualStyleBackColor = False
		'
		'txTbFx
		'
		Me.txTbFx.Enabled = False
		Me.txTbFx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTbFx.Location = New System.Drawing.Point(120, 104)
		Me.txTbFx.Name = "txTbFx"
		Me.txTbFx.Size = New System.Drawing.Size(85, 20)
		Me.txTbFx.TabIndex = 1
		'
		'txTbFxVig
		'
		Me.txTbFxVig.Enabled = False
		Me.txTbFxVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTbFxVig.Location = New System.Drawing.Point(120, 132)
		Me.txTbFxVig.Name = "txTbFxVig"
		Me.txTbFxVig.Size = New System.Drawing.Size(85, 20)
		Me.txTbFxVig.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(68, 135)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(48, 13)
		Me.Label2.TabIndex = 3
		Me.Label2.Text = "Vigência"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(24, 106)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(91, 13)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Código da Tabela"
		'
		'f76SelecaoTabFaixa
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(318, 208)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.cmdPList_001)
		Me.Controls.Add(Me.cmdPList_000)
		Me.Controls.Add(Me.optModo_001)
		Me.Controls.Add(Me.optModo_000)
		Me.Controls.Add(Me.cmdCancela)
		Me.Controls.Add(Me.cmdContinua)
		Me.Controls.Add(Me.txTbFx)
		Me.Controls.Add(Me.txTbFxVig)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 30203060
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(157, 97)
		Me.MaxButton = False
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76SelecaoTabFaixa"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Reajustes"
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents cmdPList_001 As VBLibrary.VB6CommandButton
	Public WithEvents cmdPList_000 As VBLibrary.VB6CommandButton
	Public WithEvents optModo_001 As VBLibrary.VB6OptionButton
	Public WithEvents optModo_000 As VBLibrary.VB6OptionButton
	Public WithEvents cmdCancela As VBLibrary.VB6CommandButton
	Public WithEvents cmdContinua As VBLibrary.VB6CommandButton
	Public WithEvents txTbFx As VBLibrary.VB6TextBox
	Public WithEvents txTbFxVig As VBLibrary.VB6TextBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
End Class
