Partial Friend Class f77HistoricoSalarialNew
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77HistoricoSalarialNew))
        Me.frEdicaoHS = New VBLibrary.VB6Frame
        Me.txeDataAltOriginal = New VBLibrary.VB6MaskEdBox
        Me.lblDataAltOriginal = New VBLibrary.VB6Label
        Me.txNumeroDocumento = New VBLibrary.VB6TextBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txtObservacaoDoc = New VBLibrary.VB6TextBox
        Me.cmdPLst_012 = New VBLibrary.VB6CommandButton
        Me.txTipoDocumento = New VBLibrary.VB6TextBox
        Me.Label38 = New VBLibrary.VB6Label
        Me.Label37 = New VBLibrary.VB6Label
        Me.lblTipoDocumento = New VBLibrary.VB6Label
        Me.txDenomCargo = New VBLibrary.VB6TextBox
        Me.cmdPLst_005 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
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
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton
        Me.txVarPercentual = New VBLibrary.VB6TextBox
        Me.cmdPLst_006 = New VBLibrary.VB6CommandButton
        Me.txeDataVigencia = New VBLibrary.VB6MaskEdBox
        Me.txeData = New VBLibrary.VB6MaskEdBox
        Me.txeDataDocumento = New VBLibrary.VB6MaskEdBox
        Me.Label40 = New VBLibrary.VB6Label
        Me.Label39 = New VBLibrary.VB6Label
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
        Me.CRMATR1 = New CRSelMat80.CRMATR
        Me.PL1 = New CRPLst80.PL
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.frEdicaoHG = New VBLibrary.VB6Frame
        Me.SSTab2 = New VBLibrary.VB6SSTab
        Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage
        Me.cmdPLst_011 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_010 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_009 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_008 = New VBLibrary.VB6CommandButton
        Me.cmdPLst_007 = New VBLibrary.VB6CommandButton
        Me.txHGCodTab = New VBLibrary.VB6TextBox
        Me.txHGDataVigencia = New VBLibrary.VB6TextBox
        Me.txHGCodGratif = New VBLibrary.VB6TextBox
        Me.txHGValor = New VBLibrary.VB6TextBox
        Me.txHGDenomGratif = New VBLibrary.VB6TextBox
        Me.txHGCodMotivo = New VBLibrary.VB6TextBox
        Me.txHGNroRegistro = New VBLibrary.VB6TextBox
        Me.txHGNroMatricula = New VBLibrary.VB6TextBox
        Me.txHGNroFilial = New VBLibrary.VB6TextBox
        Me.txHGCodEmpresa = New VBLibrary.VB6TextBox
        Me.txHGVarPercentual = New VBLibrary.VB6TextBox
        Me.txeHGData = New VBLibrary.VB6MaskEdBox
        Me.lblHGMotivo = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.Label20 = New VBLibrary.VB6Label
        Me.Label21 = New VBLibrary.VB6Label
        Me.Label22 = New VBLibrary.VB6Label
        Me.Label23 = New VBLibrary.VB6Label
        Me.Label24 = New VBLibrary.VB6Label
        Me.Label25 = New VBLibrary.VB6Label
        Me.Label26 = New VBLibrary.VB6Label
        Me.Label27 = New VBLibrary.VB6Label
        Me.Label28 = New VBLibrary.VB6Label
        Me.Label29 = New VBLibrary.VB6Label
        Me.Label30 = New VBLibrary.VB6Label
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage
        Me.txAtoDispensa = New VBLibrary.VB6TextBox
        Me.mskDtFimConf = New VBLibrary.VB6MaskEdBox
        Me.txAtoDesignacao = New VBLibrary.VB6TextBox
        Me.mskDtInicioConf = New VBLibrary.VB6MaskEdBox
        Me.Label33 = New VBLibrary.VB6Label
        Me.Label32 = New VBLibrary.VB6Label
        Me.Label31 = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.txAtoIncorporacao = New VBLibrary.VB6TextBox
        Me.txValorIncFuncConf = New VBLibrary.VB6TextBox
        Me.opConfIncorporada_001 = New VBLibrary.VB6OptionButton
        Me.opConfIncorporada_000 = New VBLibrary.VB6OptionButton
        Me.mskDtIncConf = New VBLibrary.VB6MaskEdBox
        Me.Label36 = New VBLibrary.VB6Label
        Me.Label35 = New VBLibrary.VB6Label
        Me.Label34 = New VBLibrary.VB6Label
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.grGrat = New VBLibrary.VB6MSFlexGrid
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.grRem = New VBLibrary.VB6MSFlexGrid
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.grGrade = New VBLibrary.VB6MSFlexGrid
        Me.frEdicaoHS.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.frEdicaoHG.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage0.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.SSTab2_TabPage2.SuspendLayout()
        Me.Frame2.SuspendLayout()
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
        Me.SuspendLayout()
        '
        'frEdicaoHS
        '
        Me.frEdicaoHS.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicaoHS.Controls.Add(Me.txeDataAltOriginal)
        Me.frEdicaoHS.Controls.Add(Me.lblDataAltOriginal)
        Me.frEdicaoHS.Controls.Add(Me.txNumeroDocumento)
        Me.frEdicaoHS.Controls.Add(Me.Frame1)
        Me.frEdicaoHS.Controls.Add(Me.txDenomCargo)
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_005)
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_004)
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_000)
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_003)
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_001)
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
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_002)
        Me.frEdicaoHS.Controls.Add(Me.txVarPercentual)
        Me.frEdicaoHS.Controls.Add(Me.cmdPLst_006)
        Me.frEdicaoHS.Controls.Add(Me.txeDataVigencia)
        Me.frEdicaoHS.Controls.Add(Me.txeData)
        Me.frEdicaoHS.Controls.Add(Me.txeDataDocumento)
        Me.frEdicaoHS.Controls.Add(Me.Label40)
        Me.frEdicaoHS.Controls.Add(Me.Label39)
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
        Me.frEdicaoHS.Location = New System.Drawing.Point(24, 472)
        Me.frEdicaoHS.Name = "frEdicaoHS"
        Me.frEdicaoHS.Size = New System.Drawing.Size(1051, 285)
        Me.frEdicaoHS.TabIndex = 21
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
        Me.txeDataAltOriginal.TabIndex = 111
        Me.txeDataAltOriginal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDataAltOriginal, "Data de concessão de fato do reajuste.")
        '
        'lblDataAltOriginal
        '
        Me.lblDataAltOriginal.AutoSize = True
        Me.lblDataAltOriginal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataAltOriginal.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAltOriginal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataAltOriginal.Location = New System.Drawing.Point(328, 24)
        Me.lblDataAltOriginal.Name = "lblDataAltOriginal"
        Me.lblDataAltOriginal.Size = New System.Drawing.Size(68, 13)
        Me.lblDataAltOriginal.TabIndex = 112
        Me.lblDataAltOriginal.Text = "Data Original"
        '
        'txNumeroDocumento
        '
        Me.txNumeroDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNumeroDocumento.Location = New System.Drawing.Point(626, 32)
        Me.txNumeroDocumento.MaxLength = 40
        Me.txNumeroDocumento.Name = "txNumeroDocumento"
        Me.txNumeroDocumento.Size = New System.Drawing.Size(221, 20)
        Me.txNumeroDocumento.TabIndex = 105
        Me.txNumeroDocumento.TabStop = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtObservacaoDoc)
        Me.Frame1.Controls.Add(Me.cmdPLst_012)
        Me.Frame1.Controls.Add(Me.txTipoDocumento)
        Me.Frame1.Controls.Add(Me.Label38)
        Me.Frame1.Controls.Add(Me.Label37)
        Me.Frame1.Controls.Add(Me.lblTipoDocumento)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(506, 60)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(537, 189)
        Me.Frame1.TabIndex = 98
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Detalhamento da Alteração de Salário"
        '
        'txtObservacaoDoc
        '
        Me.txtObservacaoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacaoDoc.Location = New System.Drawing.Point(8, 80)
        Me.txtObservacaoDoc.MaxLength = 250
        Me.txtObservacaoDoc.Multiline = True
        Me.txtObservacaoDoc.Name = "txtObservacaoDoc"
        Me.txtObservacaoDoc.Size = New System.Drawing.Size(521, 97)
        Me.txtObservacaoDoc.TabIndex = 101
        '
        'cmdPLst_012
        '
        Me.cmdPLst_012.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_012.DisabledPicture = CType(resources.GetObject("cmdPLst_012.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_012.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_012.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_012.Location = New System.Drawing.Point(48, 39)
        Me.cmdPLst_012.Name = "cmdPLst_012"
        Me.cmdPLst_012.Picture = CType(resources.GetObject("cmdPLst_012.Picture"), System.Drawing.Image)
        Me.cmdPLst_012.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_012.TabIndex = 100
        Me.cmdPLst_012.Text = "..."
        Me.cmdPLst_012.UseVisualStyleBackColor = False
        '
        'txTipoDocumento
        '
        Me.txTipoDocumento.Enabled = False
        Me.txTipoDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTipoDocumento.Location = New System.Drawing.Point(8, 40)
        Me.txTipoDocumento.MaxLength = 70
        Me.txTipoDocumento.Name = "txTipoDocumento"
        Me.txTipoDocumento.ReadOnly = True
        Me.txTipoDocumento.Size = New System.Drawing.Size(37, 20)
        Me.txTipoDocumento.TabIndex = 99
        Me.txTipoDocumento.TabStop = False
        '
        'Label38
        '
        Me.Label38.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Window
        Me.Label38.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label38.Location = New System.Drawing.Point(3, 24)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(101, 13)
        Me.Label38.TabIndex = 104
        Me.Label38.Text = "Tipo de Documento"
        '
        'Label37
        '
        Me.Label37.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Window
        Me.Label37.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(5, 64)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 13)
        Me.Label37.TabIndex = 103
        Me.Label37.Text = "Observação"
        '
        'lblTipoDocumento
        '
        Me.lblTipoDocumento.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoDocumento.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTipoDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDocumento.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoDocumento.Location = New System.Drawing.Point(74, 43)
        Me.lblTipoDocumento.Name = "lblTipoDocumento"
        Me.lblTipoDocumento.Size = New System.Drawing.Size(457, 16)
        Me.lblTipoDocumento.TabIndex = 102
        Me.lblTipoDocumento.Text = "lblTipoDocumento"
        '
        'txDenomCargo
        '
        Me.txDenomCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomCargo.Location = New System.Drawing.Point(108, 104)
        Me.txDenomCargo.Name = "txDenomCargo"
        Me.txDenomCargo.Size = New System.Drawing.Size(377, 20)
        Me.txDenomCargo.TabIndex = 5
        '
        'cmdPLst_005
        '
        Me.cmdPLst_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_005.DisabledPicture = CType(resources.GetObject("cmdPLst_005.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_005.Location = New System.Drawing.Point(372, 211)
        Me.cmdPLst_005.Name = "cmdPLst_005"
        Me.cmdPLst_005.Picture = CType(resources.GetObject("cmdPLst_005.Picture"), System.Drawing.Image)
        Me.cmdPLst_005.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_005.TabIndex = 12
        Me.cmdPLst_005.Text = "..."
        Me.cmdPLst_005.UseVisualStyleBackColor = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(184, 211)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 11
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.DisabledPicture = CType(resources.GetObject("cmdPLst_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(184, 47)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 1
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Enabled = False
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(180, 167)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 8
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.DisabledPicture = CType(resources.GetObject("cmdPLst_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(184, 75)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 2
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txCodCargo
        '
        Me.txCodCargo.Enabled = False
        Me.txCodCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodCargo.Location = New System.Drawing.Point(108, 76)
        Me.txCodCargo.MaxLength = 8
        Me.txCodCargo.Name = "txCodCargo"
        Me.txCodCargo.Size = New System.Drawing.Size(73, 20)
        Me.txCodCargo.TabIndex = 28
        Me.txCodCargo.TabStop = False
        '
        'txCodEmpresa
        '
        Me.txCodEmpresa.Enabled = False
        Me.txCodEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodEmpresa.Location = New System.Drawing.Point(108, 212)
        Me.txCodEmpresa.Name = "txCodEmpresa"
        Me.txCodEmpresa.Size = New System.Drawing.Size(73, 20)
        Me.txCodEmpresa.TabIndex = 27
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
        Me.txNroFilial.TabIndex = 26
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
        Me.txClasse.TabIndex = 25
        '
        'txNroNivel
        '
        Me.txNroNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroNivel.Location = New System.Drawing.Point(428, 168)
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
        Me.txCodTabela.Location = New System.Drawing.Point(108, 168)
        Me.txCodTabela.MaxLength = 8
        Me.txCodTabela.Name = "txCodTabela"
        Me.txCodTabela.Size = New System.Drawing.Size(69, 20)
        Me.txCodTabela.TabIndex = 24
        '
        'txMotivoAlter
        '
        Me.txMotivoAlter.Enabled = False
        Me.txMotivoAlter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMotivoAlter.Location = New System.Drawing.Point(108, 48)
        Me.txMotivoAlter.Name = "txMotivoAlter"
        Me.txMotivoAlter.Size = New System.Drawing.Size(73, 20)
        Me.txMotivoAlter.TabIndex = 23
        '
        'txCodGrupo
        '
        Me.txCodGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGrupo.Location = New System.Drawing.Point(108, 144)
        Me.txCodGrupo.MaxLength = 8
        Me.txCodGrupo.Name = "txCodGrupo"
        Me.txCodGrupo.Size = New System.Drawing.Size(69, 20)
        Me.txCodGrupo.TabIndex = 22
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.DisabledPicture = CType(resources.GetObject("cmdPLst_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(180, 143)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 6
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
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
        'cmdPLst_006
        '
        Me.cmdPLst_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_006.DisabledPicture = CType(resources.GetObject("cmdPLst_006.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_006.Location = New System.Drawing.Point(344, 143)
        Me.cmdPLst_006.Name = "cmdPLst_006"
        Me.cmdPLst_006.Picture = CType(resources.GetObject("cmdPLst_006.Picture"), System.Drawing.Image)
        Me.cmdPLst_006.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_006.TabIndex = 7
        Me.cmdPLst_006.Text = "..."
        Me.cmdPLst_006.UseVisualStyleBackColor = False
        '
        'txeDataVigencia
        '
        Me.txeDataVigencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDataVigencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataVigencia.HidePromptOnLeave = True
        Me.txeDataVigencia.Location = New System.Drawing.Point(260, 168)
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
        Me.txeData.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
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
        'txeDataDocumento
        '
        Me.txeDataDocumento.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeDataDocumento.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataDocumento.HidePromptOnLeave = True
        Me.txeDataDocumento.Location = New System.Drawing.Point(888, 32)
        Me.txeDataDocumento.Mask = "##/##/####"
        Me.txeDataDocumento.Name = "txeDataDocumento"
        Me.txeDataDocumento.ResetOnPrompt = False
        Me.txeDataDocumento.ResetOnSpace = False
        Me.txeDataDocumento.Size = New System.Drawing.Size(77, 20)
        Me.txeDataDocumento.TabIndex = 106
        Me.txeDataDocumento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label40
        '
        Me.Label40.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Window
        Me.Label40.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(506, 35)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 13)
        Me.Label40.TabIndex = 108
        Me.Label40.Text = "Número do Documento"
        '
        'Label39
        '
        Me.Label39.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Window
        Me.Label39.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(855, 35)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 13)
        Me.Label39.TabIndex = 107
        Me.Label39.Text = "Data"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(24, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 44
        Me.Label13.Text = "Nome do Cargo"
        '
        'lblHSMotivo
        '
        Me.lblHSMotivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblHSMotivo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblHSMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHSMotivo.ForeColor = System.Drawing.Color.Blue
        Me.lblHSMotivo.Location = New System.Drawing.Point(211, 51)
        Me.lblHSMotivo.Name = "lblHSMotivo"
        Me.lblHSMotivo.Size = New System.Drawing.Size(277, 13)
        Me.lblHSMotivo.TabIndex = 43
        Me.lblHSMotivo.Text = "lblHSMotivo"
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(27, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(78, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Data Alteração"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(45, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "Cód. Cargo"
        '
        'Label1
        '
        Me.Label1.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Window
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label1.Location = New System.Drawing.Point(32, 215)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Cod. Empresa"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(263, 215)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Nro. Filial"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(244, 243)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Nro. Registro"
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(214, 79)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 13)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "Salário"
        '
        'Label9
        '
        Me.Label9.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Window
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label9.Location = New System.Drawing.Point(219, 147)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Classe"
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(369, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 13)
        Me.Label10.TabIndex = 35
        Me.Label10.Text = "Nro. Nível"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(40, 171)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(65, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Cód. Tabela"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(2, 51)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(103, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Motivo Alter. Salarial"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(30, 243)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(75, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Nro. Matrícula"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(69, 147)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Grupo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(209, 171)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(48, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Vigência"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(362, 79)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(63, 13)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Variação(%)"
        '
        'Shape1
        '
        Me.Shape1.Container = Me.frEdicaoHS
        Me.Shape1.Height = 975
        Me.Shape1.Left = 300
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Name6 = "Shape1"
        Me.Shape1.ParentForm = Me
        Me.Shape1.Top = 1980
        Me.Shape1.Width = 7035
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(8, 92)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(694, 76)
        Me.CRMATR1.TabIndex = 49
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(912, 120)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 50
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1086, 39)
        Me.CRTBAR1.TabIndex = 48
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1086, 49)
        Me.Picture1.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Histórico Salarial"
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
        Me.Label4.Size = New System.Drawing.Size(291, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Histórico das alterações de Cargos, Salários e Gratificações."
        '
        'frEdicaoHG
        '
        Me.frEdicaoHG.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicaoHG.Controls.Add(Me.SSTab2)
        Me.frEdicaoHG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicaoHG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicaoHG.Location = New System.Drawing.Point(24, 196)
        Me.frEdicaoHG.Name = "frEdicaoHG"
        Me.frEdicaoHG.Size = New System.Drawing.Size(509, 285)
        Me.frEdicaoHG.TabIndex = 45
        Me.frEdicaoHG.TabStop = False
        Me.frEdicaoHG.Text = "<>"
        Me.frEdicaoHG.Visible = False
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(16, 16)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(481, 265)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 50
        Me.SSTab2.TabMaxWidth = 0
        '
        'SSTab2_TabPage0
        '
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPLst_011)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPLst_010)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPLst_009)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPLst_008)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPLst_007)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGCodTab)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGDataVigencia)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGCodGratif)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGValor)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGDenomGratif)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGCodMotivo)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGNroRegistro)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGNroMatricula)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGNroFilial)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGCodEmpresa)
        Me.SSTab2_TabPage0.Controls.Add(Me.txHGVarPercentual)
        Me.SSTab2_TabPage0.Controls.Add(Me.txeHGData)
        Me.SSTab2_TabPage0.Controls.Add(Me.lblHGMotivo)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label19)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label20)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label21)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label22)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label23)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label24)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label25)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label26)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label27)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label28)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label29)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label30)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(473, 237)
        Me.SSTab2_TabPage0.TabIndex = 0
        Me.SSTab2_TabPage0.Text = "Gratificação"
        '
        'cmdPLst_011
        '
        Me.cmdPLst_011.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_011.DisabledPicture = CType(resources.GetObject("cmdPLst_011.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_011.Location = New System.Drawing.Point(376, 187)
        Me.cmdPLst_011.Name = "cmdPLst_011"
        Me.cmdPLst_011.Picture = CType(resources.GetObject("cmdPLst_011.Picture"), System.Drawing.Image)
        Me.cmdPLst_011.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_011.TabIndex = 66
        Me.cmdPLst_011.Text = "..."
        Me.cmdPLst_011.UseVisualStyleBackColor = False
        '
        'cmdPLst_010
        '
        Me.cmdPLst_010.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_010.DisabledPicture = CType(resources.GetObject("cmdPLst_010.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_010.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_010.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_010.Location = New System.Drawing.Point(212, 187)
        Me.cmdPLst_010.Name = "cmdPLst_010"
        Me.cmdPLst_010.Picture = CType(resources.GetObject("cmdPLst_010.Picture"), System.Drawing.Image)
        Me.cmdPLst_010.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_010.TabIndex = 65
        Me.cmdPLst_010.Text = "..."
        Me.cmdPLst_010.UseVisualStyleBackColor = False
        '
        'cmdPLst_009
        '
        Me.cmdPLst_009.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_009.DisabledPicture = CType(resources.GetObject("cmdPLst_009.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_009.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_009.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_009.Location = New System.Drawing.Point(212, 43)
        Me.cmdPLst_009.Name = "cmdPLst_009"
        Me.cmdPLst_009.Picture = CType(resources.GetObject("cmdPLst_009.Picture"), System.Drawing.Image)
        Me.cmdPLst_009.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_009.TabIndex = 64
        Me.cmdPLst_009.Text = "..."
        Me.cmdPLst_009.UseVisualStyleBackColor = False
        '
        'cmdPLst_008
        '
        Me.cmdPLst_008.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_008.DisabledPicture = CType(resources.GetObject("cmdPLst_008.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_008.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_008.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_008.Location = New System.Drawing.Point(224, 115)
        Me.cmdPLst_008.Name = "cmdPLst_008"
        Me.cmdPLst_008.Picture = CType(resources.GetObject("cmdPLst_008.Picture"), System.Drawing.Image)
        Me.cmdPLst_008.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_008.TabIndex = 63
        Me.cmdPLst_008.Text = "..."
        Me.cmdPLst_008.UseVisualStyleBackColor = False
        '
        'cmdPLst_007
        '
        Me.cmdPLst_007.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_007.DisabledPicture = CType(resources.GetObject("cmdPLst_007.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_007.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_007.Location = New System.Drawing.Point(224, 67)
        Me.cmdPLst_007.Name = "cmdPLst_007"
        Me.cmdPLst_007.Picture = CType(resources.GetObject("cmdPLst_007.Picture"), System.Drawing.Image)
        Me.cmdPLst_007.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_007.TabIndex = 62
        Me.cmdPLst_007.Text = "..."
        Me.cmdPLst_007.UseVisualStyleBackColor = False
        '
        'txHGCodTab
        '
        Me.txHGCodTab.Enabled = False
        Me.txHGCodTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGCodTab.Location = New System.Drawing.Point(128, 68)
        Me.txHGCodTab.Name = "txHGCodTab"
        Me.txHGCodTab.Size = New System.Drawing.Size(93, 20)
        Me.txHGCodTab.TabIndex = 61
        '
        'txHGDataVigencia
        '
        Me.txHGDataVigencia.Enabled = False
        Me.txHGDataVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGDataVigencia.Location = New System.Drawing.Point(128, 92)
        Me.txHGDataVigencia.Name = "txHGDataVigencia"
        Me.txHGDataVigencia.Size = New System.Drawing.Size(93, 20)
        Me.txHGDataVigencia.TabIndex = 60
        Me.txHGDataVigencia.TabStop = False
        '
        'txHGCodGratif
        '
        Me.txHGCodGratif.Enabled = False
        Me.txHGCodGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGCodGratif.Location = New System.Drawing.Point(128, 116)
        Me.txHGCodGratif.Name = "txHGCodGratif"
        Me.txHGCodGratif.Size = New System.Drawing.Size(93, 20)
        Me.txHGCodGratif.TabIndex = 59
        '
        'txHGValor
        '
        Me.txHGValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGValor.Location = New System.Drawing.Point(128, 164)
        Me.txHGValor.MaxLength = 12
        Me.txHGValor.Multiline = True
        Me.txHGValor.Name = "txHGValor"
        Me.txHGValor.Size = New System.Drawing.Size(113, 19)
        Me.txHGValor.TabIndex = 58
        Me.txHGValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txHGDenomGratif
        '
        Me.txHGDenomGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGDenomGratif.Location = New System.Drawing.Point(128, 140)
        Me.txHGDenomGratif.Name = "txHGDenomGratif"
        Me.txHGDenomGratif.Size = New System.Drawing.Size(273, 20)
        Me.txHGDenomGratif.TabIndex = 57
        '
        'txHGCodMotivo
        '
        Me.txHGCodMotivo.Enabled = False
        Me.txHGCodMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGCodMotivo.Location = New System.Drawing.Point(128, 44)
        Me.txHGCodMotivo.Name = "txHGCodMotivo"
        Me.txHGCodMotivo.Size = New System.Drawing.Size(81, 20)
        Me.txHGCodMotivo.TabIndex = 56
        '
        'txHGNroRegistro
        '
        Me.txHGNroRegistro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGNroRegistro.Location = New System.Drawing.Point(316, 212)
        Me.txHGNroRegistro.MaxLength = 9
        Me.txHGNroRegistro.Name = "txHGNroRegistro"
        Me.txHGNroRegistro.Size = New System.Drawing.Size(81, 20)
        Me.txHGNroRegistro.TabIndex = 55
        '
        'txHGNroMatricula
        '
        Me.txHGNroMatricula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGNroMatricula.Location = New System.Drawing.Point(128, 212)
        Me.txHGNroMatricula.MaxLength = 9
        Me.txHGNroMatricula.Name = "txHGNroMatricula"
        Me.txHGNroMatricula.Size = New System.Drawing.Size(81, 20)
        Me.txHGNroMatricula.TabIndex = 54
        '
        'txHGNroFilial
        '
        Me.txHGNroFilial.Enabled = False
        Me.txHGNroFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGNroFilial.Location = New System.Drawing.Point(316, 188)
        Me.txHGNroFilial.Name = "txHGNroFilial"
        Me.txHGNroFilial.Size = New System.Drawing.Size(57, 20)
        Me.txHGNroFilial.TabIndex = 53
        Me.txHGNroFilial.TabStop = False
        '
        'txHGCodEmpresa
        '
        Me.txHGCodEmpresa.Enabled = False
        Me.txHGCodEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGCodEmpresa.Location = New System.Drawing.Point(128, 188)
        Me.txHGCodEmpresa.Name = "txHGCodEmpresa"
        Me.txHGCodEmpresa.Size = New System.Drawing.Size(81, 20)
        Me.txHGCodEmpresa.TabIndex = 52
        Me.txHGCodEmpresa.TabStop = False
        '
        'txHGVarPercentual
        '
        Me.txHGVarPercentual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHGVarPercentual.Location = New System.Drawing.Point(316, 164)
        Me.txHGVarPercentual.MaxLength = 8
        Me.txHGVarPercentual.Multiline = True
        Me.txHGVarPercentual.Name = "txHGVarPercentual"
        Me.txHGVarPercentual.Size = New System.Drawing.Size(57, 19)
        Me.txHGVarPercentual.TabIndex = 51
        Me.txHGVarPercentual.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txeHGData
        '
        Me.txeHGData.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeHGData.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeHGData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeHGData.HidePromptOnLeave = True
        Me.txeHGData.Location = New System.Drawing.Point(128, 20)
        Me.txeHGData.Mask = "##/##/####"
        Me.txeHGData.Name = "txeHGData"
        Me.txeHGData.ResetOnPrompt = False
        Me.txeHGData.ResetOnSpace = False
        Me.txeHGData.Size = New System.Drawing.Size(77, 20)
        Me.txeHGData.TabIndex = 67
        Me.txeHGData.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblHGMotivo
        '
        Me.lblHGMotivo.AutoSize = True
        Me.lblHGMotivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblHGMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHGMotivo.ForeColor = System.Drawing.Color.Blue
        Me.lblHGMotivo.Location = New System.Drawing.Point(240, 47)
        Me.lblHGMotivo.Name = "lblHGMotivo"
        Me.lblHGMotivo.Size = New System.Drawing.Size(39, 13)
        Me.lblHGMotivo.TabIndex = 80
        Me.lblHGMotivo.Text = "Motivo"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(5, 71)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 13)
        Me.Label19.TabIndex = 79
        Me.Label19.Text = "Tabela de Gratificações"
        '
        'Label20
        '
        Me.Label20.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label20.Location = New System.Drawing.Point(36, 95)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 78
        Me.Label20.Text = "Data de Vigência"
        '
        'Label21
        '
        Me.Label21.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(10, 119)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(115, 13)
        Me.Label21.TabIndex = 77
        Me.Label21.Text = "Código da Gratificação"
        '
        'Label22
        '
        Me.Label22.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Window
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(52, 143)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(73, 13)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "Denominação"
        '
        'Label23
        '
        Me.Label23.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Window
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(94, 166)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 13)
        Me.Label23.TabIndex = 75
        Me.Label23.Text = "Valor"
        '
        'Label24
        '
        Me.Label24.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Window
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(22, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(103, 13)
        Me.Label24.TabIndex = 74
        Me.Label24.Text = "Motivo Alter. Salarial"
        '
        'Label25
        '
        Me.Label25.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Window
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(244, 215)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(69, 13)
        Me.Label25.TabIndex = 73
        Me.Label25.Text = "Nro. Registro"
        '
        'Label26
        '
        Me.Label26.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Window
        Me.Label26.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(50, 215)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(75, 13)
        Me.Label26.TabIndex = 72
        Me.Label26.Text = "Nro. Matrícula"
        '
        'Label27
        '
        Me.Label27.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Window
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(263, 191)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 71
        Me.Label27.Text = "Nro. Filial"
        '
        'Label28
        '
        Me.Label28.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Window
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(52, 191)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(73, 13)
        Me.Label28.TabIndex = 70
        Me.Label28.Text = "Cod. Empresa"
        '
        'Label29
        '
        Me.Label29.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Window
        Me.Label29.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label29.Location = New System.Drawing.Point(47, 23)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(78, 13)
        Me.Label29.TabIndex = 69
        Me.Label29.Text = "Data Alteração"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(250, 167)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 68
        Me.Label30.Text = "Variação(%)"
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.txAtoDispensa)
        Me.SSTab2_TabPage1.Controls.Add(Me.mskDtFimConf)
        Me.SSTab2_TabPage1.Controls.Add(Me.txAtoDesignacao)
        Me.SSTab2_TabPage1.Controls.Add(Me.mskDtInicioConf)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label33)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label32)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label31)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label12)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(473, 237)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Vigência"
        '
        'txAtoDispensa
        '
        Me.txAtoDispensa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAtoDispensa.Location = New System.Drawing.Point(16, 180)
        Me.txAtoDispensa.MaxLength = 50
        Me.txAtoDispensa.Name = "txAtoDispensa"
        Me.txAtoDispensa.Size = New System.Drawing.Size(241, 20)
        Me.txAtoDispensa.TabIndex = 84
        '
        'mskDtFimConf
        '
        Me.mskDtFimConf.AllowPromptAsInput = False
        Me.mskDtFimConf.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtFimConf.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtFimConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtFimConf.HidePromptOnLeave = True
        Me.mskDtFimConf.Location = New System.Drawing.Point(16, 132)
        Me.mskDtFimConf.Mask = "##/##/####"
        Me.mskDtFimConf.Name = "mskDtFimConf"
        Me.mskDtFimConf.ResetOnPrompt = False
        Me.mskDtFimConf.ResetOnSpace = False
        Me.mskDtFimConf.Size = New System.Drawing.Size(85, 20)
        Me.mskDtFimConf.TabIndex = 83
        Me.mskDtFimConf.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txAtoDesignacao
        '
        Me.txAtoDesignacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAtoDesignacao.Location = New System.Drawing.Point(16, 92)
        Me.txAtoDesignacao.MaxLength = 50
        Me.txAtoDesignacao.Name = "txAtoDesignacao"
        Me.txAtoDesignacao.Size = New System.Drawing.Size(241, 20)
        Me.txAtoDesignacao.TabIndex = 82
        '
        'mskDtInicioConf
        '
        Me.mskDtInicioConf.AllowPromptAsInput = False
        Me.mskDtInicioConf.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtInicioConf.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtInicioConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtInicioConf.HidePromptOnLeave = True
        Me.mskDtInicioConf.Location = New System.Drawing.Point(16, 44)
        Me.mskDtInicioConf.Mask = "##/##/####"
        Me.mskDtInicioConf.Name = "mskDtInicioConf"
        Me.mskDtInicioConf.ResetOnPrompt = False
        Me.mskDtInicioConf.ResetOnSpace = False
        Me.mskDtInicioConf.Size = New System.Drawing.Size(85, 20)
        Me.mskDtInicioConf.TabIndex = 81
        Me.mskDtInicioConf.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label33
        '
        Me.Label33.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.Window
        Me.Label33.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label33.Location = New System.Drawing.Point(14, 164)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(256, 13)
        Me.Label33.TabIndex = 88
        Me.Label33.Text = "Código do Ato de Dispensa da Função de Confiança"
        '
        'Label32
        '
        Me.Label32.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Window
        Me.Label32.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label32.Location = New System.Drawing.Point(13, 116)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(243, 13)
        Me.Label32.TabIndex = 87
        Me.Label32.Text = "Data de Fim da Vigência da Função de Confiança"
        '
        'Label31
        '
        Me.Label31.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Window
        Me.Label31.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label31.Location = New System.Drawing.Point(14, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(269, 13)
        Me.Label31.TabIndex = 86
        Me.Label31.Text = "Código do Ato de Designação da Função de Confiança"
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(13, 28)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(254, 13)
        Me.Label12.TabIndex = 85
        Me.Label12.Text = "Data de Início da Vigência da Função de Confiança"
        '
        'SSTab2_TabPage2
        '
        Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage2.Controls.Add(Me.Frame2)
        Me.SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
        Me.SSTab2_TabPage2.Size = New System.Drawing.Size(473, 237)
        Me.SSTab2_TabPage2.TabIndex = 2
        Me.SSTab2_TabPage2.Text = "Incorporada"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txAtoIncorporacao)
        Me.Frame2.Controls.Add(Me.txValorIncFuncConf)
        Me.Frame2.Controls.Add(Me.opConfIncorporada_001)
        Me.Frame2.Controls.Add(Me.opConfIncorporada_000)
        Me.Frame2.Controls.Add(Me.mskDtIncConf)
        Me.Frame2.Controls.Add(Me.Label36)
        Me.Frame2.Controls.Add(Me.Label35)
        Me.Frame2.Controls.Add(Me.Label34)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(40, 20)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(377, 193)
        Me.Frame2.TabIndex = 89
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Função de Confiança Incorporada"
        '
        'txAtoIncorporacao
        '
        Me.txAtoIncorporacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAtoIncorporacao.Location = New System.Drawing.Point(16, 112)
        Me.txAtoIncorporacao.MaxLength = 50
        Me.txAtoIncorporacao.Name = "txAtoIncorporacao"
        Me.txAtoIncorporacao.Size = New System.Drawing.Size(201, 20)
        Me.txAtoIncorporacao.TabIndex = 93
        '
        'txValorIncFuncConf
        '
        Me.txValorIncFuncConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorIncFuncConf.Location = New System.Drawing.Point(16, 160)
        Me.txValorIncFuncConf.Multiline = True
        Me.txValorIncFuncConf.Name = "txValorIncFuncConf"
        Me.txValorIncFuncConf.Size = New System.Drawing.Size(85, 19)
        Me.txValorIncFuncConf.TabIndex = 94
        Me.txValorIncFuncConf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'opConfIncorporada_001
        '
        Me.opConfIncorporada_001.BackColor = System.Drawing.SystemColors.Control
        Me.opConfIncorporada_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opConfIncorporada_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opConfIncorporada_001.Location = New System.Drawing.Point(88, 24)
        Me.opConfIncorporada_001.Name = "opConfIncorporada_001"
        Me.opConfIncorporada_001.Size = New System.Drawing.Size(65, 17)
        Me.opConfIncorporada_001.TabIndex = 91
        Me.opConfIncorporada_001.TabStop = True
        Me.opConfIncorporada_001.Text = "Sim"
        Me.opConfIncorporada_001.UseVisualStyleBackColor = False
        '
        'opConfIncorporada_000
        '
        Me.opConfIncorporada_000.BackColor = System.Drawing.SystemColors.Control
        Me.opConfIncorporada_000.Checked = True
        Me.opConfIncorporada_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opConfIncorporada_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opConfIncorporada_000.Location = New System.Drawing.Point(16, 24)
        Me.opConfIncorporada_000.Name = "opConfIncorporada_000"
        Me.opConfIncorporada_000.Size = New System.Drawing.Size(65, 17)
        Me.opConfIncorporada_000.TabIndex = 90
        Me.opConfIncorporada_000.TabStop = True
        Me.opConfIncorporada_000.Text = "Não"
        Me.opConfIncorporada_000.UseVisualStyleBackColor = False
        '
        'mskDtIncConf
        '
        Me.mskDtIncConf.AllowPromptAsInput = False
        Me.mskDtIncConf.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.mskDtIncConf.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtIncConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtIncConf.HidePromptOnLeave = True
        Me.mskDtIncConf.Location = New System.Drawing.Point(16, 64)
        Me.mskDtIncConf.Mask = "##/##/####"
        Me.mskDtIncConf.Name = "mskDtIncConf"
        Me.mskDtIncConf.ResetOnPrompt = False
        Me.mskDtIncConf.ResetOnSpace = False
        Me.mskDtIncConf.Size = New System.Drawing.Size(85, 20)
        Me.mskDtIncConf.TabIndex = 92
        Me.mskDtIncConf.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label36
        '
        Me.Label36.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Window
        Me.Label36.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label36.Location = New System.Drawing.Point(13, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(232, 13)
        Me.Label36.TabIndex = 97
        Me.Label36.Text = "Valor de Incorporação da Função de Confiança"
        '
        'Label35
        '
        Me.Label35.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Window
        Me.Label35.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label35.Location = New System.Drawing.Point(14, 96)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(275, 13)
        Me.Label35.TabIndex = 96
        Me.Label35.Text = "Código do Ato de Incorporação da Função de Confiança"
        '
        'Label34
        '
        Me.Label34.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Window
        Me.Label34.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label34.Location = New System.Drawing.Point(13, 48)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(231, 13)
        Me.Label34.TabIndex = 95
        Me.Label34.Text = "Data da Incorporação da Função de Confiança"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(12, 176)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(1069, 325)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 15
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.grCot)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(1061, 297)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Salários"
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.Cols = 13
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = 0
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grCot.Location = New System.Drawing.Point(8, 8)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(917, 285)
        Me.grCot.TabIndex = 17
        Me.grCot.TabStop = False
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.grGrat)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(1061, 297)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Gratificações"
        '
        'grGrat
        '
        Me.grGrat.AllowBigSelection = False
        Me.grGrat.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrat.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrat.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrat.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrat.BackColorSel = System.Drawing.Color.Empty
        Me.grGrat.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrat.Cols = 12
        Me.grGrat.FixedCols = 0
        Me.grGrat.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrat.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrat.ForeColorSel = System.Drawing.Color.Red
        Me.grGrat.FormatString = Nothing
        Me.grGrat.GridColor = System.Drawing.Color.Empty
        Me.grGrat.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrat.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrat.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrat.GridLineWidth = 0
        Me.grGrat.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grGrat.Location = New System.Drawing.Point(8, 8)
        Me.grGrat.Name = "grGrat"
        Me.grGrat.Redraw = False
        Me.grGrat.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrat.Size = New System.Drawing.Size(917, 285)
        Me.grGrat.TabIndex = 16
        Me.grGrat.TabStop = False
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.grRem)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(1061, 297)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Remuneração Complementar"
        '
        'grRem
        '
        Me.grRem.AllowBigSelection = False
        Me.grRem.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grRem.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grRem.BackColorBkg = System.Drawing.Color.Empty
        Me.grRem.BackColorFixed = System.Drawing.Color.Empty
        Me.grRem.BackColorSel = System.Drawing.Color.Empty
        Me.grRem.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grRem.Cols = 12
        Me.grRem.FixedCols = 0
        Me.grRem.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grRem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grRem.ForeColorFixed = System.Drawing.Color.Empty
        Me.grRem.ForeColorSel = System.Drawing.Color.Red
        Me.grRem.FormatString = Nothing
        Me.grRem.GridColor = System.Drawing.Color.Empty
        Me.grRem.GridColorFixed = System.Drawing.Color.Empty
        Me.grRem.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grRem.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grRem.GridLineWidth = 0
        Me.grRem.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grRem.Location = New System.Drawing.Point(8, 8)
        Me.grRem.Name = "grRem"
        Me.grRem.Redraw = False
        Me.grRem.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grRem.Size = New System.Drawing.Size(382, 285)
        Me.grRem.TabIndex = 46
        Me.grRem.TabStop = False
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.grGrade)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(1061, 297)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Grade"
        '
        'grGrade
        '
        Me.grGrade.AllowBigSelection = False
        Me.grGrade.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grGrade.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrade.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrade.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrade.BackColorSel = System.Drawing.Color.Empty
        Me.grGrade.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrade.Cols = 12
        Me.grGrade.FixedCols = 0
        Me.grGrade.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrade.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrade.ForeColorSel = System.Drawing.Color.Red
        Me.grGrade.FormatString = Nothing
        Me.grGrade.GridColor = System.Drawing.Color.Empty
        Me.grGrade.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrade.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrade.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrade.GridLineWidth = 0
        Me.grGrade.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grGrade.Location = New System.Drawing.Point(8, 8)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrade.Size = New System.Drawing.Size(208, 285)
        Me.grGrade.TabIndex = 47
        Me.grGrade.TabStop = False
        '
        'f77HistoricoSalarialNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(1086, 733)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdicaoHS)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.frEdicaoHG)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 30205000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(155, 220)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77HistoricoSalarialNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Tag = "4332000"
        Me.Text = "Salários"
        Me.frEdicaoHS.ResumeLayout(False)
        Me.frEdicaoHS.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.frEdicaoHG.ResumeLayout(False)
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage0.ResumeLayout(False)
        Me.SSTab2_TabPage0.PerformLayout()
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.SSTab2_TabPage1.PerformLayout()
        Me.SSTab2_TabPage2.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
