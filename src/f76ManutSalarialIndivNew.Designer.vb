Partial Friend Class f76ManutSalarialIndivNew
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    <DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ManutSalarialIndivNew))
        Me.frEdicaoGrat = New VBLibrary.VB6Frame()
        Me.SSTab2 = New VBLibrary.VB6SSTab()
        Me.SSTab2_TabPage0 = New System.Windows.Forms.TabPage()
        Me.cmdPList_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPList_002 = New VBLibrary.VB6CommandButton()
        Me.cmdPList_001 = New VBLibrary.VB6CommandButton()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.txValorGratif = New VBLibrary.VB6TextBox()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.txCodGratif = New VBLibrary.VB6TextBox()
        Me.txDtVig = New VBLibrary.VB6TextBox()
        Me.txCodTab = New VBLibrary.VB6TextBox()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage1 = New System.Windows.Forms.TabPage()
        Me.txAtoDesignacao = New VBLibrary.VB6TextBox()
        Me.txAtoDispensa = New VBLibrary.VB6TextBox()
        Me.mskDtInicioConf = New VBLibrary.VB6MaskEdBox()
        Me.mskDtFimConf = New VBLibrary.VB6MaskEdBox()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.SSTab2_TabPage2 = New System.Windows.Forms.TabPage()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opConfIncorporada_000 = New VBLibrary.VB6OptionButton()
        Me.opConfIncorporada_001 = New VBLibrary.VB6OptionButton()
        Me.txValorIncFuncConf = New VBLibrary.VB6TextBox()
        Me.txAtoIncorporacao = New VBLibrary.VB6TextBox()
        Me.mskDtIncConf = New VBLibrary.VB6MaskEdBox()
        Me.Label26 = New VBLibrary.VB6Label()
        Me.Label27 = New VBLibrary.VB6Label()
        Me.Label28 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.SSTab3 = New VBLibrary.VB6SSTab()
        Me.SSTab3_TabPage0 = New System.Windows.Forms.TabPage()
        Me.txeDataAltOriginal = New VBLibrary.VB6MaskEdBox()
        Me.lblDataAltOriginal = New VBLibrary.VB6Label()
        Me.cmdPList_000 = New VBLibrary.VB6CommandButton()
        Me.txValor = New VBLibrary.VB6TextBox()
        Me.txCargo = New VBLibrary.VB6TextBox()
        Me.frTabSal = New VBLibrary.VB6Frame()
        Me.cbNiveis = New VBLibrary.VB6ComboBox()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.lblTabSalNome = New VBLibrary.VB6Label()
        Me.lblTabSal = New VBLibrary.VB6Label()
        Me.lblTabSalVig = New VBLibrary.VB6Label()
        Me.cbGrupos = New VBLibrary.VB6ComboBox()
        Me.frDestino = New VBLibrary.VB6Frame()
        Me.txCodLotacao = New VBLibrary.VB6TextBox()
        Me.cmdPList_011 = New VBLibrary.VB6CommandButton()
        Me.txCodSind = New VBLibrary.VB6TextBox()
        Me.cmdPList_015 = New VBLibrary.VB6CommandButton()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label25 = New VBLibrary.VB6Label()
        Me.lblCargo = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.lblGrupo = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.lblClasse = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.lblNivel = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.SSTab3_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label40 = New VBLibrary.VB6Label()
        Me.Label39 = New VBLibrary.VB6Label()
        Me.Label29 = New VBLibrary.VB6Label()
        Me.txeDataDocumento = New VBLibrary.VB6MaskEdBox()
        Me.txNumeroDocumento = New VBLibrary.VB6TextBox()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txtObservacaoDoc = New VBLibrary.VB6TextBox()
        Me.cmdPList_016 = New VBLibrary.VB6CommandButton()
        Me.txTipoDocumento = New VBLibrary.VB6TextBox()
        Me.Label38 = New VBLibrary.VB6Label()
        Me.Label37 = New VBLibrary.VB6Label()
        Me.lblTipoDocumento = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.frTabSalRef = New VBLibrary.VB6Frame()
        Me.optTipo_001 = New VBLibrary.VB6OptionButton()
        Me.optTipo_000 = New VBLibrary.VB6OptionButton()
        Me.grDistr = New VBLibrary.VB6MSFlexGrid()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.lblIndiceRTG = New VBLibrary.VB6Label()
        Me.lblDenomTbRef = New VBLibrary.VB6Label()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.lblCodTabRef = New VBLibrary.VB6Label()
        Me.lblTabRefVig = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdConsulta = New VBLibrary.VB6CommandButton()
        Me.cmdLimpa = New VBLibrary.VB6CommandButton()
        Me.TVProg = New VBLibrary.VB6TreeView()
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txAvalDesemp = New VBLibrary.VB6TextBox()
        Me.Frame = New VBLibrary.VB6Frame()
        Me.txLogPess = New VBLibrary.VB6TextBox()
        Me.Line1 = New VBLibrary.VB6Line()
        Me.Line2 = New VBLibrary.VB6Line()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.PL1 = New CRPLst80.PL()
        Me.frEdicaoGrat.SuspendLayout()
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab2.SuspendLayout()
        Me.SSTab2_TabPage0.SuspendLayout()
        Me.SSTab2_TabPage1.SuspendLayout()
        Me.SSTab2_TabPage2.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab3.SuspendLayout()
        Me.SSTab3_TabPage0.SuspendLayout()
        Me.frTabSal.SuspendLayout()
        Me.frDestino.SuspendLayout()
        Me.SSTab3_TabPage1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frTabSalRef.SuspendLayout()
        CType(Me.grDistr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage2.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frEdicaoGrat
        '
        Me.frEdicaoGrat.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicaoGrat.Controls.Add(Me.SSTab2)
        Me.frEdicaoGrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicaoGrat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicaoGrat.Location = New System.Drawing.Point(574, 192)
        Me.frEdicaoGrat.Name = "frEdicaoGrat"
        Me.frEdicaoGrat.Size = New System.Drawing.Size(421, 265)
        Me.frEdicaoGrat.TabIndex = 2
        Me.frEdicaoGrat.TabStop = False
        Me.frEdicaoGrat.Text = "<>"
        Me.frEdicaoGrat.Visible = False
        '
        'SSTab2
        '
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage0)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage1)
        Me.SSTab2.Controls.Add(Me.SSTab2_TabPage2)
        Me.SSTab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab2.Location = New System.Drawing.Point(8, 16)
        Me.SSTab2.Multiline = True
        Me.SSTab2.Name = "SSTab2"
        Me.SSTab2.SelectedIndex = 0
        Me.SSTab2.ShowToolTips = True
        Me.SSTab2.Size = New System.Drawing.Size(401, 241)
        Me.SSTab2.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab2.Tab = 0
        Me.SSTab2.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab2.TabIndex = 26
        Me.SSTab2.TabMaxWidth = 0
        '
        'SSTab2_TabPage0
        '
        Me.SSTab2_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPList_003)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPList_002)
        Me.SSTab2_TabPage0.Controls.Add(Me.cmdPList_001)
        Me.SSTab2_TabPage0.Controls.Add(Me.txDenom)
        Me.SSTab2_TabPage0.Controls.Add(Me.txValorGratif)
        Me.SSTab2_TabPage0.Controls.Add(Me.txCodRub)
        Me.SSTab2_TabPage0.Controls.Add(Me.txCodGratif)
        Me.SSTab2_TabPage0.Controls.Add(Me.txDtVig)
        Me.SSTab2_TabPage0.Controls.Add(Me.txCodTab)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label22)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label18)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label19)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label20)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label21)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label23)
        Me.SSTab2_TabPage0.Controls.Add(Me.Label24)
        Me.SSTab2_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage0.Name = "SSTab2_TabPage0"
        Me.SSTab2_TabPage0.Size = New System.Drawing.Size(393, 213)
        Me.SSTab2_TabPage0.TabIndex = 0
        Me.SSTab2_TabPage0.Text = "Gratificação"
        '
        'cmdPList_003
        '
        Me.cmdPList_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_003.DisabledPicture = CType(resources.GetObject("cmdPList_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_003.Location = New System.Drawing.Point(195, 147)
        Me.cmdPList_003.Name = "cmdPList_003"
        Me.cmdPList_003.Picture = CType(resources.GetObject("cmdPList_003.Picture"), System.Drawing.Image)
        Me.cmdPList_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_003.TabIndex = 35
        Me.cmdPList_003.Text = "..."
        Me.cmdPList_003.UseVisualStyleBackColor = False
        '
        'cmdPList_002
        '
        Me.cmdPList_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_002.DisabledPicture = CType(resources.GetObject("cmdPList_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_002.Location = New System.Drawing.Point(243, 75)
        Me.cmdPList_002.Name = "cmdPList_002"
        Me.cmdPList_002.Picture = CType(resources.GetObject("cmdPList_002.Picture"), System.Drawing.Image)
        Me.cmdPList_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_002.TabIndex = 34
        Me.cmdPList_002.Text = "..."
        Me.cmdPList_002.UseVisualStyleBackColor = False
        '
        'cmdPList_001
        '
        Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_001.DisabledPicture = CType(resources.GetObject("cmdPList_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_001.Location = New System.Drawing.Point(243, 27)
        Me.cmdPList_001.Name = "cmdPList_001"
        Me.cmdPList_001.Picture = CType(resources.GetObject("cmdPList_001.Picture"), System.Drawing.Image)
        Me.cmdPList_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_001.TabIndex = 33
        Me.cmdPList_001.Text = "..."
        Me.cmdPList_001.UseVisualStyleBackColor = False
        '
        'txDenom
        '
        Me.txDenom.Enabled = False
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenom.Location = New System.Drawing.Point(147, 100)
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(233, 20)
        Me.txDenom.TabIndex = 32
        '
        'txValorGratif
        '
        Me.txValorGratif.Enabled = False
        Me.txValorGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorGratif.Location = New System.Drawing.Point(147, 124)
        Me.txValorGratif.Multiline = True
        Me.txValorGratif.Name = "txValorGratif"
        Me.txValorGratif.Size = New System.Drawing.Size(97, 19)
        Me.txValorGratif.TabIndex = 31
        Me.txValorGratif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCodRub
        '
        Me.txCodRub.Enabled = False
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(147, 148)
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(45, 20)
        Me.txCodRub.TabIndex = 30
        '
        'txCodGratif
        '
        Me.txCodGratif.Enabled = False
        Me.txCodGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGratif.Location = New System.Drawing.Point(147, 76)
        Me.txCodGratif.Name = "txCodGratif"
        Me.txCodGratif.Size = New System.Drawing.Size(93, 20)
        Me.txCodGratif.TabIndex = 29
        '
        'txDtVig
        '
        Me.txDtVig.Enabled = False
        Me.txDtVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtVig.Location = New System.Drawing.Point(147, 52)
        Me.txDtVig.Name = "txDtVig"
        Me.txDtVig.Size = New System.Drawing.Size(93, 20)
        Me.txDtVig.TabIndex = 28
        '
        'txCodTab
        '
        Me.txCodTab.Enabled = False
        Me.txCodTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTab.Location = New System.Drawing.Point(147, 28)
        Me.txCodTab.Name = "txCodTab"
        Me.txCodTab.Size = New System.Drawing.Size(93, 20)
        Me.txCodTab.TabIndex = 27
        '
        'Label22
        '
        Me.Label22.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Window
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(29, 79)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 13)
        Me.Label22.TabIndex = 42
        Me.Label22.Text = "Código da Gratificação"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(113, 127)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Valor"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(71, 103)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "Denominação"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(223, 151)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "(Proventos ou Auxiliares)"
        '
        'Label21
        '
        Me.Label21.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(48, 151)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 13)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Rubrica Associada"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Window
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(55, 55)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 37
        Me.Label23.Text = "Data de Vigência"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label24
        '
        Me.Label24.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Window
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(24, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 13)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Tabela de Gratificações"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SSTab2_TabPage1
        '
        Me.SSTab2_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage1.Controls.Add(Me.txAtoDesignacao)
        Me.SSTab2_TabPage1.Controls.Add(Me.txAtoDispensa)
        Me.SSTab2_TabPage1.Controls.Add(Me.mskDtInicioConf)
        Me.SSTab2_TabPage1.Controls.Add(Me.mskDtFimConf)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label12)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label13)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label14)
        Me.SSTab2_TabPage1.Controls.Add(Me.Label15)
        Me.SSTab2_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage1.Name = "SSTab2_TabPage1"
        Me.SSTab2_TabPage1.Size = New System.Drawing.Size(393, 213)
        Me.SSTab2_TabPage1.TabIndex = 1
        Me.SSTab2_TabPage1.Text = "Vigência"
        '
        'txAtoDesignacao
        '
        Me.txAtoDesignacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAtoDesignacao.Location = New System.Drawing.Point(24, 84)
        Me.txAtoDesignacao.MaxLength = 50
        Me.txAtoDesignacao.Name = "txAtoDesignacao"
        Me.txAtoDesignacao.Size = New System.Drawing.Size(241, 20)
        Me.txAtoDesignacao.TabIndex = 44
        '
        'txAtoDispensa
        '
        Me.txAtoDispensa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAtoDispensa.Location = New System.Drawing.Point(24, 172)
        Me.txAtoDispensa.MaxLength = 50
        Me.txAtoDispensa.Name = "txAtoDispensa"
        Me.txAtoDispensa.Size = New System.Drawing.Size(241, 20)
        Me.txAtoDispensa.TabIndex = 46
        '
        'mskDtInicioConf
        '
        Me.mskDtInicioConf.AllowPromptAsInput = False
        Me.mskDtInicioConf.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDtInicioConf.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtInicioConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtInicioConf.HidePromptOnLeave = True
        Me.mskDtInicioConf.Location = New System.Drawing.Point(24, 36)
        Me.mskDtInicioConf.Mask = "##/##/####"
        Me.mskDtInicioConf.Name = "mskDtInicioConf"
        Me.mskDtInicioConf.ResetOnPrompt = False
        Me.mskDtInicioConf.ResetOnSpace = False
        Me.mskDtInicioConf.Size = New System.Drawing.Size(85, 20)
        Me.mskDtInicioConf.TabIndex = 43
        Me.mskDtInicioConf.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDtFimConf
        '
        Me.mskDtFimConf.AllowPromptAsInput = False
        Me.mskDtFimConf.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDtFimConf.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtFimConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtFimConf.HidePromptOnLeave = True
        Me.mskDtFimConf.Location = New System.Drawing.Point(24, 124)
        Me.mskDtFimConf.Mask = "##/##/####"
        Me.mskDtFimConf.Name = "mskDtFimConf"
        Me.mskDtFimConf.ResetOnPrompt = False
        Me.mskDtFimConf.ResetOnSpace = False
        Me.mskDtFimConf.Size = New System.Drawing.Size(85, 20)
        Me.mskDtFimConf.TabIndex = 45
        Me.mskDtFimConf.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label12.Location = New System.Drawing.Point(21, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(254, 13)
        Me.Label12.TabIndex = 50
        Me.Label12.Text = "Data de Início da Vigência da Função de Confiança"
        '
        'Label13
        '
        Me.Label13.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Window
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label13.Location = New System.Drawing.Point(21, 68)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(269, 13)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Código do Ato de Designação da Função de Confiança"
        '
        'Label14
        '
        Me.Label14.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Window
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label14.Location = New System.Drawing.Point(21, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(243, 13)
        Me.Label14.TabIndex = 48
        Me.Label14.Text = "Data de Fim da Vigência da Função de Confiança"
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label15.Location = New System.Drawing.Point(21, 156)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(256, 13)
        Me.Label15.TabIndex = 47
        Me.Label15.Text = "Código do Ato de Dispensa da Função de Confiança"
        '
        'SSTab2_TabPage2
        '
        Me.SSTab2_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab2_TabPage2.Controls.Add(Me.Frame2)
        Me.SSTab2_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab2_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab2_TabPage2.Name = "SSTab2_TabPage2"
        Me.SSTab2_TabPage2.Size = New System.Drawing.Size(393, 213)
        Me.SSTab2_TabPage2.TabIndex = 2
        Me.SSTab2_TabPage2.Text = "Incorporada"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opConfIncorporada_000)
        Me.Frame2.Controls.Add(Me.opConfIncorporada_001)
        Me.Frame2.Controls.Add(Me.txValorIncFuncConf)
        Me.Frame2.Controls.Add(Me.txAtoIncorporacao)
        Me.Frame2.Controls.Add(Me.mskDtIncConf)
        Me.Frame2.Controls.Add(Me.Label26)
        Me.Frame2.Controls.Add(Me.Label27)
        Me.Frame2.Controls.Add(Me.Label28)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(16, 12)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(377, 193)
        Me.Frame2.TabIndex = 51
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Função de Confiança Incorporada"
        '
        'opConfIncorporada_000
        '
        Me.opConfIncorporada_000.BackColor = System.Drawing.SystemColors.Control
        Me.opConfIncorporada_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opConfIncorporada_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opConfIncorporada_000.Location = New System.Drawing.Point(16, 24)
        Me.opConfIncorporada_000.Name = "opConfIncorporada_000"
        Me.opConfIncorporada_000.Size = New System.Drawing.Size(67, 17)
        Me.opConfIncorporada_000.TabIndex = 52
        Me.opConfIncorporada_000.TabStop = True
        Me.opConfIncorporada_000.Text = "Não"
        Me.opConfIncorporada_000.UseVisualStyleBackColor = False
        '
        'opConfIncorporada_001
        '
        Me.opConfIncorporada_001.BackColor = System.Drawing.SystemColors.Control
        Me.opConfIncorporada_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opConfIncorporada_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opConfIncorporada_001.Location = New System.Drawing.Point(88, 24)
        Me.opConfIncorporada_001.Name = "opConfIncorporada_001"
        Me.opConfIncorporada_001.Size = New System.Drawing.Size(67, 17)
        Me.opConfIncorporada_001.TabIndex = 53
        Me.opConfIncorporada_001.TabStop = True
        Me.opConfIncorporada_001.Text = "Sim"
        Me.opConfIncorporada_001.UseVisualStyleBackColor = False
        '
        'txValorIncFuncConf
        '
        Me.txValorIncFuncConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorIncFuncConf.Location = New System.Drawing.Point(16, 160)
        Me.txValorIncFuncConf.Multiline = True
        Me.txValorIncFuncConf.Name = "txValorIncFuncConf"
        Me.txValorIncFuncConf.Size = New System.Drawing.Size(85, 19)
        Me.txValorIncFuncConf.TabIndex = 58
        Me.txValorIncFuncConf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txAtoIncorporacao
        '
        Me.txAtoIncorporacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAtoIncorporacao.Location = New System.Drawing.Point(16, 112)
        Me.txAtoIncorporacao.MaxLength = 50
        Me.txAtoIncorporacao.Name = "txAtoIncorporacao"
        Me.txAtoIncorporacao.Size = New System.Drawing.Size(201, 20)
        Me.txAtoIncorporacao.TabIndex = 56
        '
        'mskDtIncConf
        '
        Me.mskDtIncConf.AllowPromptAsInput = False
        Me.mskDtIncConf.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDtIncConf.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtIncConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtIncConf.HidePromptOnLeave = True
        Me.mskDtIncConf.Location = New System.Drawing.Point(16, 64)
        Me.mskDtIncConf.Mask = "##/##/####"
        Me.mskDtIncConf.Name = "mskDtIncConf"
        Me.mskDtIncConf.ResetOnPrompt = False
        Me.mskDtIncConf.ResetOnSpace = False
        Me.mskDtIncConf.Size = New System.Drawing.Size(85, 20)
        Me.mskDtIncConf.TabIndex = 54
        Me.mskDtIncConf.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label26
        '
        Me.Label26.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Window
        Me.Label26.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label26.Location = New System.Drawing.Point(13, 48)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(231, 13)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "Data da Incorporação da Função de Confiança"
        '
        'Label27
        '
        Me.Label27.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Window
        Me.Label27.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label27.Location = New System.Drawing.Point(13, 96)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(275, 13)
        Me.Label27.TabIndex = 57
        Me.Label27.Text = "Código do Ato de Incorporação da Função de Confiança"
        '
        'Label28
        '
        Me.Label28.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Window
        Me.Label28.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label28.Location = New System.Drawing.Point(13, 144)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(232, 13)
        Me.Label28.TabIndex = 55
        Me.Label28.Text = "Valor de Incorporação da Função de Confiança"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(1005, 39)
        Me.CRTBAR1.TabIndex = 18
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(6, 175)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(557, 398)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 1
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.SSTab3)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(549, 370)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cargo/Salário"
        '
        'SSTab3
        '
        Me.SSTab3.Controls.Add(Me.SSTab3_TabPage0)
        Me.SSTab3.Controls.Add(Me.SSTab3_TabPage1)
        Me.SSTab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab3.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab3.Location = New System.Drawing.Point(8, 4)
        Me.SSTab3.Multiline = True
        Me.SSTab3.Name = "SSTab3"
        Me.SSTab3.SelectedIndex = 0
        Me.SSTab3.ShowToolTips = True
        Me.SSTab3.Size = New System.Drawing.Size(542, 359)
        Me.SSTab3.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab3.Tab = 0
        Me.SSTab3.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab3.TabIndex = 60
        Me.SSTab3.TabMaxWidth = 0
        '
        'SSTab3_TabPage0
        '
        Me.SSTab3_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab3_TabPage0.Controls.Add(Me.txeDataAltOriginal)
        Me.SSTab3_TabPage0.Controls.Add(Me.lblDataAltOriginal)
        Me.SSTab3_TabPage0.Controls.Add(Me.cmdPList_000)
        Me.SSTab3_TabPage0.Controls.Add(Me.txValor)
        Me.SSTab3_TabPage0.Controls.Add(Me.txCargo)
        Me.SSTab3_TabPage0.Controls.Add(Me.frTabSal)
        Me.SSTab3_TabPage0.Controls.Add(Me.cbGrupos)
        Me.SSTab3_TabPage0.Controls.Add(Me.frDestino)
        Me.SSTab3_TabPage0.Controls.Add(Me.lblCargo)
        Me.SSTab3_TabPage0.Controls.Add(Me.Label6)
        Me.SSTab3_TabPage0.Controls.Add(Me.Label4)
        Me.SSTab3_TabPage0.Controls.Add(Me.lblGrupo)
        Me.SSTab3_TabPage0.Controls.Add(Me.Label8)
        Me.SSTab3_TabPage0.Controls.Add(Me.Label9)
        Me.SSTab3_TabPage0.Controls.Add(Me.lblClasse)
        Me.SSTab3_TabPage0.Controls.Add(Me.Label17)
        Me.SSTab3_TabPage0.Controls.Add(Me.lblNivel)
        Me.SSTab3_TabPage0.Controls.Add(Me.Label10)
        Me.SSTab3_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab3_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab3_TabPage0.Name = "SSTab3_TabPage0"
        Me.SSTab3_TabPage0.Size = New System.Drawing.Size(534, 331)
        Me.SSTab3_TabPage0.TabIndex = 0
        Me.SSTab3_TabPage0.Text = "Geral"
        '
        'txeDataAltOriginal
        '
        Me.txeDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAltOriginal.HidePromptOnLeave = True
        Me.txeDataAltOriginal.Location = New System.Drawing.Point(441, 72)
        Me.txeDataAltOriginal.Mask = "##/##/####"
        Me.txeDataAltOriginal.Name = "txeDataAltOriginal"
        Me.txeDataAltOriginal.ResetOnPrompt = False
        Me.txeDataAltOriginal.ResetOnSpace = False
        Me.txeDataAltOriginal.Size = New System.Drawing.Size(85, 20)
        Me.txeDataAltOriginal.TabIndex = 102
        Me.txeDataAltOriginal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDataAltOriginal, "Data de concessão de fato do reajuste.")
        '
        'lblDataAltOriginal
        '
        Me.lblDataAltOriginal.AutoSize = True
        Me.lblDataAltOriginal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataAltOriginal.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAltOriginal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataAltOriginal.Location = New System.Drawing.Point(369, 75)
        Me.lblDataAltOriginal.Name = "lblDataAltOriginal"
        Me.lblDataAltOriginal.Size = New System.Drawing.Size(68, 13)
        Me.lblDataAltOriginal.TabIndex = 103
        Me.lblDataAltOriginal.Text = "Data Original"
        '
        'cmdPList_000
        '
        Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_000.DisabledPicture = CType(resources.GetObject("cmdPList_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_000.Location = New System.Drawing.Point(138, 43)
        Me.cmdPList_000.Name = "cmdPList_000"
        Me.cmdPList_000.Picture = CType(resources.GetObject("cmdPList_000.Picture"), System.Drawing.Image)
        Me.cmdPList_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_000.TabIndex = 77
        Me.cmdPList_000.Text = "..."
        Me.cmdPList_000.UseVisualStyleBackColor = False
        '
        'txValor
        '
        Me.txValor.Enabled = False
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(52, 72)
        Me.txValor.Multiline = True
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(79, 19)
        Me.txValor.TabIndex = 76
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCargo
        '
        Me.txCargo.Enabled = False
        Me.txCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargo.Location = New System.Drawing.Point(52, 44)
        Me.txCargo.Name = "txCargo"
        Me.txCargo.Size = New System.Drawing.Size(83, 20)
        Me.txCargo.TabIndex = 75
        '
        'frTabSal
        '
        Me.frTabSal.BackColor = System.Drawing.SystemColors.Control
        Me.frTabSal.Controls.Add(Me.cbNiveis)
        Me.frTabSal.Controls.Add(Me.Label7)
        Me.frTabSal.Controls.Add(Me.lblTabSalNome)
        Me.frTabSal.Controls.Add(Me.lblTabSal)
        Me.frTabSal.Controls.Add(Me.lblTabSalVig)
        Me.frTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTabSal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTabSal.Location = New System.Drawing.Point(8, 156)
        Me.frTabSal.Name = "frTabSal"
        Me.frTabSal.Size = New System.Drawing.Size(519, 97)
        Me.frTabSal.TabIndex = 69
        Me.frTabSal.TabStop = False
        Me.frTabSal.Text = "Tabela Salarial Pontual Vigente"
        '
        'cbNiveis
        '
        Me.cbNiveis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNiveis.Location = New System.Drawing.Point(52, 44)
        Me.cbNiveis.Name = "cbNiveis"
        Me.cbNiveis.Size = New System.Drawing.Size(149, 21)
        Me.cbNiveis.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbNiveis.TabIndex = 70
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(11, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Níveis"
        '
        'lblTabSalNome
        '
        Me.lblTabSalNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalNome.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalNome.Location = New System.Drawing.Point(100, 22)
        Me.lblTabSalNome.Name = "lblTabSalNome"
        Me.lblTabSalNome.Size = New System.Drawing.Size(240, 13)
        Me.lblTabSalNome.TabIndex = 73
        Me.lblTabSalNome.Text = "TabSal"
        '
        'lblTabSal
        '
        Me.lblTabSal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSal.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSal.Location = New System.Drawing.Point(8, 20)
        Me.lblTabSal.Name = "lblTabSal"
        Me.lblTabSal.Size = New System.Drawing.Size(85, 19)
        Me.lblTabSal.TabIndex = 72
        '
        'lblTabSalVig
        '
        Me.lblTabSalVig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalVig.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTabSalVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalVig.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalVig.Location = New System.Drawing.Point(8, 72)
        Me.lblTabSalVig.Name = "lblTabSalVig"
        Me.lblTabSalVig.Size = New System.Drawing.Size(389, 17)
        Me.lblTabSalVig.TabIndex = 71
        Me.lblTabSalVig.Text = "Vigencia Tab Sal"
        '
        'cbGrupos
        '
        Me.cbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGrupos.Location = New System.Drawing.Point(52, 8)
        Me.cbGrupos.Name = "cbGrupos"
        Me.cbGrupos.Size = New System.Drawing.Size(477, 21)
        Me.cbGrupos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbGrupos.TabIndex = 68
        '
        'frDestino
        '
        Me.frDestino.BackColor = System.Drawing.SystemColors.Control
        Me.frDestino.Controls.Add(Me.txCodLotacao)
        Me.frDestino.Controls.Add(Me.cmdPList_011)
        Me.frDestino.Controls.Add(Me.txCodSind)
        Me.frDestino.Controls.Add(Me.cmdPList_015)
        Me.frDestino.Controls.Add(Me.Label11)
        Me.frDestino.Controls.Add(Me.Label25)
        Me.frDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDestino.Location = New System.Drawing.Point(8, 268)
        Me.frDestino.Name = "frDestino"
        Me.frDestino.Size = New System.Drawing.Size(519, 57)
        Me.frDestino.TabIndex = 61
        Me.frDestino.TabStop = False
        Me.frDestino.Text = "Destino (Informe somente se houver alteração)"
        '
        'txCodLotacao
        '
        Me.txCodLotacao.Enabled = False
        Me.txCodLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotacao.Location = New System.Drawing.Point(12, 32)
        Me.txCodLotacao.MaxLength = 40
        Me.txCodLotacao.Name = "txCodLotacao"
        Me.txCodLotacao.Size = New System.Drawing.Size(173, 20)
        Me.txCodLotacao.TabIndex = 65
        Me.txCodLotacao.TabStop = False
        '
        'cmdPList_011
        '
        Me.cmdPList_011.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_011.DisabledPicture = CType(resources.GetObject("cmdPList_011.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_011.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_011.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_011.Location = New System.Drawing.Point(188, 31)
        Me.cmdPList_011.Name = "cmdPList_011"
        Me.cmdPList_011.Picture = CType(resources.GetObject("cmdPList_011.Picture"), System.Drawing.Image)
        Me.cmdPList_011.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_011.TabIndex = 64
        Me.cmdPList_011.Text = "..."
        Me.cmdPList_011.UseVisualStyleBackColor = False
        '
        'txCodSind
        '
        Me.txCodSind.Enabled = False
        Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSind.Location = New System.Drawing.Point(312, 32)
        Me.txCodSind.Name = "txCodSind"
        Me.txCodSind.Size = New System.Drawing.Size(101, 20)
        Me.txCodSind.TabIndex = 63
        Me.txCodSind.TabStop = False
        '
        'cmdPList_015
        '
        Me.cmdPList_015.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_015.DisabledPicture = CType(resources.GetObject("cmdPList_015.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_015.Location = New System.Drawing.Point(416, 31)
        Me.cmdPList_015.Name = "cmdPList_015"
        Me.cmdPList_015.Picture = CType(resources.GetObject("cmdPList_015.Picture"), System.Drawing.Image)
        Me.cmdPList_015.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_015.TabIndex = 62
        Me.cmdPList_015.Text = "..."
        Me.cmdPList_015.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(9, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 67
        Me.Label11.Text = "Lotaçao"
        '
        'Label25
        '
        Me.Label25.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Window
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(309, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 66
        Me.Label25.Text = "Sindicato"
        '
        'lblCargo
        '
        Me.lblCargo.AutoSize = True
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.Color.Blue
        Me.lblCargo.Location = New System.Drawing.Point(164, 48)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(45, 13)
        Me.lblCargo.TabIndex = 87
        Me.lblCargo.Text = "lblCargo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 86
        Me.Label6.Text = "Salário"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Cargo"
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupo.Location = New System.Drawing.Point(52, 100)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(474, 17)
        Me.lblGrupo.TabIndex = 84
        Me.lblGrupo.Text = "Grupo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(13, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "Grupo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(11, 124)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 82
        Me.Label9.Text = "Classe"
        '
        'lblClasse
        '
        Me.lblClasse.BackColor = System.Drawing.SystemColors.Control
        Me.lblClasse.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblClasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasse.ForeColor = System.Drawing.Color.Blue
        Me.lblClasse.Location = New System.Drawing.Point(52, 124)
        Me.lblClasse.Name = "lblClasse"
        Me.lblClasse.Size = New System.Drawing.Size(79, 17)
        Me.lblClasse.TabIndex = 81
        Me.lblClasse.Text = "Classe"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(155, 125)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 80
        Me.Label17.Text = "Nível"
        '
        'lblNivel
        '
        Me.lblNivel.BackColor = System.Drawing.SystemColors.Control
        Me.lblNivel.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivel.ForeColor = System.Drawing.Color.Blue
        Me.lblNivel.Location = New System.Drawing.Point(192, 124)
        Me.lblNivel.Name = "lblNivel"
        Me.lblNivel.Size = New System.Drawing.Size(45, 17)
        Me.lblNivel.TabIndex = 79
        Me.lblNivel.Text = "Nivel"
        Me.lblNivel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 78
        Me.Label10.Text = "Grupos"
        '
        'SSTab3_TabPage1
        '
        Me.SSTab3_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab3_TabPage1.Controls.Add(Me.Label40)
        Me.SSTab3_TabPage1.Controls.Add(Me.Label39)
        Me.SSTab3_TabPage1.Controls.Add(Me.Label29)
        Me.SSTab3_TabPage1.Controls.Add(Me.txeDataDocumento)
        Me.SSTab3_TabPage1.Controls.Add(Me.txNumeroDocumento)
        Me.SSTab3_TabPage1.Controls.Add(Me.Frame3)
        Me.SSTab3_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab3_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab3_TabPage1.Name = "SSTab3_TabPage1"
        Me.SSTab3_TabPage1.Size = New System.Drawing.Size(534, 331)
        Me.SSTab3_TabPage1.TabIndex = 1
        Me.SSTab3_TabPage1.Text = "Documentos"
        '
        'Label40
        '
        Me.Label40.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Window
        Me.Label40.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label40.Location = New System.Drawing.Point(8, 23)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(117, 13)
        Me.Label40.TabIndex = 97
        Me.Label40.Text = "Número do Documento"
        '
        'Label39
        '
        Me.Label39.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Window
        Me.Label39.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label39.Location = New System.Drawing.Point(357, 23)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 13)
        Me.Label39.TabIndex = 98
        Me.Label39.Text = "Data"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Blue
        Me.Label29.Location = New System.Drawing.Point(8, 252)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(467, 13)
        Me.Label29.TabIndex = 99
        Me.Label29.Text = "* Esta guia é preenchida somente quando houver alteração salarial para o colabora" & _
    "dor informado."
        '
        'txeDataDocumento
        '
        Me.txeDataDocumento.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataDocumento.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataDocumento.HidePromptOnLeave = True
        Me.txeDataDocumento.Location = New System.Drawing.Point(390, 20)
        Me.txeDataDocumento.Mask = "##/##/####"
        Me.txeDataDocumento.Name = "txeDataDocumento"
        Me.txeDataDocumento.ResetOnPrompt = False
        Me.txeDataDocumento.ResetOnSpace = False
        Me.txeDataDocumento.Size = New System.Drawing.Size(77, 20)
        Me.txeDataDocumento.TabIndex = 96
        Me.txeDataDocumento.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txNumeroDocumento
        '
        Me.txNumeroDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNumeroDocumento.Location = New System.Drawing.Point(128, 20)
        Me.txNumeroDocumento.MaxLength = 40
        Me.txNumeroDocumento.Name = "txNumeroDocumento"
        Me.txNumeroDocumento.Size = New System.Drawing.Size(221, 20)
        Me.txNumeroDocumento.TabIndex = 88
        Me.txNumeroDocumento.TabStop = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txtObservacaoDoc)
        Me.Frame3.Controls.Add(Me.cmdPList_016)
        Me.Frame3.Controls.Add(Me.txTipoDocumento)
        Me.Frame3.Controls.Add(Me.Label38)
        Me.Frame3.Controls.Add(Me.Label37)
        Me.Frame3.Controls.Add(Me.lblTipoDocumento)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(5, 56)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(521, 189)
        Me.Frame3.TabIndex = 89
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Detalhamento da Alteração de Salário"
        '
        'txtObservacaoDoc
        '
        Me.txtObservacaoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtObservacaoDoc.Location = New System.Drawing.Point(8, 83)
        Me.txtObservacaoDoc.MaxLength = 250
        Me.txtObservacaoDoc.Multiline = True
        Me.txtObservacaoDoc.Name = "txtObservacaoDoc"
        Me.txtObservacaoDoc.Size = New System.Drawing.Size(505, 97)
        Me.txtObservacaoDoc.TabIndex = 92
        '
        'cmdPList_016
        '
        Me.cmdPList_016.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_016.DisabledPicture = CType(resources.GetObject("cmdPList_016.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_016.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_016.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_016.Location = New System.Drawing.Point(48, 39)
        Me.cmdPList_016.Name = "cmdPList_016"
        Me.cmdPList_016.Picture = CType(resources.GetObject("cmdPList_016.Picture"), System.Drawing.Image)
        Me.cmdPList_016.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_016.TabIndex = 91
        Me.cmdPList_016.Text = "..."
        Me.cmdPList_016.UseVisualStyleBackColor = False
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
        Me.txTipoDocumento.TabIndex = 90
        Me.txTipoDocumento.TabStop = False
        '
        'Label38
        '
        Me.Label38.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Window
        Me.Label38.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label38.Location = New System.Drawing.Point(5, 23)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(101, 13)
        Me.Label38.TabIndex = 95
        Me.Label38.Text = "Tipo de Documento"
        '
        'Label37
        '
        Me.Label37.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Window
        Me.Label37.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label37.Location = New System.Drawing.Point(6, 66)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(65, 13)
        Me.Label37.TabIndex = 94
        Me.Label37.Text = "Observação"
        '
        'lblTipoDocumento
        '
        Me.lblTipoDocumento.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoDocumento.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblTipoDocumento.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoDocumento.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoDocumento.Location = New System.Drawing.Point(73, 43)
        Me.lblTipoDocumento.Name = "lblTipoDocumento"
        Me.lblTipoDocumento.Size = New System.Drawing.Size(444, 16)
        Me.lblTipoDocumento.TabIndex = 93
        Me.lblTipoDocumento.Text = "lblTipoDocumento"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.frTabSalRef)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(549, 370)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Referência"
        '
        'frTabSalRef
        '
        Me.frTabSalRef.BackColor = System.Drawing.SystemColors.Control
        Me.frTabSalRef.Controls.Add(Me.optTipo_001)
        Me.frTabSalRef.Controls.Add(Me.optTipo_000)
        Me.frTabSalRef.Controls.Add(Me.grDistr)
        Me.frTabSalRef.Controls.Add(Me.Label3)
        Me.frTabSalRef.Controls.Add(Me.lblIndiceRTG)
        Me.frTabSalRef.Controls.Add(Me.lblDenomTbRef)
        Me.frTabSalRef.Controls.Add(Me.Label16)
        Me.frTabSalRef.Controls.Add(Me.lblCodTabRef)
        Me.frTabSalRef.Controls.Add(Me.lblTabRefVig)
        Me.frTabSalRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTabSalRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTabSalRef.Location = New System.Drawing.Point(16, 20)
        Me.frTabSalRef.Name = "frTabSalRef"
        Me.frTabSalRef.Size = New System.Drawing.Size(521, 321)
        Me.frTabSalRef.TabIndex = 5
        Me.frTabSalRef.TabStop = False
        Me.frTabSalRef.Text = "Tabela Salarial de Referência"
        '
        'optTipo_001
        '
        Me.optTipo_001.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_001.Location = New System.Drawing.Point(162, 92)
        Me.optTipo_001.Name = "optTipo_001"
        Me.optTipo_001.Size = New System.Drawing.Size(84, 16)
        Me.optTipo_001.TabIndex = 15
        Me.optTipo_001.TabStop = True
        Me.optTipo_001.Text = "Índice RTG"
        Me.optTipo_001.UseVisualStyleBackColor = False
        '
        'optTipo_000
        '
        Me.optTipo_000.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_000.Location = New System.Drawing.Point(26, 92)
        Me.optTipo_000.Name = "optTipo_000"
        Me.optTipo_000.Size = New System.Drawing.Size(128, 16)
        Me.optTipo_000.TabIndex = 14
        Me.optTipo_000.TabStop = True
        Me.optTipo_000.Text = "Faixas de Min e Max"
        Me.optTipo_000.UseVisualStyleBackColor = False
        '
        'grDistr
        '
        Me.grDistr.AllowBigSelection = False
        Me.grDistr.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grDistr.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grDistr.BackColorBkg = System.Drawing.Color.Empty
        Me.grDistr.BackColorFixed = System.Drawing.Color.Empty
        Me.grDistr.BackColorSel = System.Drawing.Color.Empty
        Me.grDistr.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grDistr.Cols = 4
        Me.grDistr.FixedCols = 0
        Me.grDistr.FixedRows = 0
        Me.grDistr.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grDistr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grDistr.ForeColorFixed = System.Drawing.Color.Empty
        Me.grDistr.ForeColorSel = System.Drawing.Color.Empty
        Me.grDistr.FormatString = Nothing
        Me.grDistr.GridColor = System.Drawing.Color.Empty
        Me.grDistr.GridColorFixed = System.Drawing.Color.Empty
        Me.grDistr.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grDistr.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grDistr.GridLineWidth = 0
        Me.grDistr.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grDistr.Location = New System.Drawing.Point(24, 112)
        Me.grDistr.Name = "grDistr"
        Me.grDistr.Redraw = False
        Me.grDistr.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grDistr.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grDistr.Size = New System.Drawing.Size(481, 201)
        Me.grDistr.TabIndex = 13
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(316, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "%"
        '
        'lblIndiceRTG
        '
        Me.lblIndiceRTG.BackColor = System.Drawing.SystemColors.Control
        Me.lblIndiceRTG.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblIndiceRTG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndiceRTG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndiceRTG.Location = New System.Drawing.Point(249, 92)
        Me.lblIndiceRTG.Name = "lblIndiceRTG"
        Me.lblIndiceRTG.Size = New System.Drawing.Size(63, 17)
        Me.lblIndiceRTG.TabIndex = 16
        Me.lblIndiceRTG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDenomTbRef
        '
        Me.lblDenomTbRef.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenomTbRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomTbRef.ForeColor = System.Drawing.Color.Blue
        Me.lblDenomTbRef.Location = New System.Drawing.Point(116, 27)
        Me.lblDenomTbRef.Name = "lblDenomTbRef"
        Me.lblDenomTbRef.Size = New System.Drawing.Size(265, 13)
        Me.lblDenomTbRef.TabIndex = 9
        Me.lblDenomTbRef.Text = "Tabela"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(124, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1, 5)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Label16"
        '
        'lblCodTabRef
        '
        Me.lblCodTabRef.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodTabRef.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblCodTabRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTabRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodTabRef.Location = New System.Drawing.Point(28, 24)
        Me.lblCodTabRef.Name = "lblCodTabRef"
        Me.lblCodTabRef.Size = New System.Drawing.Size(79, 19)
        Me.lblCodTabRef.TabIndex = 7
        '
        'lblTabRefVig
        '
        Me.lblTabRefVig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabRefVig.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTabRefVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabRefVig.ForeColor = System.Drawing.Color.Blue
        Me.lblTabRefVig.Location = New System.Drawing.Point(28, 56)
        Me.lblTabRefVig.Name = "lblTabRefVig"
        Me.lblTabRefVig.Size = New System.Drawing.Size(474, 19)
        Me.lblTabRefVig.TabIndex = 6
        Me.lblTabRefVig.Text = "Vigencia Tab Ref"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.grCot)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label5)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(549, 370)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Gratificações"
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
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
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 16)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(530, 293)
        Me.grCot.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 312)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(521, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Mais de uma Gratificação vinculada a mesma Rubrica terão seus valores somados dur" & _
    "ante o cálculo da folha"
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdConsulta)
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdLimpa)
        Me.SSTab1_TabPage3.Controls.Add(Me.TVProg)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(549, 370)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Programação"
        '
        'cmdConsulta
        '
        Me.cmdConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConsulta.Enabled = False
        Me.cmdConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConsulta.Location = New System.Drawing.Point(328, 320)
        Me.cmdConsulta.Name = "cmdConsulta"
        Me.cmdConsulta.Size = New System.Drawing.Size(104, 22)
        Me.cmdConsulta.TabIndex = 21
        Me.cmdConsulta.Text = "&Consulta"
        Me.cmdConsulta.UseVisualStyleBackColor = False
        '
        'cmdLimpa
        '
        Me.cmdLimpa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpa.Location = New System.Drawing.Point(164, 320)
        Me.cmdLimpa.Name = "cmdLimpa"
        Me.cmdLimpa.Size = New System.Drawing.Size(156, 22)
        Me.cmdLimpa.TabIndex = 20
        Me.cmdLimpa.Text = "Limpa programação passada"
        Me.cmdLimpa.UseVisualStyleBackColor = False
        '
        'TVProg
        '
        Me.TVProg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TVProg.Indent = 38
        Me.TVProg.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwAutomatic
        Me.TVProg.Location = New System.Drawing.Point(8, 12)
        Me.TVProg.Name = "TVProg"
        Me.TVProg.ShowRootLines = False
        Me.TVProg.Size = New System.Drawing.Size(525, 297)
        Me.TVProg.TabIndex = 19
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage4.Controls.Add(Me.Frame)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(549, 370)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Complementos"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txAvalDesemp)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 192)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(525, 143)
        Me.Frame1.TabIndex = 24
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Avaliação de Desempenho"
        '
        'txAvalDesemp
        '
        Me.txAvalDesemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txAvalDesemp.Location = New System.Drawing.Point(20, 24)
        Me.txAvalDesemp.MaxLength = 1490
        Me.txAvalDesemp.Multiline = True
        Me.txAvalDesemp.Name = "txAvalDesemp"
        Me.txAvalDesemp.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txAvalDesemp.Size = New System.Drawing.Size(493, 107)
        Me.txAvalDesemp.TabIndex = 25
        Me.txAvalDesemp.Text = " "
        '
        'Frame
        '
        Me.Frame.BackColor = System.Drawing.SystemColors.Control
        Me.Frame.Controls.Add(Me.txLogPess)
        Me.Frame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame.Location = New System.Drawing.Point(12, 18)
        Me.Frame.Name = "Frame"
        Me.Frame.Size = New System.Drawing.Size(525, 143)
        Me.Frame.TabIndex = 22
        Me.Frame.TabStop = False
        Me.Frame.Text = "Logística de Pessoal"
        '
        'txLogPess
        '
        Me.txLogPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLogPess.Location = New System.Drawing.Point(18, 24)
        Me.txLogPess.MaxLength = 1490
        Me.txLogPess.Multiline = True
        Me.txLogPess.Name = "txLogPess"
        Me.txLogPess.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txLogPess.Size = New System.Drawing.Size(493, 107)
        Me.txLogPess.TabIndex = 23
        Me.txLogPess.Text = " "
        '
        'Line1
        '
        Me.Line1.Container = Me.SSTab3_TabPage0
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 240.0!
        Me.Line1.X2 = 7920.0!
        Me.Line1.Y1 = 544.5454!
        Me.Line1.Y2 = 544.5454!
        '
        'Line2
        '
        Me.Line2.Container = Me.SSTab1_TabPage4
        Me.Line2.Name = "Line2"
        Me.Line2.Name6 = "Line2"
        Me.Line2.ParentForm = Me
        Me.Line2.X1 = 180.0!
        Me.Line2.X2 = 8040.0!
        Me.Line2.Y1 = 2674.545!
        Me.Line2.Y2 = 2674.545!
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label2)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(1005, 49)
        Me.Picture1.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Manutenção Individual"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(32, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(238, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Manutenção de Cargos, Salários e Gratificações."
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(2, 92)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(557, 76)
        Me.CRMATR1.TabIndex = 0
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(568, 464)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 19
        '
        'f76ManutSalarialIndivNew
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(1005, 577)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdicaoGrat)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.PL1)
        Me.HelpContextID = 30202000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ManutSalarialIndivNew"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Salários"
        Me.frEdicaoGrat.ResumeLayout(False)
        CType(Me.SSTab2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab2.ResumeLayout(False)
        Me.SSTab2_TabPage0.ResumeLayout(False)
        Me.SSTab2_TabPage0.PerformLayout()
        Me.SSTab2_TabPage1.ResumeLayout(False)
        Me.SSTab2_TabPage1.PerformLayout()
        Me.SSTab2_TabPage2.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        CType(Me.SSTab3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab3.ResumeLayout(False)
        Me.SSTab3_TabPage0.ResumeLayout(False)
        Me.SSTab3_TabPage0.PerformLayout()
        Me.frTabSal.ResumeLayout(False)
        Me.frTabSal.PerformLayout()
        Me.frDestino.ResumeLayout(False)
        Me.frDestino.PerformLayout()
        Me.SSTab3_TabPage1.ResumeLayout(False)
        Me.SSTab3_TabPage1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frTabSalRef.ResumeLayout(False)
        Me.frTabSalRef.PerformLayout()
        CType(Me.grDistr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
