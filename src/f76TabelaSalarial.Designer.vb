<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76TabelaSalarial
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		optValor = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optValor_001, optValor_000})
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
	Public optValor As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents cbGrupos As VBLibrary.VB6ComboBox
	Public WithEvents frEdicao As VBLibrary.VB6Frame
	Public WithEvents cmdAtiva As VBLibrary.VB6CommandButton
	Public WithEvents cmdGrafico As VBLibrary.VB6CommandButton
	Public WithEvents optValor_001 As VBLibrary.VB6OptionButton
	Public WithEvents optValor_000 As VBLibrary.VB6OptionButton
	Public WithEvents cmdIncluiVigencia As VBLibrary.VB6CommandButton
	Public WithEvents cmdNiveis As VBLibrary.VB6CommandButton
	Public WithEvents frSindicato As VBLibrary.VB6Frame
	Public WithEvents txCodSind As VBLibrary.VB6TextBox
	Public WithEvents cmdPList As VBLibrary.VB6CommandButton
	Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents lblSindicato As VBLibrary.VB6Label
    Public WithEvents txDenominacao As VBLibrary.VB6TextBox
    Public WithEvents txCodTabela As VBLibrary.VB6TextBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents txeDtVigencia As VBLibrary.VB6MaskEdBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents tvTabSal As VBLibrary.VB6TreeView
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents pnlParam4 As VBLibrary.VB6Label
    Public WithEvents VB6Frame1 As VBLibrary.VB6Frame
    Public WithEvents lblTipoStep As VBLibrary.VB6Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76TabelaSalarial))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.cbGrupos = New VBLibrary.VB6ComboBox
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.VB6Frame1 = New VBLibrary.VB6Frame
        Me.Label7 = New VBLibrary.VB6Label
        Me.optValor_000 = New VBLibrary.VB6OptionButton
        Me.optValor_001 = New VBLibrary.VB6OptionButton
        Me.cmdAtiva = New VBLibrary.VB6CommandButton
        Me.cmdGrafico = New VBLibrary.VB6CommandButton
        Me.cmdIncluiVigencia = New VBLibrary.VB6CommandButton
        Me.cmdNiveis = New VBLibrary.VB6CommandButton
        Me.frSindicato = New VBLibrary.VB6Frame
        Me.txCodSind = New VBLibrary.VB6TextBox
        Me.cmdPList = New VBLibrary.VB6CommandButton
        Me.Label6 = New VBLibrary.VB6Label
        Me.lblSindicato = New VBLibrary.VB6Label
        Me.txDenominacao = New VBLibrary.VB6TextBox
        Me.txCodTabela = New VBLibrary.VB6TextBox
        Me.txeDtVigencia = New VBLibrary.VB6MaskEdBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.tvTabSal = New VBLibrary.VB6TreeView
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.pnlParam4 = New VBLibrary.VB6Label
        Me.lblTipoStep = New VBLibrary.VB6Label
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        Me.VB6Frame1.SuspendLayout()
        Me.frSindicato.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(566, 39)
        Me.CRTBAR1.TabIndex = 24
        '
        'cbGrupos
        '
        Me.cbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGrupos.Location = New System.Drawing.Point(8, 92)
        Me.cbGrupos.Name = "cbGrupos"
        Me.cbGrupos.Size = New System.Drawing.Size(549, 21)
        Me.cbGrupos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbGrupos.TabIndex = 13
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.lblTipoStep)
        Me.frEdicao.Controls.Add(Me.VB6Frame1)
        Me.frEdicao.Controls.Add(Me.cmdAtiva)
        Me.frEdicao.Controls.Add(Me.cmdGrafico)
        Me.frEdicao.Controls.Add(Me.cmdIncluiVigencia)
        Me.frEdicao.Controls.Add(Me.cmdNiveis)
        Me.frEdicao.Controls.Add(Me.frSindicato)
        Me.frEdicao.Controls.Add(Me.txDenominacao)
        Me.frEdicao.Controls.Add(Me.txCodTabela)
        Me.frEdicao.Controls.Add(Me.txeDtVigencia)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 332)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(549, 150)
        Me.frEdicao.TabIndex = 12
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'VB6Frame1
        '
        Me.VB6Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Frame1.Controls.Add(Me.Label7)
        Me.VB6Frame1.Controls.Add(Me.optValor_000)
        Me.VB6Frame1.Controls.Add(Me.optValor_001)
        Me.VB6Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Frame1.Location = New System.Drawing.Point(211, 10)
        Me.VB6Frame1.Name = "VB6Frame1"
        Me.VB6Frame1.Size = New System.Drawing.Size(277, 29)
        Me.VB6Frame1.TabIndex = 26
        Me.VB6Frame1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Base dos Valores"
        '
        'optValor_000
        '
        Me.optValor_000.BackColor = System.Drawing.SystemColors.Control
        Me.optValor_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValor_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValor_000.Location = New System.Drawing.Point(102, 8)
        Me.optValor_000.Name = "optValor_000"
        Me.optValor_000.Size = New System.Drawing.Size(66, 17)
        Me.optValor_000.TabIndex = 1
        Me.optValor_000.Text = "Mensal"
        Me.optValor_000.UseVisualStyleBackColor = False
        '
        'optValor_001
        '
        Me.optValor_001.BackColor = System.Drawing.SystemColors.Control
        Me.optValor_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValor_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValor_001.Location = New System.Drawing.Point(171, 8)
        Me.optValor_001.Name = "optValor_001"
        Me.optValor_001.Size = New System.Drawing.Size(58, 17)
        Me.optValor_001.TabIndex = 2
        Me.optValor_001.Text = "Hora"
        Me.optValor_001.UseVisualStyleBackColor = False
        '
        'cmdAtiva
        '
        Me.cmdAtiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAtiva.Enabled = False
        Me.cmdAtiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAtiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAtiva.Location = New System.Drawing.Point(437, 120)
        Me.cmdAtiva.Name = "cmdAtiva"
        Me.cmdAtiva.Size = New System.Drawing.Size(107, 23)
        Me.cmdAtiva.TabIndex = 23
        Me.cmdAtiva.Text = "Ativa"
        Me.cmdAtiva.UseVisualStyleBackColor = False
        '
        'cmdGrafico
        '
        Me.cmdGrafico.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrafico.Enabled = False
        Me.cmdGrafico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrafico.Location = New System.Drawing.Point(437, 94)
        Me.cmdGrafico.Name = "cmdGrafico"
        Me.cmdGrafico.Size = New System.Drawing.Size(107, 23)
        Me.cmdGrafico.TabIndex = 22
        Me.cmdGrafico.Text = "&Gráfico"
        Me.cmdGrafico.UseVisualStyleBackColor = False
        Me.cmdGrafico.Visible = False
        '
        'cmdIncluiVigencia
        '
        Me.cmdIncluiVigencia.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncluiVigencia.Enabled = False
        Me.cmdIncluiVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncluiVigencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncluiVigencia.Location = New System.Drawing.Point(336, 120)
        Me.cmdIncluiVigencia.Name = "cmdIncluiVigencia"
        Me.cmdIncluiVigencia.Size = New System.Drawing.Size(97, 23)
        Me.cmdIncluiVigencia.TabIndex = 6
        Me.cmdIncluiVigencia.Text = "&Inclui Vigência"
        Me.cmdIncluiVigencia.UseVisualStyleBackColor = False
        '
        'cmdNiveis
        '
        Me.cmdNiveis.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNiveis.Enabled = False
        Me.cmdNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNiveis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNiveis.HelpContextID = 402010
        Me.cmdNiveis.Location = New System.Drawing.Point(437, 70)
        Me.cmdNiveis.Name = "cmdNiveis"
        Me.cmdNiveis.Size = New System.Drawing.Size(107, 23)
        Me.cmdNiveis.TabIndex = 7
        Me.cmdNiveis.Text = "&Níveis Salariais "
        Me.cmdNiveis.UseVisualStyleBackColor = False
        '
        'frSindicato
        '
        Me.frSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.frSindicato.Controls.Add(Me.txCodSind)
        Me.frSindicato.Controls.Add(Me.cmdPList)
        Me.frSindicato.Controls.Add(Me.Label6)
        Me.frSindicato.Controls.Add(Me.lblSindicato)
        Me.frSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSindicato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSindicato.Location = New System.Drawing.Point(11, 64)
        Me.frSindicato.Name = "frSindicato"
        Me.frSindicato.Size = New System.Drawing.Size(421, 52)
        Me.frSindicato.TabIndex = 16
        Me.frSindicato.TabStop = False
        Me.frSindicato.Text = "Sindicato"
        '
        'txCodSind
        '
        Me.txCodSind.Enabled = False
        Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSind.Location = New System.Drawing.Point(52, 21)
        Me.txCodSind.Name = "txCodSind"
        Me.txCodSind.Size = New System.Drawing.Size(45, 20)
        Me.txCodSind.TabIndex = 17
        '
        'cmdPList
        '
        Me.cmdPList.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList.DisabledPicture = CType(resources.GetObject("cmdPList.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList.Location = New System.Drawing.Point(100, 20)
        Me.cmdPList.Name = "cmdPList"
        Me.cmdPList.Picture = CType(resources.GetObject("cmdPList.Picture"), System.Drawing.Image)
        Me.cmdPList.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList.TabIndex = 4
        Me.cmdPList.Text = "..."
        Me.cmdPList.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Código"
        '
        'lblSindicato
        '
        Me.lblSindicato.BackColor = System.Drawing.SystemColors.Control
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSindicato.ForeColor = System.Drawing.Color.Blue
        Me.lblSindicato.Location = New System.Drawing.Point(128, 24)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(257, 14)
        Me.lblSindicato.TabIndex = 18
        Me.lblSindicato.Text = "Sindicato"
	'
	'txDenominacao
	'
        Me.txDenominacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenominacao.Location = New System.Drawing.Point(103, 43)
		Me.txDenominacao.Name = "txDenominacao"
        Me.txDenominacao.Size = New System.Drawing.Size(440, 20)
        Me.txDenominacao.TabIndex = 3
	'
	'txCodTabela
	'
        Me.txCodTabela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTabela.Location = New System.Drawing.Point(103, 17)
		Me.txCodTabela.MaxLength = 8
		Me.txCodTabela.Name = "txCodTabela"
        Me.txCodTabela.Size = New System.Drawing.Size(102, 20)
        Me.txCodTabela.TabIndex = 0
	'
	'txeDtVigencia
	'
		Me.txeDtVigencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txeDtVigencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtVigencia.Enabled = False
        Me.txeDtVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDtVigencia.HidePromptOnLeave = True
        Me.txeDtVigencia.Location = New System.Drawing.Point(247, 122)
		Me.txeDtVigencia.Mask = "##/##/####"
		Me.txeDtVigencia.Name = "txeDtVigencia"
		Me.txeDtVigencia.ResetOnPrompt = False
		Me.txeDtVigencia.ResetOnSpace = False
        Me.txeDtVigencia.Size = New System.Drawing.Size(81, 20)
        Me.txeDtVigencia.TabIndex = 5
		Me.txeDtVigencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
	'
	'Label5
	'
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(154, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Data de Vigência"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(26, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Denominação"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Código da Tabela"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(535, 488)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 24
        '
        'tvTabSal
        '
        Me.tvTabSal.Enabled = False
        Me.tvTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTabSal.Indent = 38
        Me.tvTabSal.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
        Me.tvTabSal.Location = New System.Drawing.Point(8, 120)
        Me.tvTabSal.Name = "tvTabSal"
        Me.tvTabSal.ShowRootLines = False
        Me.tvTabSal.Size = New System.Drawing.Size(549, 209)
        Me.tvTabSal.TabIndex = 11
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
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
        Me.Picture1.Size = New System.Drawing.Size(566, 49)
        Me.Picture1.TabIndex = 8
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
        Me.Label3.Size = New System.Drawing.Size(167, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Tabelas Salariais por Níveis"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(22, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(439, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Tabelas Salariais por Classes e Níveis de Salários. São associadas a Grupos de At" & _
            "ividades."
        '
        'pnlParam4
        '
        Me.pnlParam4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlParam4.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.pnlParam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlParam4.ForeColor = System.Drawing.Color.Blue
        Me.pnlParam4.Location = New System.Drawing.Point(8, 488)
        Me.pnlParam4.Name = "pnlParam4"
        Me.pnlParam4.Size = New System.Drawing.Size(201, 17)
        Me.pnlParam4.TabIndex = 25
        '
        'lblTipoStep
        '
        Me.lblTipoStep.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoStep.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoStep.Location = New System.Drawing.Point(9, 125)
        Me.lblTipoStep.Name = "lblTipoStep"
        Me.lblTipoStep.Size = New System.Drawing.Size(140, 16)
        Me.lblTipoStep.TabIndex = 27
        Me.lblTipoStep.Text = "Tipo Step: Variável"
        '
        'f76TabelaSalarial
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(566, 514)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cbGrupos)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.tvTabSal)
        Me.Controls.Add(Me.pnlParam4)
        Me.Controls.Add(Me.PL1)
        Me.HelpContextID = 30103000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76TabelaSalarial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        Me.VB6Frame1.ResumeLayout(False)
        Me.VB6Frame1.PerformLayout()
        Me.frSindicato.ResumeLayout(False)
        Me.frSindicato.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
