<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76VTLinhaIndivEdita
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		opVal = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opVal_001, opVal_000})
		Me.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public opVal As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76VTLinhaIndivEdita))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.IndValor = New VBLibrary.VB6TextBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.IndData = New VBLibrary.VB6MaskEdBox()
        Me.opVal_001 = New VBLibrary.VB6OptionButton()
        Me.opVal_000 = New VBLibrary.VB6OptionButton()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.cmdPlist = New VBLibrary.VB6CommandButton()
        Me.PL1 = New CRPLst80.PL()
        Me.txCodLinha = New VBLibrary.VB6TextBox()
        Me.txNroPass = New VBLibrary.VB6TextBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.lblLinha = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(435, 49)
        Me.Picture1.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(111, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Linhas por Pessoa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(232, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = " Manutenção do cadastro de linhas por pessoa."
        '
        'IndValor
        '
        Me.IndValor.Enabled = False
        Me.IndValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndValor.Location = New System.Drawing.Point(304, 92)
        Me.IndValor.Name = "IndValor"
        Me.IndValor.Size = New System.Drawing.Size(121, 20)
        Me.IndValor.TabIndex = 11
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.IndData)
        Me.Frame1.Controls.Add(Me.opVal_001)
        Me.Frame1.Controls.Add(Me.opVal_000)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(200, 144)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(225, 61)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Validade"
        '
        'IndData
        '
        Me.IndData.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.IndData.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.IndData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IndData.HidePromptOnLeave = True
        Me.IndData.Location = New System.Drawing.Point(100, 35)
        Me.IndData.Mask = "##/##/####"
        Me.IndData.Name = "IndData"
        Me.IndData.ResetOnPrompt = False
        Me.IndData.ResetOnSpace = False
        Me.IndData.Size = New System.Drawing.Size(81, 20)
        Me.IndData.TabIndex = 5
        Me.IndData.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'opVal_001
        '
        Me.opVal_001.BackColor = System.Drawing.SystemColors.Control
        Me.opVal_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opVal_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opVal_001.Location = New System.Drawing.Point(24, 38)
        Me.opVal_001.Name = "opVal_001"
        Me.opVal_001.Size = New System.Drawing.Size(53, 15)
        Me.opVal_001.TabIndex = 4
        Me.opVal_001.TabStop = True
        Me.opVal_001.Text = "&Fim"
        Me.opVal_001.UseVisualStyleBackColor = False
        '
        'opVal_000
        '
        Me.opVal_000.BackColor = System.Drawing.SystemColors.Control
        Me.opVal_000.Checked = True
        Me.opVal_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opVal_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opVal_000.Location = New System.Drawing.Point(24, 19)
        Me.opVal_000.Name = "opVal_000"
        Me.opVal_000.Size = New System.Drawing.Size(61, 15)
        Me.opVal_000.TabIndex = 3
        Me.opVal_000.TabStop = True
        Me.opVal_000.Text = "&Início"
        Me.opVal_000.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(97, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Data Limite"
        '
        'cmdPlist
        '
        Me.cmdPlist.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist.Location = New System.Drawing.Point(140, 91)
        Me.cmdPlist.Name = "cmdPlist"
        Me.cmdPlist.Picture = CType(resources.GetObject("cmdPlist.Picture"), System.Drawing.Image)
        Me.cmdPlist.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist.TabIndex = 1
        Me.cmdPlist.Text = "..."
        Me.cmdPlist.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(32, 180)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 14
        '
        'txCodLinha
        '
        Me.txCodLinha.Enabled = False
        Me.txCodLinha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLinha.Location = New System.Drawing.Point(44, 92)
        Me.txCodLinha.MaxLength = 40
        Me.txCodLinha.Name = "txCodLinha"
        Me.txCodLinha.Size = New System.Drawing.Size(93, 20)
        Me.txCodLinha.TabIndex = 0
        '
        'txNroPass
        '
        Me.txNroPass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroPass.Location = New System.Drawing.Point(88, 148)
        Me.txNroPass.MaxLength = 3
        Me.txNroPass.Name = "txNroPass"
        Me.txNroPass.Size = New System.Drawing.Size(91, 20)
        Me.txNroPass.TabIndex = 2
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(435, 39)
        Me.CRTBAR1.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(214, 95)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(87, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Preço Passagem"
        '
        'lblLinha
        '
        Me.lblLinha.BackColor = System.Drawing.SystemColors.Control
        Me.lblLinha.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblLinha.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLinha.ForeColor = System.Drawing.Color.Blue
        Me.lblLinha.Location = New System.Drawing.Point(8, 120)
        Me.lblLinha.Name = "lblLinha"
        Me.lblLinha.Size = New System.Drawing.Size(417, 13)
        Me.lblLinha.TabIndex = 8
        Me.lblLinha.Text = "Linha"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 95)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Linha"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Passagens Dia"
        '
        'f76VTLinhaIndivEdita
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(435, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.IndValor)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdPlist)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.txCodLinha)
        Me.Controls.Add(Me.txNroPass)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblLinha)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 30302000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(60, 129)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76VTLinhaIndivEdita"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Form3"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents IndValor As VBLibrary.VB6TextBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents IndData As VBLibrary.VB6MaskEdBox
	Public WithEvents opVal_001 As VBLibrary.VB6OptionButton
	Public WithEvents opVal_000 As VBLibrary.VB6OptionButton
	Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents cmdPlist As VBLibrary.VB6CommandButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents txCodLinha As VBLibrary.VB6TextBox
    Public WithEvents txNroPass As VBLibrary.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents lblLinha As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
#End Region
End Class
