Partial Class f77HistoricoSalarial
	Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77HistoricoSalarial))
		Me.CRMATR1 = New CRSelMat80.CRMATR
		Me.PL1 = New CRPLst80.PL
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label4 = New VBLibrary.VB6Label
		Me.frEdicaoHG = New VBLibrary.VB6Frame
		Me.txHGVarPercentual = New VBLibrary.VB6TextBox
		Me.txHGCodEmpresa = New VBLibrary.VB6TextBox
		Me.txHGNroFilial = New VBLibrary.VB6TextBox
		Me.txHGNroMatricula = New VBLibrary.VB6TextBox
		Me.txHGNroRegistro = New VBLibrary.VB6TextBox
		Me.txHGCodMotivo = New VBLibrary.VB6TextBox
		Me.txHGDenomGratif = New VBLibrary.VB6TextBox
		Me.txHGValor = New VBLibrary.VB6TextBox
		Me.txHGCodGratif = New VBLibrary.VB6TextBox
		Me.txHGDataVigencia = New VBLibrary.VB6TextBox
		Me.txHGCodTab = New VBLibrary.VB6TextBox
		Me.cmdPlst_007 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_008 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_009 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_010 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_011 = New VBLibrary.VB6CommandButton
		Me.txeHGData = New VBLibrary.VB6MaskEdBox
		Me.Label30 = New VBLibrary.VB6Label
		Me.Label29 = New VBLibrary.VB6Label
		Me.Label28 = New VBLibrary.VB6Label
		Me.Label27 = New VBLibrary.VB6Label
		Me.Label26 = New VBLibrary.VB6Label
		Me.Label25 = New VBLibrary.VB6Label
		Me.Label24 = New VBLibrary.VB6Label
		Me.Label23 = New VBLibrary.VB6Label
		Me.Label22 = New VBLibrary.VB6Label
		Me.Label21 = New VBLibrary.VB6Label
		Me.Label20 = New VBLibrary.VB6Label
		Me.Label19 = New VBLibrary.VB6Label
		Me.lblHGMotivo = New VBLibrary.VB6Label
		Me.SSTab1 = New VBLibrary.VB6SSTab
		Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me.grCot = New VBLibrary.VB6MSFlexGrid
		Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me.grGrat = New VBLibrary.VB6MSFlexGrid
		Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me.grRem = New VBLibrary.VB6MSFlexGrid
		Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me.grGrade = New VBLibrary.VB6MSFlexGrid
		Me.frEdicaoHS = New VBLibrary.VB6Frame
		Me.txeDataAltOriginal = New VBLibrary.VB6MaskEdBox
		Me.lblDataAltOriginal = New VBLibrary.VB6Label
		Me.txDenomCargo = New VBLibrary.VB6TextBox
		Me.cmdPlst_005 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_004 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_003 = New VBLibrary.VB6CommandButton
		Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
		Me.txCodCargo = New VBLibrary.VB6TextBox
		Me.txCodEmpresa = New VBLibrary.VB6TextBox
		Me.txNroFilial = New VBLibrary.VB6TextBox
		Me.txNroMatric = New VBLibrary.VB6TextBox
		Me.txNroRegistro = New VBLibrary.VB6TextBox
		Me.txValor = New VBLibrary.VB6TextBox
		Me.txClasse = New VBLibrary.VB6TextBox
		Me.txNroNivel = New VBLibrary.VB6TextBox
		Me.txCodTabela = New VBLibrary.VB6TextBox
		Me.txMotivoAlter = New VBLibrary.VB6TextBox
		Me.txCodGrupo = New VBLibrary.VB6TextBox
		Me.cmdPlst_002 = New VBLibrary.VB6CommandButton
		Me.txVarPercentual = New VBLibrary.VB6TextBox
		Me.cmdPlst_006 = New VBLibrary.VB6CommandButton
		Me.txeDataVigencia = New VBLibrary.VB6MaskEdBox
		Me.txeData = New VBLibrary.VB6MaskEdBox
		Me.Label13 = New VBLibrary.VB6Label
		Me.lblHSMotivo = New VBLibrary.VB6Label
		Me.Label7 = New VBLibrary.VB6Label
		Me.Label6 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label5 = New VBLibrary.VB6Label
		Me.Label8 = New VBLibrary.VB6Label
		Me.Label9 = New VBLibrary.VB6Label
		Me.Label10 = New VBLibrary.VB6Label
		Me.Label11 = New VBLibrary.VB6Label
		Me.Label14 = New VBLibrary.VB6Label
		Me.Label15 = New VBLibrary.VB6Label
		Me.Label16 = New VBLibrary.VB6Label
		Me.Label17 = New VBLibrary.VB6Label
		Me.Label18 = New VBLibrary.VB6Label
		Me.Shape1 = New VBLibrary.VB6Shape
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.frEdicaoHG.SuspendLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1.SuspendLayout()
		Me.SSTab1_TabPage0.SuspendLayout()
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1_TabPage1.SuspendLayout()
		CType(Me.grGrat, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1_TabPage2.SuspendLayout()
		CType(Me.grRem, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SSTab1_TabPage3.SuspendLayout()
		CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frEdicaoHS.SuspendLayout()
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'CRMATR1
		'
		Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRMATR1.BackStyle = 0
		Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRMATR1.Location = New System.Drawing.Point(8, 92)
		Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
		Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
		Me.CRMATR1.Name = "CRMATR1"
		Me.CRMATR1.ScaleMode = 3
		Me.CRMATR1.Size = New System.Drawing.Size(694, 76)
		Me.CRMATR1.TabIndex = 79
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(908, 120)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 80
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = 1
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(985, 39)
		Me.CRTBAR1.TabIndex = 78
		'
		'Picture1
		'
		Me.Picture1.AutoRedraw = True
		Me.Picture1.AutoSize = True
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = 1
		Me.Picture1.Controls.Add(Me.Label3)
		Me.Picture1.Controls.Add(Me.Label4)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(985, 49)
		Me.Picture1.TabIndex = 30
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = 0
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 4)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(103, 13)
		Me.Label3.TabIndex = 31
		Me.Label3.Text = "Histórico Salarial"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BackStyle = 0
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(24, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(291, 13)
		Me.Label4.TabIndex = 32
		Me.Label4.Text = "Histórico das alterações de Cargos, Salários e Gratificações."
		'
		'frEdicaoHG
		'
		Me.frEdicaoHG.BackColor = System.Drawing.SystemColors.Control
		Me.frEdicaoHG.Controls.Add(Me.txHGVarPercentual)
		Me.frEdicaoHG.Controls.Add(Me.txHGCodEmpresa)
		Me.frEdicaoHG.Controls.Add(Me.txHGNroFilial)
		Me.frEdicaoHG.Controls.Add(Me.txHGNroMatricula)
		Me.frEdicaoHG.Controls.Add(Me.txHGNroRegistro)
		Me.frEdicaoHG.Controls.Add(Me.txHGCodMotivo)
		Me.frEdicaoHG.Controls.Add(Me.txHGDenomGratif)
		Me.frEdicaoHG.Controls.Add(Me.txHGValor)
		Me.frEdicaoHG.Controls.Add(Me.txHGCodGratif)
		Me.frEdicaoHG.Controls.Add(Me.txHGDataVigencia)
		Me.frEdicaoHG.Controls.Add(Me.txHGCodTab)
		Me.frEdicaoHG.Controls.Add(Me.cmdPlst_007)
		Me.frEdicaoHG.Controls.Add(Me.cmdPlst_008)
		Me.frEdicaoHG.Controls.Add(Me.cmdPlst_009)
		Me.frEdicaoHG.Controls.Add(Me.cmdPlst_010)
		Me.frEdicaoHG.Controls.Add(Me.cmdPlst_011)
		Me.frEdicaoHG.Controls.Add(Me.txeHGData)
		Me.frEdicaoHG.Controls.Add(Me.Label30)
		Me.frEdicaoHG.Controls.Add(Me.Label29)
		Me.frEdicaoHG.Controls.Add(Me.Label28)
		Me.frEdicaoHG.Controls.Add(Me.Label27)
		Me.frEdicaoHG.Controls.Add(Me.Label26)
		Me.frEdicaoHG.Controls.Add(Me.Label25)
		Me.frEdicaoHG.Controls.Add(Me.Label24)
		Me.frEdicaoHG.Controls.Add(Me.Label23)
		Me.frEdicaoHG.Controls.Add(Me.Label22)
		Me.frEdicaoHG.Controls.Add(Me.Label21)
		Me.frEdicaoHG.Controls.Add(Me.Label20)
		Me.frEdicaoHG.Controls.Add(Me.Label19)
		Me.frEdicaoHG.Controls.Add(Me.lblHGMotivo)
		Me.frEdicaoHG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEdicaoHG.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEdicaoHG.Location = New System.Drawing.Point(23, 5)
		Me.frEdicaoHG.Name = "frEdicaoHG"
		Me.frEdicaoHG.Size = New System.Drawing.Size(509, 253)
		Me.frEdicaoHG.TabIndex = 57
		Me.frEdicaoHG.TabStop = False
		Me.frEdicaoHG.Text = "<>"
		Me.frEdicaoHG.Visible = False
		'
		'txHGVarPercentual
		'
		Me.txHGVarPercentual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGVarPercentual.Location = New System.Drawing.Point(328, 172)
		Me.txHGVarPercentual.MaxLength = 8
		Me.txHGVarPercentual.Multiline = True
		Me.txHGVarPercentual.Name = "txHGVarPercentual"
		Me.txHGVarPercentual.Size = New System.Drawing.Size(57, 19)
		Me.txHGVarPercentual.TabIndex = 21
		Me.txHGVarPercentual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txHGCodEmpresa
		'
		Me.txHGCodEmpresa.Enabled = False
		Me.txHGCodEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGCodEmpresa.Location = New System.Drawing.Point(140, 196)
		Me.txHGCodEmpresa.Name = "txHGCodEmpresa"
		Me.txHGCodEmpresa.Size = New System.Drawing.Size(81, 20)
		Me.txHGCodEmpresa.TabIndex = 62
		Me.txHGCodEmpresa.TabStop = False
		'
		'txHGNroFilial
		'
		Me.txHGNroFilial.Enabled = False
		Me.txHGNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGNroFilial.Location = New System.Drawing.Point(328, 196)
		Me.txHGNroFilial.Name = "txHGNroFilial"
		Me.txHGNroFilial.Size = New System.Drawing.Size(57, 20)
		Me.txHGNroFilial.TabIndex = 61
		Me.txHGNroFilial.TabStop = False
		'
		'txHGNroMatricula
		'
		Me.txHGNroMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGNroMatricula.Location = New System.Drawing.Point(140, 220)
		Me.txHGNroMatricula.MaxLength = 9
		Me.txHGNroMatricula.Name = "txHGNroMatricula"
		Me.txHGNroMatricula.Size = New System.Drawing.Size(81, 20)
		Me.txHGNroMatricula.TabIndex = 24
		'
		'txHGNroRegistro
		'
		Me.txHGNroRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGNroRegistro.Location = New System.Drawing.Point(328, 220)
		Me.txHGNroRegistro.MaxLength = 9
		Me.txHGNroRegistro.Name = "txHGNroRegistro"
		Me.txHGNroRegistro.Size = New System.Drawing.Size(81, 20)
		Me.txHGNroRegistro.TabIndex = 25
		'
		'txHGCodMotivo
		'
		Me.txHGCodMotivo.Enabled = False
		Me.txHGCodMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGCodMotivo.Location = New System.Drawing.Point(140, 52)
		Me.txHGCodMotivo.Name = "txHGCodMotivo"
		Me.txHGCodMotivo.Size = New System.Drawing.Size(81, 20)
		Me.txHGCodMotivo.TabIndex = 60
		'
		'txHGDenomGratif
		'
		Me.txHGDenomGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGDenomGratif.Location = New System.Drawing.Point(140, 148)
		Me.txHGDenomGratif.Name = "txHGDenomGratif"
		Me.txHGDenomGratif.Size = New System.Drawing.Size(273, 20)
		Me.txHGDenomGratif.TabIndex = 19
		'
		'txHGValor
		'
		Me.txHGValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGValor.Location = New System.Drawing.Point(140, 172)
		Me.txHGValor.MaxLength = 12
		Me.txHGValor.Multiline = True
		Me.txHGValor.Name = "txHGValor"
		Me.txHGValor.Size = New System.Drawing.Size(113, 19)
		Me.txHGValor.TabIndex = 20
		Me.txHGValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txHGCodGratif
		'
		Me.txHGCodGratif.Enabled = False
		Me.txHGCodGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGCodGratif.Location = New System.Drawing.Point(140, 124)
		Me.txHGCodGratif.Name = "txHGCodGratif"
		Me.txHGCodGratif.Size = New System.Drawing.Size(93, 20)
		Me.txHGCodGratif.TabIndex = 59
		'
		'txHGDataVigencia
		'
		Me.txHGDataVigencia.Enabled = False
		Me.txHGDataVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGDataVigencia.Location = New System.Drawing.Point(140, 100)
		Me.txHGDataVigencia.Name = "txHGDataVigencia"
		Me.txHGDataVigencia.Size = New System.Drawing.Size(93, 20)
		Me.txHGDataVigencia.TabIndex = 26
		Me.txHGDataVigencia.TabStop = False
		'
		'txHGCodTab
		'
		Me.txHGCodTab.Enabled = False
		Me.txHGCodTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txHGCodTab.Location = New System.Drawing.Point(140, 76)
		Me.txHGCodTab.Name = "txHGCodTab"
		Me.txHGCodTab.Size = New System.Drawing.Size(93, 20)
		Me.txHGCodTab.TabIndex = 58
		'
		'cmdPlst_007
		'
		Me.cmdPlst_007.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_007.DisabledPicture = CType(resources.GetObject("cmdPlst_007.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_007.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_007.Location = New System.Drawing.Point(236, 75)
		Me.cmdPlst_007.Name = "cmdPlst_007"
		Me.cmdPlst_007.Picture = CType(resources.GetObject("cmdPlst_007.Picture"), System.Drawing.Image)
		Me.cmdPlst_007.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_007.TabIndex = 17
		Me.cmdPlst_007.Text = "..."
		Me.cmdPlst_007.UseVisualStyleBackColor = False
		'
		'cmdPlst_008
		'
		Me.cmdPlst_008.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_008.DisabledPicture = CType(resources.GetObject("cmdPlst_008.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_008.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_008.Location = New System.Drawing.Point(236, 123)
		Me.cmdPlst_008.Name = "cmdPlst_008"
		Me.cmdPlst_008.Picture = CType(resources.GetObject("cmdPlst_008.Picture"), System.Drawing.Image)
		Me.cmdPlst_008.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_008.TabIndex = 18
		Me.cmdPlst_008.Text = "..."
		Me.cmdPlst_008.UseVisualStyleBackColor = False
		'
		'cmdPlst_009
		'
		Me.cmdPlst_009.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_009.DisabledPicture = CType(resources.GetObject("cmdPlst_009.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_009.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_009.Location = New System.Drawing.Point(224, 51)
		Me.cmdPlst_009.Name = "cmdPlst_009"
		Me.cmdPlst_009.Picture = CType(resources.GetObject("cmdPlst_009.Picture"), System.Drawing.Image)
		Me.cmdPlst_009.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_009.TabIndex = 16
		Me.cmdPlst_009.Text = "..."
		Me.cmdPlst_009.UseVisualStyleBackColor = False
		'
		'cmdPlst_010
		'
		Me.cmdPlst_010.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_010.DisabledPicture = CType(resources.GetObject("cmdPlst_010.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_010.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_010.Location = New System.Drawing.Point(224, 195)
		Me.cmdPlst_010.Name = "cmdPlst_010"
		Me.cmdPlst_010.Picture = CType(resources.GetObject("cmdPlst_010.Picture"), System.Drawing.Image)
		Me.cmdPlst_010.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_010.TabIndex = 22
		Me.cmdPlst_010.Text = "..."
		Me.cmdPlst_010.UseVisualStyleBackColor = False
		'
		'cmdPlst_011
		'
		Me.cmdPlst_011.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_011.DisabledPicture = CType(resources.GetObject("cmdPlst_011.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_011.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_011.Location = New System.Drawing.Point(388, 195)
		Me.cmdPlst_011.Name = "cmdPlst_011"
		Me.cmdPlst_011.Picture = CType(resources.GetObject("cmdPlst_011.Picture"), System.Drawing.Image)
		Me.cmdPlst_011.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_011.TabIndex = 23
		Me.cmdPlst_011.Text = "..."
		Me.cmdPlst_011.UseVisualStyleBackColor = False
		'
		'txeHGData
		'
		Me.txeHGData.ClipMode = 1
		Me.txeHGData.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeHGData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeHGData.HidePromptOnLeave = True
		Me.txeHGData.Location = New System.Drawing.Point(140, 28)
		Me.txeHGData.Mask = "##/##/####"
		Me.txeHGData.Name = "txeHGData"
		Me.txeHGData.ResetOnPrompt = False
		Me.txeHGData.ResetOnSpace = False
		Me.txeHGData.Size = New System.Drawing.Size(77, 20)
		Me.txeHGData.TabIndex = 15
		Me.txeHGData.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(262, 175)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(63, 13)
		Me.Label30.TabIndex = 75
		Me.Label30.Text = "Variação(%)"
		'
		'Label29
		'
		Me.Label29.Appearance = 0
		Me.Label29.AutoSize = True
		Me.Label29.BackColor = System.Drawing.SystemColors.Window
		Me.Label29.BackStyle = 0
		Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label29.Location = New System.Drawing.Point(59, 31)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(78, 13)
		Me.Label29.TabIndex = 73
		Me.Label29.Text = "Data Alteração"
		'
		'Label28
		'
		Me.Label28.Appearance = 0
		Me.Label28.AutoSize = True
		Me.Label28.BackColor = System.Drawing.SystemColors.Window
		Me.Label28.BackStyle = 0
		Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label28.Location = New System.Drawing.Point(64, 199)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(73, 13)
		Me.Label28.TabIndex = 72
		Me.Label28.Text = "Cod. Empresa"
		'
		'Label27
		'
		Me.Label27.Appearance = 0
		Me.Label27.AutoSize = True
		Me.Label27.BackColor = System.Drawing.SystemColors.Window
		Me.Label27.BackStyle = 0
		Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label27.Location = New System.Drawing.Point(275, 199)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(50, 13)
		Me.Label27.TabIndex = 71
		Me.Label27.Text = "Nro. Filial"
		'
		'Label26
		'
		Me.Label26.Appearance = 0
		Me.Label26.AutoSize = True
		Me.Label26.BackColor = System.Drawing.SystemColors.Window
		Me.Label26.BackStyle = 0
		Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label26.Location = New System.Drawing.Point(62, 223)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(75, 13)
		Me.Label26.TabIndex = 70
		Me.Label26.Text = "Nro. Matrícula"
		'
		'Label25
		'
		Me.Label25.Appearance = 0
		Me.Label25.AutoSize = True
		Me.Label25.BackColor = System.Drawing.SystemColors.Window
		Me.Label25.BackStyle = 0
		Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label25.Location = New System.Drawing.Point(256, 223)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(69, 13)
		Me.Label25.TabIndex = 69
		Me.Label25.Text = "Nro. Registro"
		'
		'Label24
		'
		Me.Label24.Appearance = 0
		Me.Label24.AutoSize = True
		Me.Label24.BackColor = System.Drawing.SystemColors.Window
		Me.Label24.BackStyle = 0
		Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label24.Location = New System.Drawing.Point(34, 55)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(103, 13)
		Me.Label24.TabIndex = 68
		Me.Label24.Text = "Motivo Alter. Salarial"
		'
		'Label23
		'
		Me.Label23.Appearance = 0
		Me.Label23.AutoSize = True
		Me.Label23.BackColor = System.Drawing.SystemColors.Window
		Me.Label23.BackStyle = 0
		Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label23.Location = New System.Drawing.Point(106, 175)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(31, 13)
		Me.Label23.TabIndex = 67
		Me.Label23.Text = "Valor"
		'
		'Label22
		'
		Me.Label22.Appearance = 0
		Me.Label22.AutoSize = True
		Me.Label22.BackColor = System.Drawing.SystemColors.Window
		Me.Label22.BackStyle = 0
		Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label22.Location = New System.Drawing.Point(64, 151)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(73, 13)
		Me.Label22.TabIndex = 66
		Me.Label22.Text = "Denominação"
		'
		'Label21
		'
		Me.Label21.Appearance = 0
		Me.Label21.AutoSize = True
		Me.Label21.BackColor = System.Drawing.SystemColors.Window
		Me.Label21.BackStyle = 0
		Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label21.Location = New System.Drawing.Point(22, 127)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(115, 13)
		Me.Label21.TabIndex = 65
		Me.Label21.Text = "Código da Gratificação"
		'
		'Label20
		'
		Me.Label20.Appearance = 0
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Window
		Me.Label20.BackStyle = 0
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label20.Location = New System.Drawing.Point(48, 103)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(89, 13)
		Me.Label20.TabIndex = 64
		Me.Label20.Text = "Data de Vigência"
		'
		'Label19
		'
		Me.Label19.Appearance = 0
		Me.Label19.AutoSize = True
		Me.Label19.BackColor = System.Drawing.SystemColors.Window
		Me.Label19.BackStyle = 0
		Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label19.Location = New System.Drawing.Point(17, 79)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(120, 13)
		Me.Label19.TabIndex = 63
		Me.Label19.Text = "Tabela de Gratificações"
		'
		'lblHGMotivo
		'
		Me.lblHGMotivo.AutoSize = True
		Me.lblHGMotivo.BackColor = System.Drawing.SystemColors.Control
		Me.lblHGMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHGMotivo.ForeColor = System.Drawing.Color.Blue
		Me.lblHGMotivo.Location = New System.Drawing.Point(251, 55)
		Me.lblHGMotivo.Name = "lblHGMotivo"
		Me.lblHGMotivo.Size = New System.Drawing.Size(39, 13)
		Me.lblHGMotivo.TabIndex = 74
		Me.lblHGMotivo.Text = "Motivo"
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
		Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
		Me.SSTab1.Location = New System.Drawing.Point(13, 169)
		Me.SSTab1.Multiline = True
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.ShowToolTips = True
		Me.SSTab1.Size = New System.Drawing.Size(960, 297)
		Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
		Me.SSTab1.Tab = 0
		Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
		Me.SSTab1.TabIndex = 27
		Me.SSTab1.TabMaxWidth = 0
		'
		'SSTab1_TabPage0
		'
		Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage0.Controls.Add(Me.grCot)
		Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
		Me.SSTab1_TabPage0.Size = New System.Drawing.Size(952, 269)
		Me.SSTab1_TabPage0.TabIndex = 0
		Me.SSTab1_TabPage0.Text = "Salários"
		'
		'grCot
		'
		Me.grCot.AllowBigSelection = False
		Me.grCot.AllowUserResizing = 1
		Me.grCot.Appearance = 0
		Me.grCot.BackColorBkg = System.Drawing.Color.Empty
		Me.grCot.BackColorFixed = System.Drawing.Color.Empty
		Me.grCot.BackColorSel = System.Drawing.Color.Empty
		Me.grCot.BorderStyle = 0
		Me.grCot.Cols = 13
		Me.grCot.FixedCols = 0
		Me.grCot.FocusRect = 0
		Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
		Me.grCot.ForeColorSel = System.Drawing.Color.Red
		Me.grCot.FormatString = Nothing
		Me.grCot.GridColor = System.Drawing.Color.Empty
		Me.grCot.GridColorFixed = System.Drawing.Color.Empty
		Me.grCot.GridLines = 0
		Me.grCot.GridLinesFixed = 0
		Me.grCot.GridLineWidth = 0
		Me.grCot.HighLight = 2
		Me.grCot.Location = New System.Drawing.Point(8, 8)
		Me.grCot.Name = "grCot"
		Me.grCot.Redraw = False
		Me.grCot.SelectionMode = 1
		Me.grCot.Size = New System.Drawing.Size(937, 253)
		Me.grCot.TabIndex = 29
		Me.grCot.TabStop = False
		'
		'SSTab1_TabPage1
		'
		Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage1.Controls.Add(Me.grGrat)
		Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
		Me.SSTab1_TabPage1.Size = New System.Drawing.Size(952, 269)
		Me.SSTab1_TabPage1.TabIndex = 1
		Me.SSTab1_TabPage1.Text = "Gratificações"
		'
		'grGrat
		'
		Me.grGrat.AllowBigSelection = False
		Me.grGrat.AllowUserResizing = 1
		Me.grGrat.Appearance = 0
		Me.grGrat.BackColorBkg = System.Drawing.Color.Empty
		Me.grGrat.BackColorFixed = System.Drawing.Color.Empty
		Me.grGrat.BackColorSel = System.Drawing.Color.Empty
		Me.grGrat.BorderStyle = 0
		Me.grGrat.Cols = 12
		Me.grGrat.FixedCols = 0
		Me.grGrat.FocusRect = 0
		Me.grGrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grGrat.ForeColorFixed = System.Drawing.Color.Empty
		Me.grGrat.ForeColorSel = System.Drawing.Color.Red
		Me.grGrat.FormatString = Nothing
		Me.grGrat.GridColor = System.Drawing.Color.Empty
		Me.grGrat.GridColorFixed = System.Drawing.Color.Empty
		Me.grGrat.GridLines = 0
		Me.grGrat.GridLinesFixed = 0
		Me.grGrat.GridLineWidth = 0
		Me.grGrat.HighLight = 2
		Me.grGrat.Location = New System.Drawing.Point(8, 8)
		Me.grGrat.Name = "grGrat"
		Me.grGrat.Redraw = False
		Me.grGrat.SelectionMode = 1
		Me.grGrat.Size = New System.Drawing.Size(917, 253)
		Me.grGrat.TabIndex = 28
		Me.grGrat.TabStop = False
		'
		'SSTab1_TabPage2
		'
		Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage2.Controls.Add(Me.grRem)
		Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
		Me.SSTab1_TabPage2.Size = New System.Drawing.Size(952, 269)
		Me.SSTab1_TabPage2.TabIndex = 2
		Me.SSTab1_TabPage2.Text = "Remuneração Complementar"
		'
		'grRem
		'
		Me.grRem.AllowBigSelection = False
		Me.grRem.AllowUserResizing = 1
		Me.grRem.Appearance = 0
		Me.grRem.BackColorBkg = System.Drawing.Color.Empty
		Me.grRem.BackColorFixed = System.Drawing.Color.Empty
		Me.grRem.BackColorSel = System.Drawing.Color.Empty
		Me.grRem.BorderStyle = 0
		Me.grRem.Cols = 12
		Me.grRem.FixedCols = 0
		Me.grRem.FocusRect = 0
		Me.grRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grRem.ForeColorFixed = System.Drawing.Color.Empty
		Me.grRem.ForeColorSel = System.Drawing.Color.Red
		Me.grRem.FormatString = Nothing
		Me.grRem.GridColor = System.Drawing.Color.Empty
		Me.grRem.GridColorFixed = System.Drawing.Color.Empty
		Me.grRem.GridLines = 0
		Me.grRem.GridLinesFixed = 0
		Me.grRem.GridLineWidth = 0
		Me.grRem.HighLight = 2
		Me.grRem.Location = New System.Drawing.Point(8, 8)
		Me.grRem.Name = "grRem"
		Me.grRem.Redraw = False
		Me.grRem.SelectionMode = 1
		Me.grRem.Size = New System.Drawing.Size(382, 253)
		Me.grRem.TabIndex = 76
		Me.grRem.TabStop = False
		'
		'SSTab1_TabPage3
		'
		Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me.SSTab1_TabPage3.Controls.Add(Me.grGrade)
		Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
		Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
		Me.SSTab1_TabPage3.Size = New System.Drawing.Size(952, 269)
		Me.SSTab1_TabPage3.TabIndex = 3
		Me.SSTab1_TabPage3.Text = "Grade"
		'
		'grGrade
		'
		Me.grGrade.AllowBigSelection = False
		Me.grGrade.AllowUserResizing = 1
		Me.grGrade.Appearance = 0
		Me.grGrade.BackColorBkg = System.Drawing.Color.Empty
		Me.grGrade.BackColorFixed = System.Drawing.Color.Empty
		Me.grGrade.BackColorSel = System.Drawing.Color.Empty
		Me.grGrade.BorderStyle = 0
		Me.grGrade.Cols = 12
		Me.grGrade.FixedCols = 0
		Me.grGrade.FocusRect = 0
		Me.grGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grGrade.ForeColorFixed = System.Drawing.Color.Empty
		Me.grGrade.ForeColorSel = System.Drawing.Color.Red
		Me.grGrade.FormatString = Nothing
		Me.grGrade.GridColor = System.Drawing.Color.Empty
		Me.grGrade.GridColorFixed = System.Drawing.Color.Empty
		Me.grGrade.GridLines = 0
		Me.grGrade.GridLinesFixed = 0
		Me.grGrade.GridLineWidth = 0
		Me.grGrade.HighLight = 2
		Me.grGrade.Location = New System.Drawing.Point(8, 8)
		Me.grGrade.Name = "grGrade"
		Me.grGrade.Redraw = False
		Me.grGrade.SelectionMode = 1
		Me.grGrade.Size = New System.Drawing.Size(208, 253)
		Me.grGrade.TabIndex = 77
		Me.grGrade.TabStop = False
		'
		'frEdicaoHS
		'
		Me.frEdicaoHS.BackColor = System.Drawing.SystemColors.Control
		Me.frEdicaoHS.Controls.Add(Me.txeDataAltOriginal)
		Me.frEdicaoHS.Controls.Add(Me.lblDataAltOriginal)
		Me.frEdicaoHS.Controls.Add(Me.txDenomCargo)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_005)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_004)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_000)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_003)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_001)
		Me.frEdicaoHS.Controls.Add(Me.txCodCargo)
		Me.frEdicaoHS.Controls.Add(Me.txCodEmpresa)
		Me.frEdicaoHS.Controls.Add(Me.txNroFilial)
		Me.frEdicaoHS.Controls.Add(Me.txNroMatric)
		Me.frEdicaoHS.Controls.Add(Me.txNroRegistro)
		Me.frEdicaoHS.Controls.Add(Me.txValor)
		Me.frEdicaoHS.Controls.Add(Me.txClasse)
		Me.frEdicaoHS.Controls.Add(Me.txNroNivel)
		Me.frEdicaoHS.Controls.Add(Me.txCodTabela)
		Me.frEdicaoHS.Controls.Add(Me.txMotivoAlter)
		Me.frEdicaoHS.Controls.Add(Me.txCodGrupo)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_002)
		Me.frEdicaoHS.Controls.Add(Me.txVarPercentual)
		Me.frEdicaoHS.Controls.Add(Me.cmdPlst_006)
		Me.frEdicaoHS.Controls.Add(Me.txeDataVigencia)
		Me.frEdicaoHS.Controls.Add(Me.txeData)
		Me.frEdicaoHS.Controls.Add(Me.Label13)
		Me.frEdicaoHS.Controls.Add(Me.lblHSMotivo)
		Me.frEdicaoHS.Controls.Add(Me.Label7)
		Me.frEdicaoHS.Controls.Add(Me.Label6)
		Me.frEdicaoHS.Controls.Add(Me.Label1)
		Me.frEdicaoHS.Controls.Add(Me.Label2)
		Me.frEdicaoHS.Controls.Add(Me.Label5)
		Me.frEdicaoHS.Controls.Add(Me.Label8)
		Me.frEdicaoHS.Controls.Add(Me.Label9)
		Me.frEdicaoHS.Controls.Add(Me.Label10)
		Me.frEdicaoHS.Controls.Add(Me.Label11)
		Me.frEdicaoHS.Controls.Add(Me.Label14)
		Me.frEdicaoHS.Controls.Add(Me.Label15)
		Me.frEdicaoHS.Controls.Add(Me.Label16)
		Me.frEdicaoHS.Controls.Add(Me.Label17)
		Me.frEdicaoHS.Controls.Add(Me.Label18)
		Me.frEdicaoHS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEdicaoHS.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEdicaoHS.Location = New System.Drawing.Point(40, 198)
		Me.frEdicaoHS.Name = "frEdicaoHS"
		Me.frEdicaoHS.Size = New System.Drawing.Size(501, 269)
		Me.frEdicaoHS.TabIndex = 33
		Me.frEdicaoHS.TabStop = False
		Me.frEdicaoHS.Text = "<>"
		Me.frEdicaoHS.Visible = False
		'
		'txeDataAltOriginal
		'
		Me.txeDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataAltOriginal.HidePromptOnLeave = True
		Me.txeDataAltOriginal.Location = New System.Drawing.Point(400, 21)
		Me.txeDataAltOriginal.Mask = "##/##/####"
		Me.txeDataAltOriginal.Name = "txeDataAltOriginal"
		Me.txeDataAltOriginal.ResetOnPrompt = False
		Me.txeDataAltOriginal.ResetOnSpace = False
		Me.txeDataAltOriginal.Size = New System.Drawing.Size(85, 20)
		Me.txeDataAltOriginal.TabIndex = 82
		Me.txeDataAltOriginal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.ToolTip1.SetToolTip(Me.txeDataAltOriginal, "Data de concessão de fato do reajuste.")
		'
		'lblDataAltOriginal
		'
		Me.lblDataAltOriginal.AutoSize = True
		Me.lblDataAltOriginal.BackColor = System.Drawing.SystemColors.Control
		Me.lblDataAltOriginal.BackStyle = 0
		Me.lblDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDataAltOriginal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDataAltOriginal.Location = New System.Drawing.Point(328, 24)
		Me.lblDataAltOriginal.Name = "lblDataAltOriginal"
		Me.lblDataAltOriginal.Size = New System.Drawing.Size(68, 13)
		Me.lblDataAltOriginal.TabIndex = 83
		Me.lblDataAltOriginal.Text = "Data Original"
		'
		'txDenomCargo
		'
		Me.txDenomCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenomCargo.Location = New System.Drawing.Point(108, 104)
		Me.txDenomCargo.Name = "txDenomCargo"
		Me.txDenomCargo.Size = New System.Drawing.Size(377, 20)
		Me.txDenomCargo.TabIndex = 5
		'
		'cmdPlst_005
		'
		Me.cmdPlst_005.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_005.DisabledPicture = CType(resources.GetObject("cmdPlst_005.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_005.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_005.Location = New System.Drawing.Point(372, 211)
		Me.cmdPlst_005.Name = "cmdPlst_005"
		Me.cmdPlst_005.Picture = CType(resources.GetObject("cmdPlst_005.Picture"), System.Drawing.Image)
		Me.cmdPlst_005.Size = New System.Drawing.Size(24, 21)
		Me.cmdPlst_005.TabIndex = 12
		Me.cmdPlst_005.Text = "..."
		Me.cmdPlst_005.UseVisualStyleBackColor = False
		'
		'cmdPlst_004
		'
		Me.cmdPlst_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_004.DisabledPicture = CType(resources.GetObject("cmdPlst_004.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_004.Location = New System.Drawing.Point(184, 211)
		Me.cmdPlst_004.Name = "cmdPlst_004"
		Me.cmdPlst_004.Picture = CType(resources.GetObject("cmdPlst_004.Picture"), System.Drawing.Image)
		Me.cmdPlst_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_004.TabIndex = 11
		Me.cmdPlst_004.Text = "..."
		Me.cmdPlst_004.UseVisualStyleBackColor = False
		'
		'cmdPlst_000
		'
		Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_000.DisabledPicture = CType(resources.GetObject("cmdPlst_000.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_000.Location = New System.Drawing.Point(184, 48)
		Me.cmdPlst_000.Name = "cmdPlst_000"
		Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
		Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_000.TabIndex = 1
		Me.cmdPlst_000.Text = "..."
		Me.cmdPlst_000.UseVisualStyleBackColor = False
		'
		'cmdPlst_003
		'
		Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_003.DisabledPicture = CType(resources.GetObject("cmdPlst_003.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_003.Enabled = False
		Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_003.Location = New System.Drawing.Point(180, 171)
		Me.cmdPlst_003.Name = "cmdPlst_003"
		Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"), System.Drawing.Image)
		Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_003.TabIndex = 8
		Me.cmdPlst_003.Text = "..."
		Me.cmdPlst_003.UseVisualStyleBackColor = False
		'
		'cmdPlst_001
		'
		Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_001.DisabledPicture = CType(resources.GetObject("cmdPlst_001.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_001.Location = New System.Drawing.Point(184, 75)
		Me.cmdPlst_001.Name = "cmdPlst_001"
		Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
		Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_001.TabIndex = 2
		Me.cmdPlst_001.Text = "..."
		Me.cmdPlst_001.UseVisualStyleBackColor = False
		'
		'txCodCargo
		'
		Me.txCodCargo.Enabled = False
		Me.txCodCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodCargo.Location = New System.Drawing.Point(108, 76)
		Me.txCodCargo.MaxLength = 8
		Me.txCodCargo.Name = "txCodCargo"
		Me.txCodCargo.Size = New System.Drawing.Size(73, 20)
		Me.txCodCargo.TabIndex = 40
		Me.txCodCargo.TabStop = False
		'
		'txCodEmpresa
		'
		Me.txCodEmpresa.Enabled = False
		Me.txCodEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodEmpresa.Location = New System.Drawing.Point(108, 212)
		Me.txCodEmpresa.Name = "txCodEmpresa"
		Me.txCodEmpresa.Size = New System.Drawing.Size(73, 20)
		Me.txCodEmpresa.TabIndex = 39
		Me.txCodEmpresa.TabStop = False
		'
		'txNroFilial
		'
		Me.txNroFilial.Enabled = False
		Me.txNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroFilial.Location = New System.Drawing.Point(316, 212)
		Me.txNroFilial.Multiline = True
		Me.txNroFilial.Name = "txNroFilial"
		Me.txNroFilial.Size = New System.Drawing.Size(53, 19)
		Me.txNroFilial.TabIndex = 38
		Me.txNroFilial.TabStop = False
		Me.txNroFilial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txNroMatric
		'
		Me.txNroMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroMatric.Location = New System.Drawing.Point(108, 240)
		Me.txNroMatric.MaxLength = 9
		Me.txNroMatric.Multiline = True
		Me.txNroMatric.Name = "txNroMatric"
		Me.txNroMatric.Size = New System.Drawing.Size(73, 19)
		Me.txNroMatric.TabIndex = 13
		Me.txNroMatric.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txNroRegistro
		'
		Me.txNroRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroRegistro.Location = New System.Drawing.Point(316, 240)
		Me.txNroRegistro.MaxLength = 9
		Me.txNroRegistro.Multiline = True
		Me.txNroRegistro.Name = "txNroRegistro"
		Me.txNroRegistro.Size = New System.Drawing.Size(77, 19)
		Me.txNroRegistro.TabIndex = 14
		Me.txNroRegistro.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txValor
		'
		Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txValor.Location = New System.Drawing.Point(256, 76)
		Me.txValor.MaxLength = 12
		Me.txValor.Multiline = True
		Me.txValor.Name = "txValor"
		Me.txValor.Size = New System.Drawing.Size(97, 19)
		Me.txValor.TabIndex = 3
		Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txClasse
		'
		Me.txClasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txClasse.Location = New System.Drawing.Point(260, 144)
		Me.txClasse.MaxLength = 8
		Me.txClasse.Name = "txClasse"
		Me.txClasse.Size = New System.Drawing.Size(81, 20)
		Me.txClasse.TabIndex = 37
		'
		'txNroNivel
		'
		Me.txNroNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroNivel.Location = New System.Drawing.Point(428, 172)
		Me.txNroNivel.MaxLength = 5
		Me.txNroNivel.Multiline = True
		Me.txNroNivel.Name = "txNroNivel"
		Me.txNroNivel.Size = New System.Drawing.Size(37, 19)
		Me.txNroNivel.TabIndex = 10
		Me.txNroNivel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txCodTabela
		'
		Me.txCodTabela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodTabela.Location = New System.Drawing.Point(108, 172)
		Me.txCodTabela.MaxLength = 8
		Me.txCodTabela.Name = "txCodTabela"
		Me.txCodTabela.Size = New System.Drawing.Size(69, 20)
		Me.txCodTabela.TabIndex = 36
		'
		'txMotivoAlter
		'
		Me.txMotivoAlter.Enabled = False
		Me.txMotivoAlter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txMotivoAlter.Location = New System.Drawing.Point(108, 48)
		Me.txMotivoAlter.Name = "txMotivoAlter"
		Me.txMotivoAlter.Size = New System.Drawing.Size(73, 20)
		Me.txMotivoAlter.TabIndex = 35
		'
		'txCodGrupo
		'
		Me.txCodGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodGrupo.Location = New System.Drawing.Point(108, 144)
		Me.txCodGrupo.MaxLength = 8
		Me.txCodGrupo.Name = "txCodGrupo"
		Me.txCodGrupo.Size = New System.Drawing.Size(69, 20)
		Me.txCodGrupo.TabIndex = 34
		'
		'cmdPlst_002
		'
		Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_002.DisabledPicture = CType(resources.GetObject("cmdPlst_002.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_002.Location = New System.Drawing.Point(180, 143)
		Me.cmdPlst_002.Name = "cmdPlst_002"
		Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"), System.Drawing.Image)
		Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_002.TabIndex = 6
		Me.cmdPlst_002.Text = "..."
		Me.cmdPlst_002.UseVisualStyleBackColor = False
		'
		'txVarPercentual
		'
		Me.txVarPercentual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txVarPercentual.Location = New System.Drawing.Point(428, 76)
		Me.txVarPercentual.MaxLength = 8
		Me.txVarPercentual.Multiline = True
		Me.txVarPercentual.Name = "txVarPercentual"
		Me.txVarPercentual.Size = New System.Drawing.Size(57, 19)
		Me.txVarPercentual.TabIndex = 4
		Me.txVarPercentual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdPlst_006
		'
		Me.cmdPlst_006.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_006.DisabledPicture = CType(resources.GetObject("cmdPlst_006.DisabledPicture"), System.Drawing.Image)
		Me.cmdPlst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_006.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_006.Location = New System.Drawing.Point(344, 143)
		Me.cmdPlst_006.Name = "cmdPlst_006"
		Me.cmdPlst_006.Picture = CType(resources.GetObject("cmdPlst_006.Picture"), System.Drawing.Image)
		Me.cmdPlst_006.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_006.TabIndex = 7
		Me.cmdPlst_006.Text = "..."
		Me.cmdPlst_006.UseVisualStyleBackColor = False
		'
		'txeDataVigencia
		'
		Me.txeDataVigencia.ClipMode = 1
		Me.txeDataVigencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataVigencia.HidePromptOnLeave = True
		Me.txeDataVigencia.Location = New System.Drawing.Point(260, 172)
		Me.txeDataVigencia.Mask = "##/##/####"
		Me.txeDataVigencia.Name = "txeDataVigencia"
		Me.txeDataVigencia.ResetOnPrompt = False
		Me.txeDataVigencia.ResetOnSpace = False
		Me.txeDataVigencia.Size = New System.Drawing.Size(81, 20)
		Me.txeDataVigencia.TabIndex = 9
		Me.txeDataVigencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'txeData
		'
		Me.txeData.ClipMode = 1
		Me.txeData.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeData.HidePromptOnLeave = True
		Me.txeData.Location = New System.Drawing.Point(108, 20)
		Me.txeData.Mask = "##/##/####"
		Me.txeData.Name = "txeData"
		Me.txeData.ResetOnPrompt = False
		Me.txeData.ResetOnSpace = False
		Me.txeData.Size = New System.Drawing.Size(77, 20)
		Me.txeData.TabIndex = 0
		Me.txeData.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(23, 107)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(81, 13)
		Me.Label13.TabIndex = 56
		Me.Label13.Text = "Nome do Cargo"
		'
		'lblHSMotivo
		'
		Me.lblHSMotivo.BackColor = System.Drawing.SystemColors.Control
		Me.lblHSMotivo.BackStyle = 0
		Me.lblHSMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblHSMotivo.ForeColor = System.Drawing.Color.Blue
		Me.lblHSMotivo.Location = New System.Drawing.Point(211, 51)
		Me.lblHSMotivo.Name = "lblHSMotivo"
		Me.lblHSMotivo.Size = New System.Drawing.Size(281, 14)
		Me.lblHSMotivo.TabIndex = 55
		Me.lblHSMotivo.Text = "lblHSMotivo"
		'
		'Label7
		'
		Me.Label7.Appearance = 0
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Window
		Me.Label7.BackStyle = 0
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(26, 23)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(78, 13)
		Me.Label7.TabIndex = 54
		Me.Label7.Text = "Data Alteração"
		'
		'Label6
		'
		Me.Label6.Appearance = 0
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Window
		Me.Label6.BackStyle = 0
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(44, 79)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(60, 13)
		Me.Label6.TabIndex = 53
		Me.Label6.Text = "Cód. Cargo"
		'
		'Label1
		'
		Me.Label1.Appearance = 0
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Window
		Me.Label1.BackStyle = 0
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label1.Location = New System.Drawing.Point(30, 215)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(73, 13)
		Me.Label1.TabIndex = 52
		Me.Label1.Text = "Cod. Empresa"
		'
		'Label2
		'
		Me.Label2.Appearance = 0
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Window
		Me.Label2.BackStyle = 0
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label2.Location = New System.Drawing.Point(262, 215)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(50, 13)
		Me.Label2.TabIndex = 51
		Me.Label2.Text = "Nro. Filial"
		'
		'Label5
		'
		Me.Label5.Appearance = 0
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Window
		Me.Label5.BackStyle = 0
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label5.Location = New System.Drawing.Point(243, 243)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(69, 13)
		Me.Label5.TabIndex = 50
		Me.Label5.Text = "Nro. Registro"
		'
		'Label8
		'
		Me.Label8.Appearance = 0
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Window
		Me.Label8.BackStyle = 0
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label8.Location = New System.Drawing.Point(213, 79)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(39, 13)
		Me.Label8.TabIndex = 49
		Me.Label8.Text = "Salário"
		'
		'Label9
		'
		Me.Label9.Appearance = 0
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Window
		Me.Label9.BackStyle = 0
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label9.Location = New System.Drawing.Point(218, 147)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(38, 13)
		Me.Label9.TabIndex = 48
		Me.Label9.Text = "Classe"
		'
		'Label10
		'
		Me.Label10.Appearance = 0
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Window
		Me.Label10.BackStyle = 0
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label10.Location = New System.Drawing.Point(368, 175)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(56, 13)
		Me.Label10.TabIndex = 47
		Me.Label10.Text = "Nro. Nível"
		'
		'Label11
		'
		Me.Label11.Appearance = 0
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Window
		Me.Label11.BackStyle = 0
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label11.Location = New System.Drawing.Point(39, 175)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(65, 13)
		Me.Label11.TabIndex = 46
		Me.Label11.Text = "Cód. Tabela"
		'
		'Label14
		'
		Me.Label14.Appearance = 0
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.SystemColors.Window
		Me.Label14.BackStyle = 0
		Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label14.Location = New System.Drawing.Point(1, 51)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(103, 13)
		Me.Label14.TabIndex = 45
		Me.Label14.Text = "Motivo Alter. Salarial"
		'
		'Label15
		'
		Me.Label15.Appearance = 0
		Me.Label15.AutoSize = True
		Me.Label15.BackColor = System.Drawing.SystemColors.Window
		Me.Label15.BackStyle = 0
		Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label15.Location = New System.Drawing.Point(29, 243)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(75, 13)
		Me.Label15.TabIndex = 44
		Me.Label15.Text = "Nro. Matrícula"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(68, 147)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(36, 13)
		Me.Label16.TabIndex = 43
		Me.Label16.Text = "Grupo"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(208, 175)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(48, 13)
		Me.Label17.TabIndex = 42
		Me.Label17.Text = "Vigência"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(361, 79)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(63, 13)
		Me.Label18.TabIndex = 41
		Me.Label18.Text = "Variação(%)"
		'
		'Shape1
		'
		Me.Shape1.Container = Me.frEdicaoHS
		Me.Shape1.Height = 975.0!
		Me.Shape1.Left = 300.0!
		Me.Shape1.Name = "Shape1"
		Me.Shape1.Name6 = "Shape1"
		Me.Shape1.ParentForm = Me
		Me.Shape1.Top = 1980.0!
		Me.Shape1.Width = 7035.0!
		'
		'f77HistoricoSalarial
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = 1
		Me.ClientSize = New System.Drawing.Size(985, 470)
		Me.Controls.Add(Me.frEdicaoHS)
		Me.Controls.Add(Me.frEdicaoHG)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.CRMATR1)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.SSTab1)
		Me.HelpContextID = 30205000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(155, 220)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f77HistoricoSalarial"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "4332000"
		Me.Text = "Salários"
		CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.frEdicaoHG.ResumeLayout(False)
		Me.frEdicaoHG.PerformLayout()
		CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1.ResumeLayout(False)
		Me.SSTab1_TabPage0.ResumeLayout(False)
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1_TabPage1.ResumeLayout(False)
		CType(Me.grGrat, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1_TabPage2.ResumeLayout(False)
		CType(Me.grRem, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SSTab1_TabPage3.ResumeLayout(False)
		CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frEdicaoHS.ResumeLayout(False)
		Me.frEdicaoHS.PerformLayout()
		CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
