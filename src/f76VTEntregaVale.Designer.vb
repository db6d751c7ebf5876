<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76VTEntregaVale
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'Essa chamada é exigida pelo Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPlst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPlst_000, cmdPlst_001, cmdPlst_002, cmdPlst_003})
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_002, optOpc_001, optOpc_000})
		opTpVale = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpVale_001, opTpVale_000})
		opRelat = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opRelat_001, opRelat_000})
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
	Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpVale As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opRelat As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents chkPagNova As VBLibrary.VB6CheckBox
    Public WithEvents chkQbrLot As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
    Public WithEvents txPrestI As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txPrestF As VBLibrary.VB6TextBox
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents txNomeLotacaoF As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_003 As VBLibrary.VB6CommandButton
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents chkTpPessoa As VBLibrary.VB6CheckBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents frOpcao As VBLibrary.VB6Frame
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents frIntervalo As VBLibrary.VB6Frame
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents opTpVale_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpVale_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents opRelat_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRelat_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdImprime As VBLibrary.VB6CommandButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76VTEntregaVale))
        Me.chkPagNova = New VBLibrary.VB6CheckBox
        Me.chkQbrLot = New VBLibrary.VB6CheckBox
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
        Me.txPrestI = New VBLibrary.VB6TextBox
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
        Me.txPrestF = New VBLibrary.VB6TextBox
        Me.Label11 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Frame6 = New VBLibrary.VB6Frame
        Me.cmdPlst_002 = New VBLibrary.VB6CommandButton
        Me.txNomeLotacao = New VBLibrary.VB6TextBox
        Me.txNomeLotacaoF = New VBLibrary.VB6TextBox
        Me.cmdPlst_003 = New VBLibrary.VB6CommandButton
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.cbTpPess = New VBLibrary.VB6ComboBox
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.chkTpPessoa = New VBLibrary.VB6CheckBox
        Me.PL1 = New CRPLst80.PL
        Me.frOpcao = New VBLibrary.VB6Frame
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.frIntervalo = New VBLibrary.VB6Frame
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.opTpVale_001 = New VBLibrary.VB6OptionButton
        Me.opTpVale_000 = New VBLibrary.VB6OptionButton
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.opRelat_001 = New VBLibrary.VB6OptionButton
        Me.opRelat_000 = New VBLibrary.VB6OptionButton
        Me.cmdImprime = New VBLibrary.VB6CommandButton
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frOpcao.SuspendLayout()
        Me.frIntervalo.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkPagNova
        '
        Me.chkPagNova.BackColor = System.Drawing.SystemColors.Control
        Me.chkPagNova.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPagNova.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPagNova.Location = New System.Drawing.Point(140, 436)
        Me.chkPagNova.Name = "chkPagNova"
        Me.chkPagNova.Size = New System.Drawing.Size(112, 17)
        Me.chkPagNova.TabIndex = 42
        Me.chkPagNova.Text = "Página Nova"
        Me.chkPagNova.UseVisualStyleBackColor = False
        '
        'chkQbrLot
        '
        Me.chkQbrLot.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrLot.Location = New System.Drawing.Point(8, 436)
        Me.chkQbrLot.Name = "chkQbrLot"
        Me.chkQbrLot.Size = New System.Drawing.Size(125, 17)
        Me.chkQbrLot.TabIndex = 41
        Me.chkQbrLot.Text = "Quebra por Lotação"
        Me.chkQbrLot.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label13)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(417, 49)
        Me.Picture1.TabIndex = 37
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(186, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Distribuição do Vale Transporte"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(24, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(300, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = " Relatório de apoio à entrega e distribuição do vale transporte."
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cmdPlst_000)
        Me.Frame4.Controls.Add(Me.txPrestI)
        Me.Frame4.Controls.Add(Me.cmdPlst_001)
        Me.Frame4.Controls.Add(Me.txPrestF)
        Me.Frame4.Controls.Add(Me.Label11)
        Me.Frame4.Controls.Add(Me.Label9)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(236, 168)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(173, 73)
        Me.Frame4.TabIndex = 30
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Fornecedores de Serviço"
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(140, 19)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 34
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'txPrestI
        '
        Me.txPrestI.Enabled = False
        Me.txPrestI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPrestI.Location = New System.Drawing.Point(44, 20)
        Me.txPrestI.MaxLength = 17
        Me.txPrestI.Name = "txPrestI"
        Me.txPrestI.Size = New System.Drawing.Size(93, 20)
        Me.txPrestI.TabIndex = 33
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(140, 43)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 32
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'txPrestF
        '
        Me.txPrestF.Enabled = False
        Me.txPrestF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPrestF.Location = New System.Drawing.Point(44, 44)
        Me.txPrestF.MaxLength = 17
        Me.txPrestF.Name = "txPrestF"
        Me.txPrestF.Size = New System.Drawing.Size(93, 20)
        Me.txPrestF.TabIndex = 31
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(7, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Inicial"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 47)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Final"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cmdPlst_002)
        Me.Frame6.Controls.Add(Me.txNomeLotacao)
        Me.Frame6.Controls.Add(Me.txNomeLotacaoF)
        Me.Frame6.Controls.Add(Me.cmdPlst_003)
        Me.Frame6.Controls.Add(Me.Label8)
        Me.Frame6.Controls.Add(Me.Label10)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(8, 168)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(221, 73)
        Me.Frame6.TabIndex = 23
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Lotação"
        '
        'cmdPlst_002
        '
        Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_002.Location = New System.Drawing.Point(188, 19)
        Me.cmdPlst_002.Name = "cmdPlst_002"
        Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"), System.Drawing.Image)
        Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_002.TabIndex = 27
        Me.cmdPlst_002.Text = "..."
        Me.cmdPlst_002.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(44, 20)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(141, 20)
        Me.txNomeLotacao.TabIndex = 26
        '
        'txNomeLotacaoF
        '
        Me.txNomeLotacaoF.Enabled = False
        Me.txNomeLotacaoF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacaoF.Location = New System.Drawing.Point(44, 44)
        Me.txNomeLotacaoF.Name = "txNomeLotacaoF"
        Me.txNomeLotacaoF.Size = New System.Drawing.Size(141, 20)
        Me.txNomeLotacaoF.TabIndex = 25
        '
        'cmdPlst_003
        '
        Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_003.Location = New System.Drawing.Point(188, 43)
        Me.cmdPlst_003.Name = "cmdPlst_003"
        Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"), System.Drawing.Image)
        Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_003.TabIndex = 24
        Me.cmdPlst_003.Text = "..."
        Me.cmdPlst_003.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Inicial"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Final"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cbFilial)
        Me.Frame5.Controls.Add(Me.cbTpPess)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Controls.Add(Me.Label6)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(8, 88)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(401, 73)
        Me.Frame5.TabIndex = 18
        Me.Frame5.TabStop = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(40, 44)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(329, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 20
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(91, 16)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(278, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbTpPess.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(9, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Filial"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(6, 19)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Tipo de Pessoa"
        '
        'chkTpPessoa
        '
        Me.chkTpPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.chkTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTpPessoa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTpPessoa.Location = New System.Drawing.Point(8, 456)
        Me.chkTpPessoa.Name = "chkTpPessoa"
        Me.chkTpPessoa.Size = New System.Drawing.Size(157, 17)
        Me.chkTpPessoa.TabIndex = 17
        Me.chkTpPessoa.Text = "Todos os Tipos de Pessoa"
        Me.chkTpPessoa.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(246, 459)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 43
        '
        'frOpcao
        '
        Me.frOpcao.BackColor = System.Drawing.SystemColors.Control
        Me.frOpcao.Controls.Add(Me.optOpc_002)
        Me.frOpcao.Controls.Add(Me.optOpc_001)
        Me.frOpcao.Controls.Add(Me.optOpc_000)
        Me.frOpcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frOpcao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frOpcao.Location = New System.Drawing.Point(8, 388)
        Me.frOpcao.Name = "frOpcao"
        Me.frOpcao.Size = New System.Drawing.Size(401, 41)
        Me.frOpcao.TabIndex = 13
        Me.frOpcao.TabStop = False
        Me.frOpcao.Text = "Opções de Emissão"
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(238, 19)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(141, 16)
        Me.optOpc_002.TabIndex = 16
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(114, 19)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(118, 16)
        Me.optOpc_001.TabIndex = 15
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "&Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(16, 17)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(87, 17)
        Me.optOpc_000.TabIndex = 14
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "&Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'frIntervalo
        '
        Me.frIntervalo.BackColor = System.Drawing.SystemColors.Control
        Me.frIntervalo.Controls.Add(Me.txeDataFinal)
        Me.frIntervalo.Controls.Add(Me.txeDataInicio)
        Me.frIntervalo.Controls.Add(Me.Label5)
        Me.frIntervalo.Controls.Add(Me.Label1)
        Me.frIntervalo.Controls.Add(Me.Label3)
        Me.frIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frIntervalo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frIntervalo.Location = New System.Drawing.Point(8, 248)
        Me.frIntervalo.Name = "frIntervalo"
        Me.frIntervalo.Size = New System.Drawing.Size(401, 65)
        Me.frIntervalo.TabIndex = 9
        Me.frIntervalo.TabStop = False
        Me.frIntervalo.Text = "Período de Referência"
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(248, 20)
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 1
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataInicio
        '
        Me.txeDataInicio.AllowPromptAsInput = False
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(80, 20)
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 0
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(43, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(321, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "( Em caso de complemento deve corresponder ao período original)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(43, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Início"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(222, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Fim"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opTpVale_001)
        Me.Frame2.Controls.Add(Me.opTpVale_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 320)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(161, 65)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Tipo de Vale"
        '
        'opTpVale_001
        '
        Me.opTpVale_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpVale_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpVale_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpVale_001.Location = New System.Drawing.Point(16, 40)
        Me.opTpVale_001.Name = "opTpVale_001"
        Me.opTpVale_001.Size = New System.Drawing.Size(134, 17)
        Me.opTpVale_001.TabIndex = 8
        Me.opTpVale_001.TabStop = True
        Me.opTpVale_001.Text = "Complementar"
        Me.opTpVale_001.UseVisualStyleBackColor = False
        '
        'opTpVale_000
        '
        Me.opTpVale_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpVale_000.Checked = True
        Me.opTpVale_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpVale_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpVale_000.Location = New System.Drawing.Point(16, 20)
        Me.opTpVale_000.Name = "opTpVale_000"
        Me.opTpVale_000.Size = New System.Drawing.Size(100, 17)
        Me.opTpVale_000.TabIndex = 7
        Me.opTpVale_000.TabStop = True
        Me.opTpVale_000.Text = "Normal"
        Me.opTpVale_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opRelat_001)
        Me.Frame1.Controls.Add(Me.opRelat_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(180, 320)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(229, 65)
        Me.Frame1.TabIndex = 3
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Relatórios"
        '
        'opRelat_001
        '
        Me.opRelat_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_001.Location = New System.Drawing.Point(16, 40)
        Me.opRelat_001.Name = "opRelat_001"
        Me.opRelat_001.Size = New System.Drawing.Size(195, 17)
        Me.opRelat_001.TabIndex = 5
        Me.opRelat_001.TabStop = True
        Me.opRelat_001.Text = "Apoio para Distribuição"
        Me.opRelat_001.UseVisualStyleBackColor = False
        '
        'opRelat_000
        '
        Me.opRelat_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRelat_000.Checked = True
        Me.opRelat_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRelat_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRelat_000.Location = New System.Drawing.Point(16, 20)
        Me.opRelat_000.Name = "opRelat_000"
        Me.opRelat_000.Size = New System.Drawing.Size(208, 17)
        Me.opRelat_000.TabIndex = 4
        Me.opRelat_000.TabStop = True
        Me.opRelat_000.Text = "Entrega de Vale Transporte"
        Me.opRelat_000.UseVisualStyleBackColor = False
        '
        'cmdImprime
        '
        Me.cmdImprime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdImprime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImprime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdImprime.Location = New System.Drawing.Point(336, 450)
        Me.cmdImprime.Name = "cmdImprime"
        Me.cmdImprime.Size = New System.Drawing.Size(73, 23)
        Me.cmdImprime.TabIndex = 2
        Me.cmdImprime.Text = "&Imprime"
        Me.cmdImprime.UseVisualStyleBackColor = False
        Me.cmdImprime.Visible = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(417, 39)
        Me.CRTBAR1.TabIndex = 40
        '
        'f76VTEntregaVale
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(417, 486)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkPagNova)
        Me.Controls.Add(Me.chkQbrLot)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.chkTpPessoa)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.frOpcao)
        Me.Controls.Add(Me.frIntervalo)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdImprime)
        Me.HelpContextID = 30306000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 60)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76VTEntregaVale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Distribuição do Vale Transporte"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frOpcao.ResumeLayout(False)
        Me.frIntervalo.ResumeLayout(False)
        Me.frIntervalo.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
