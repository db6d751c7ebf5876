Partial Class f76ManutSalarialIndiv
    Inherits VBLibrary.VB6Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ManutSalarialIndiv))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Line1 = New VBLibrary.VB6Line()
        Me.Line2 = New VBLibrary.VB6Line()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.PL1 = New CRPLst80.PL()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.txeDataAltOriginal = New VBLibrary.VB6MaskEdBox()
        Me.lblTipoStep = New VBLibrary.VB6Label()
        Me.VB6Label2 = New VBLibrary.VB6Label()
        Me.lblDataAltOriginal = New VBLibrary.VB6Label()
        Me.frDestino = New VBLibrary.VB6Frame()
        Me.cmdPList_015 = New VBLibrary.VB6CommandButton()
        Me.txCodSind = New VBLibrary.VB6TextBox()
        Me.cmdPList_011 = New VBLibrary.VB6CommandButton()
        Me.txCodLotacao = New VBLibrary.VB6TextBox()
        Me.Label25 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.cbGrupos = New VBLibrary.VB6ComboBox()
        Me.frTabSal = New VBLibrary.VB6Frame()
        Me.cbNiveis = New VBLibrary.VB6ComboBox()
        Me.lblTabSalVig = New VBLibrary.VB6Label()
        Me.lblTabSal = New VBLibrary.VB6Label()
        Me.lblTabSalNome = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.txCargo = New VBLibrary.VB6TextBox()
        Me.txValor = New VBLibrary.VB6TextBox()
        Me.cmdPList_000 = New VBLibrary.VB6CommandButton()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.lblNivel = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.lblClasse = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.lblGrupo = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.lblCargo = New VBLibrary.VB6Label()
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
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label19 = New VBLibrary.VB6Label()
        Me.Label20 = New VBLibrary.VB6Label()
        Me.Label21 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.Label23 = New VBLibrary.VB6Label()
        Me.Label24 = New VBLibrary.VB6Label()
        Me.cmdPList_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPList_002 = New VBLibrary.VB6CommandButton()
        Me.cmdPList_001 = New VBLibrary.VB6CommandButton()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.txValorGratif = New VBLibrary.VB6TextBox()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.txCodGratif = New VBLibrary.VB6TextBox()
        Me.txDtVig = New VBLibrary.VB6TextBox()
        Me.txCodTab = New VBLibrary.VB6TextBox()
        Me.frEdicaoGrat = New VBLibrary.VB6Frame()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frDestino.SuspendLayout()
        Me.frTabSal.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frTabSalRef.SuspendLayout()
        CType(Me.grDistr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage2.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame.SuspendLayout()
        Me.frEdicaoGrat.SuspendLayout()
        Me.SuspendLayout()
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 53)
        Me.CRTBAR1.Margin = New System.Windows.Forms.Padding(4)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(422, 39)
        Me.CRTBAR1.TabIndex = 52
        '
        'Line1
        '
        Me.Line1.Container = Me
        Me.Line1.Name = "Line1"
        Me.Line1.Name6 = "Line1"
        Me.Line1.ParentForm = Me
        Me.Line1.X1 = 240.0!
        Me.Line1.X2 = 5880.0!
        Me.Line1.Y1 = 604.5454!
        Me.Line1.Y2 = 604.5454!
        '
        'Line2
        '
        Me.Line2.Container = Me
        Me.Line2.Name = "Line2"
        Me.Line2.Name6 = "Line2"
        Me.Line2.ParentForm = Me
        Me.Line2.X1 = 180.0!
        Me.Line2.X2 = 5760.0!
        Me.Line2.Y1 = 2194.545!
        Me.Line2.Y2 = 2194.545!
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
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(422, 53)
        Me.Picture1.TabIndex = 44
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(18, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Manutenção Individual"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(48, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(238, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Manutenção de Cargos, Salários e Gratificações."
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(6, 92)
        Me.CRMATR1.Margin = New System.Windows.Forms.Padding(4)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(406, 95)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(406, 95)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(406, 95)
        Me.CRMATR1.TabIndex = 0
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(636, 168)
        Me.PL1.Margin = New System.Windows.Forms.Padding(4)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 53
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
        Me.SSTab1.Location = New System.Drawing.Point(12, 182)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(405, 341)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0S
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 54
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.txeDataAltOriginal)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblTipoStep)
        Me.SSTab1_TabPage0.Controls.Add(Me.VB6Label2)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblDataAltOriginal)
        Me.SSTab1_TabPage0.Controls.Add(Me.frDestino)
        Me.SSTab1_TabPage0.Controls.Add(Me.cbGrupos)
        Me.SSTab1_TabPage0.Controls.Add(Me.frTabSal)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCargo)
        Me.SSTab1_TabPage0.Controls.Add(Me.txValor)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPList_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblNivel)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label17)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblClasse)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label9)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label8)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblGrupo)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label4)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblCargo)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(397, 313)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cargo/Salário"
        '
        'txeDataAltOriginal
        '
        Me.txeDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAltOriginal.HidePromptOnLeave = True
        Me.txeDataAltOriginal.Location = New System.Drawing.Point(304, 135)
        Me.txeDataAltOriginal.Mask = "##/##/####"
        Me.txeDataAltOriginal.Name = "txeDataAltOriginal"
        Me.txeDataAltOriginal.ResetOnPrompt = False
        Me.txeDataAltOriginal.ResetOnSpace = False
        Me.txeDataAltOriginal.Size = New System.Drawing.Size(85, 20)
        Me.txeDataAltOriginal.TabIndex = 72
        Me.txeDataAltOriginal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDataAltOriginal, "Data de concessão de fato do reajuste.")
        '
        'lblTipoStep
        '
        Me.lblTipoStep.BackColor = System.Drawing.SystemColors.Control
        Me.lblTipoStep.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTipoStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTipoStep.ForeColor = System.Drawing.Color.Blue
        Me.lblTipoStep.Location = New System.Drawing.Point(248, 128)
        Me.lblTipoStep.Name = "lblTipoStep"
        Me.lblTipoStep.Size = New System.Drawing.Size(48, 17)
        Me.lblTipoStep.TabIndex = 74
        Me.lblTipoStep.Text = "Fixo"
        '
        'VB6Label2
        '
        Me.VB6Label2.AutoSize = True
        Me.VB6Label2.BackColor = System.Drawing.SystemColors.Control
        Me.VB6Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VB6Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.VB6Label2.Location = New System.Drawing.Point(216, 129)
        Me.VB6Label2.Name = "VB6Label2"
        Me.VB6Label2.Size = New System.Drawing.Size(29, 13)
        Me.VB6Label2.TabIndex = 73
        Me.VB6Label2.Text = "Step"
        '
        'lblDataAltOriginal
        '
        Me.lblDataAltOriginal.AutoSize = True
        Me.lblDataAltOriginal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataAltOriginal.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAltOriginal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataAltOriginal.Location = New System.Drawing.Point(300, 119)
        Me.lblDataAltOriginal.Name = "lblDataAltOriginal"
        Me.lblDataAltOriginal.Size = New System.Drawing.Size(68, 13)
        Me.lblDataAltOriginal.TabIndex = 71
        Me.lblDataAltOriginal.Text = "Data Original"
        '
        'frDestino
        '
        Me.frDestino.BackColor = System.Drawing.SystemColors.Control
        Me.frDestino.Controls.Add(Me.cmdPList_015)
        Me.frDestino.Controls.Add(Me.txCodSind)
        Me.frDestino.Controls.Add(Me.cmdPList_011)
        Me.frDestino.Controls.Add(Me.txCodLotacao)
        Me.frDestino.Controls.Add(Me.Label25)
        Me.frDestino.Controls.Add(Me.Label11)
        Me.frDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDestino.Location = New System.Drawing.Point(8, 252)
        Me.frDestino.Name = "frDestino"
        Me.frDestino.Size = New System.Drawing.Size(385, 57)
        Me.frDestino.TabIndex = 58
        Me.frDestino.TabStop = False
        Me.frDestino.Text = "Destino (Informe somente se houver alteração)"
        '
        'cmdPList_015
        '
        Me.cmdPList_015.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_015.DisabledPicture = CType(resources.GetObject("cmdPList_015.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_015.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_015.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_015.Location = New System.Drawing.Point(344, 31)
        Me.cmdPList_015.Name = "cmdPList_015"
        Me.cmdPList_015.Picture = CType(resources.GetObject("cmdPList_015.Picture"), System.Drawing.Image)
        Me.cmdPList_015.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_015.TabIndex = 64
        Me.cmdPList_015.Text = "..."
        Me.cmdPList_015.UseVisualStyleBackColor = False
        '
        'txCodSind
        '
        Me.txCodSind.Enabled = False
        Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSind.Location = New System.Drawing.Point(272, 32)
        Me.txCodSind.Name = "txCodSind"
        Me.txCodSind.Size = New System.Drawing.Size(69, 20)
        Me.txCodSind.TabIndex = 62
        Me.txCodSind.TabStop = False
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
        Me.cmdPList_011.TabIndex = 61
        Me.cmdPList_011.Text = "..."
        Me.cmdPList_011.UseVisualStyleBackColor = False
        '
        'txCodLotacao
        '
        Me.txCodLotacao.Enabled = False
        Me.txCodLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLotacao.Location = New System.Drawing.Point(12, 32)
        Me.txCodLotacao.MaxLength = 40
        Me.txCodLotacao.Name = "txCodLotacao"
        Me.txCodLotacao.Size = New System.Drawing.Size(173, 20)
        Me.txCodLotacao.TabIndex = 59
        Me.txCodLotacao.TabStop = False
        '
        'Label25
        '
        Me.Label25.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Window
        Me.Label25.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label25.Location = New System.Drawing.Point(269, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 13)
        Me.Label25.TabIndex = 63
        Me.Label25.Text = "Sindicato"
        '
        'Label11
        '
        Me.Label11.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Window
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label11.Location = New System.Drawing.Point(9, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Lotação"
        '
        'cbGrupos
        '
        Me.cbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGrupos.Location = New System.Drawing.Point(52, 12)
        Me.cbGrupos.Name = "cbGrupos"
        Me.cbGrupos.Size = New System.Drawing.Size(333, 21)
        Me.cbGrupos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbGrupos.TabIndex = 56
        '
        'frTabSal
        '
        Me.frTabSal.BackColor = System.Drawing.SystemColors.Control
        Me.frTabSal.Controls.Add(Me.cbNiveis)
        Me.frTabSal.Controls.Add(Me.lblTabSalVig)
        Me.frTabSal.Controls.Add(Me.lblTabSal)
        Me.frTabSal.Controls.Add(Me.lblTabSalNome)
        Me.frTabSal.Controls.Add(Me.Label7)
        Me.frTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTabSal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTabSal.Location = New System.Drawing.Point(8, 152)
        Me.frTabSal.Name = "frTabSal"
        Me.frTabSal.Size = New System.Drawing.Size(385, 97)
        Me.frTabSal.TabIndex = 8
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
        Me.cbNiveis.TabIndex = 9
        '
        'lblTabSalVig
        '
        Me.lblTabSalVig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalVig.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTabSalVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalVig.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalVig.Location = New System.Drawing.Point(8, 72)
        Me.lblTabSalVig.Name = "lblTabSalVig"
        Me.lblTabSalVig.Size = New System.Drawing.Size(365, 17)
        Me.lblTabSalVig.TabIndex = 17
        Me.lblTabSalVig.Text = "Vigencia Tab Sal"
        '
        'lblTabSal
        '
        Me.lblTabSal.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSal.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSal.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSal.Location = New System.Drawing.Point(8, 20)
        Me.lblTabSal.Name = "lblTabSal"
        Me.lblTabSal.Size = New System.Drawing.Size(85, 19)
        Me.lblTabSal.TabIndex = 12
        '
        'lblTabSalNome
        '
        Me.lblTabSalNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalNome.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalNome.Location = New System.Drawing.Point(100, 22)
        Me.lblTabSalNome.Name = "lblTabSalNome"
        Me.lblTabSalNome.Size = New System.Drawing.Size(240, 13)
        Me.lblTabSalNome.TabIndex = 11
        Me.lblTabSalNome.Text = "TabSal"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Níveis"
        '
        'txCargo
        '
        Me.txCargo.Enabled = False
        Me.txCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargo.Location = New System.Drawing.Point(52, 43)
        Me.txCargo.Name = "txCargo"
        Me.txCargo.Size = New System.Drawing.Size(83, 20)
        Me.txCargo.TabIndex = 4
        '
        'txValor
        '
        Me.txValor.Enabled = False
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(52, 71)
        Me.txValor.Multiline = True
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(79, 19)
        Me.txValor.TabIndex = 3
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdPList_000
        '
        Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_000.DisabledPicture = CType(resources.GetObject("cmdPList_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_000.Location = New System.Drawing.Point(138, 42)
        Me.cmdPList_000.Name = "cmdPList_000"
        Me.cmdPList_000.Picture = CType(resources.GetObject("cmdPList_000.Picture"), System.Drawing.Image)
        Me.cmdPList_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_000.TabIndex = 2
        Me.cmdPList_000.Text = "..."
        Me.cmdPList_000.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(7, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "Grupos"
        '
        'lblNivel
        '
        Me.lblNivel.BackColor = System.Drawing.SystemColors.Control
        Me.lblNivel.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivel.ForeColor = System.Drawing.Color.Blue
        Me.lblNivel.Location = New System.Drawing.Point(172, 128)
        Me.lblNivel.Name = "lblNivel"
        Me.lblNivel.Size = New System.Drawing.Size(37, 17)
        Me.lblNivel.TabIndex = 19
        Me.lblNivel.Text = "Nivel"
        Me.lblNivel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(136, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Nível"
        '
        'lblClasse
        '
        Me.lblClasse.BackColor = System.Drawing.SystemColors.Control
        Me.lblClasse.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblClasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasse.ForeColor = System.Drawing.Color.Blue
        Me.lblClasse.Location = New System.Drawing.Point(52, 128)
        Me.lblClasse.Name = "lblClasse"
        Me.lblClasse.Size = New System.Drawing.Size(79, 17)
        Me.lblClasse.TabIndex = 16
        Me.lblClasse.Text = "Classe"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(11, 130)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Classe"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(36, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Grupo"
        '
        'lblGrupo
        '
        Me.lblGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupo.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupo.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupo.Location = New System.Drawing.Point(52, 99)
        Me.lblGrupo.Name = "lblGrupo"
        Me.lblGrupo.Size = New System.Drawing.Size(341, 17)
        Me.lblGrupo.TabIndex = 13
        Me.lblGrupo.Text = "Grupo"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(14, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Cargo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(39, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Salário"
        '
        'lblCargo
        '
        Me.lblCargo.AutoSize = True
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.Color.Blue
        Me.lblCargo.Location = New System.Drawing.Point(167, 47)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(35, 13)
        Me.lblCargo.TabIndex = 5
        Me.lblCargo.Text = "Cargo"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.frTabSalRef)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(397, 313)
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
        Me.frTabSalRef.Location = New System.Drawing.Point(8, 12)
        Me.frTabSalRef.Name = "frTabSalRef"
        Me.frTabSalRef.Size = New System.Drawing.Size(385, 289)
        Me.frTabSalRef.TabIndex = 39
        Me.frTabSalRef.TabStop = False
        Me.frTabSalRef.Text = "Tabela Salarial de Referência"
        '
        'optTipo_001
        '
        Me.optTipo_001.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_001.Location = New System.Drawing.Point(148, 92)
        Me.optTipo_001.Name = "optTipo_001"
        Me.optTipo_001.Size = New System.Drawing.Size(81, 16)
        Me.optTipo_001.TabIndex = 49
        Me.optTipo_001.TabStop = True
        Me.optTipo_001.Text = "Índice RTG"
        Me.optTipo_001.UseVisualStyleBackColor = False
        '
        'optTipo_000
        '
        Me.optTipo_000.BackColor = System.Drawing.SystemColors.Control
        Me.optTipo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTipo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTipo_000.Location = New System.Drawing.Point(12, 92)
        Me.optTipo_000.Name = "optTipo_000"
        Me.optTipo_000.Size = New System.Drawing.Size(125, 16)
        Me.optTipo_000.TabIndex = 48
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
        Me.grDistr.GridLineWidth = CType(0, Short)
        Me.grDistr.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grDistr.Location = New System.Drawing.Point(12, 112)
        Me.grDistr.Name = "grDistr"
        Me.grDistr.Redraw = False
        Me.grDistr.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
        Me.grDistr.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grDistr.Size = New System.Drawing.Size(361, 161)
        Me.grDistr.TabIndex = 47
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(300, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "%"
        '
        'lblIndiceRTG
        '
        Me.lblIndiceRTG.BackColor = System.Drawing.SystemColors.Control
        Me.lblIndiceRTG.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblIndiceRTG.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIndiceRTG.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblIndiceRTG.Location = New System.Drawing.Point(232, 92)
        Me.lblIndiceRTG.Name = "lblIndiceRTG"
        Me.lblIndiceRTG.Size = New System.Drawing.Size(63, 17)
        Me.lblIndiceRTG.TabIndex = 50
        Me.lblIndiceRTG.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDenomTbRef
        '
        Me.lblDenomTbRef.BackColor = System.Drawing.SystemColors.Control
        Me.lblDenomTbRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenomTbRef.ForeColor = System.Drawing.Color.Blue
        Me.lblDenomTbRef.Location = New System.Drawing.Point(100, 24)
        Me.lblDenomTbRef.Name = "lblDenomTbRef"
        Me.lblDenomTbRef.Size = New System.Drawing.Size(265, 13)
        Me.lblDenomTbRef.TabIndex = 43
        Me.lblDenomTbRef.Text = "Tabela"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(108, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(1, 5)
        Me.Label16.TabIndex = 42
        Me.Label16.Text = "Label16"
        '
        'lblCodTabRef
        '
        Me.lblCodTabRef.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodTabRef.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblCodTabRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTabRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodTabRef.Location = New System.Drawing.Point(12, 24)
        Me.lblCodTabRef.Name = "lblCodTabRef"
        Me.lblCodTabRef.Size = New System.Drawing.Size(79, 19)
        Me.lblCodTabRef.TabIndex = 41
        '
        'lblTabRefVig
        '
        Me.lblTabRefVig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabRefVig.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblTabRefVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabRefVig.ForeColor = System.Drawing.Color.Blue
        Me.lblTabRefVig.Location = New System.Drawing.Point(12, 56)
        Me.lblTabRefVig.Name = "lblTabRefVig"
        Me.lblTabRefVig.Size = New System.Drawing.Size(365, 19)
        Me.lblTabRefVig.TabIndex = 40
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
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(397, 313)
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
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 16)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(381, 245)
        Me.grCot.TabIndex = 37
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(8, 278)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(378, 30)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Mais de uma Gratificação vinculada a mesma Rubrica terão seus valores somados dura" &
    "nte o cálculo da folha"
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
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(397, 313)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Programação"
        '
        'cmdConsulta
        '
        Me.cmdConsulta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConsulta.Enabled = False
        Me.cmdConsulta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConsulta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConsulta.Location = New System.Drawing.Point(288, 288)
        Me.cmdConsulta.Name = "cmdConsulta"
        Me.cmdConsulta.Size = New System.Drawing.Size(101, 22)
        Me.cmdConsulta.TabIndex = 55
        Me.cmdConsulta.Text = "&Consulta"
        Me.cmdConsulta.UseVisualStyleBackColor = False
        '
        'cmdLimpa
        '
        Me.cmdLimpa.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLimpa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLimpa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdLimpa.Location = New System.Drawing.Point(128, 288)
        Me.cmdLimpa.Name = "cmdLimpa"
        Me.cmdLimpa.Size = New System.Drawing.Size(153, 22)
        Me.cmdLimpa.TabIndex = 54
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
        Me.TVProg.Size = New System.Drawing.Size(381, 265)
        Me.TVProg.TabIndex = 53
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage4.Controls.Add(Me.Frame)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(397, 313)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Complementos"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txAvalDesemp)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 160)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(373, 111)
        Me.Frame1.TabIndex = 67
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
        Me.txAvalDesemp.Size = New System.Drawing.Size(333, 67)
        Me.txAvalDesemp.TabIndex = 68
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
        Me.Frame.Size = New System.Drawing.Size(373, 111)
        Me.Frame.TabIndex = 65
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
        Me.txLogPess.Size = New System.Drawing.Size(333, 67)
        Me.txLogPess.TabIndex = 66
        Me.txLogPess.Text = " "
        '
        'Label18
        '
        Me.Label18.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Window
        Me.Label18.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label18.Location = New System.Drawing.Point(92, 127)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(31, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Valor"
        '
        'Label19
        '
        Me.Label19.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Window
        Me.Label19.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label19.Location = New System.Drawing.Point(8, 99)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(73, 13)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Denominação"
        '
        'Label20
        '
        Me.Label20.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Window
        Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Blue
        Me.Label20.Location = New System.Drawing.Point(204, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(123, 13)
        Me.Label20.TabIndex = 32
        Me.Label20.Text = "(Proventos ou Auxiliares)"
        '
        'Label21
        '
        Me.Label21.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Window
        Me.Label21.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label21.Location = New System.Drawing.Point(28, 151)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 13)
        Me.Label21.TabIndex = 33
        Me.Label21.Text = "Rubrica Associada"
        '
        'Label22
        '
        Me.Label22.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Window
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label22.Location = New System.Drawing.Point(8, 75)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(115, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "Código da Gratificação"
        '
        'Label23
        '
        Me.Label23.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Window
        Me.Label23.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label23.Location = New System.Drawing.Point(36, 51)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(89, 13)
        Me.Label23.TabIndex = 35
        Me.Label23.Text = "Data de Vigência"
        '
        'Label24
        '
        Me.Label24.Appearance = VBLibrary.VB6AppearanceConstants.vb2D
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Window
        Me.Label24.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label24.Location = New System.Drawing.Point(4, 27)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(120, 13)
        Me.Label24.TabIndex = 36
        Me.Label24.Text = "Tabela de Gratificações"
        '
        'cmdPList_003
        '
        Me.cmdPList_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_003.DisabledPicture = CType(resources.GetObject("cmdPList_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_003.Location = New System.Drawing.Point(176, 147)
        Me.cmdPList_003.Name = "cmdPList_003"
        Me.cmdPList_003.Picture = CType(resources.GetObject("cmdPList_003.Picture"), System.Drawing.Image)
        Me.cmdPList_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_003.TabIndex = 21
        Me.cmdPList_003.Text = "..."
        Me.cmdPList_003.UseVisualStyleBackColor = False
        '
        'cmdPList_002
        '
        Me.cmdPList_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_002.DisabledPicture = CType(resources.GetObject("cmdPList_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_002.Location = New System.Drawing.Point(224, 71)
        Me.cmdPList_002.Name = "cmdPList_002"
        Me.cmdPList_002.Picture = CType(resources.GetObject("cmdPList_002.Picture"), System.Drawing.Image)
        Me.cmdPList_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_002.TabIndex = 22
        Me.cmdPList_002.Text = "..."
        Me.cmdPList_002.UseVisualStyleBackColor = False
        '
        'cmdPList_001
        '
        Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_001.DisabledPicture = CType(resources.GetObject("cmdPList_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_001.Location = New System.Drawing.Point(224, 23)
        Me.cmdPList_001.Name = "cmdPList_001"
        Me.cmdPList_001.Picture = CType(resources.GetObject("cmdPList_001.Picture"), System.Drawing.Image)
        Me.cmdPList_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_001.TabIndex = 23
        Me.cmdPList_001.Text = "..."
        Me.cmdPList_001.UseVisualStyleBackColor = False
        '
        'txDenom
        '
        Me.txDenom.Enabled = False
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenom.Location = New System.Drawing.Point(84, 96)
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(293, 20)
        Me.txDenom.TabIndex = 24
        '
        'txValorGratif
        '
        Me.txValorGratif.Enabled = False
        Me.txValorGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorGratif.Location = New System.Drawing.Point(128, 124)
        Me.txValorGratif.Multiline = True
        Me.txValorGratif.Name = "txValorGratif"
        Me.txValorGratif.Size = New System.Drawing.Size(97, 19)
        Me.txValorGratif.TabIndex = 25
        Me.txValorGratif.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCodRub
        '
        Me.txCodRub.Enabled = False
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(128, 148)
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(45, 20)
        Me.txCodRub.TabIndex = 26
        '
        'txCodGratif
        '
        Me.txCodGratif.Enabled = False
        Me.txCodGratif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodGratif.Location = New System.Drawing.Point(128, 72)
        Me.txCodGratif.Name = "txCodGratif"
        Me.txCodGratif.Size = New System.Drawing.Size(93, 20)
        Me.txCodGratif.TabIndex = 27
        '
        'txDtVig
        '
        Me.txDtVig.Enabled = False
        Me.txDtVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDtVig.Location = New System.Drawing.Point(128, 48)
        Me.txDtVig.Name = "txDtVig"
        Me.txDtVig.Size = New System.Drawing.Size(93, 20)
        Me.txDtVig.TabIndex = 28
        '
        'txCodTab
        '
        Me.txCodTab.Enabled = False
        Me.txCodTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTab.Location = New System.Drawing.Point(128, 24)
        Me.txCodTab.Name = "txCodTab"
        Me.txCodTab.Size = New System.Drawing.Size(93, 20)
        Me.txCodTab.TabIndex = 29
        '
        'frEdicaoGrat
        '
        Me.frEdicaoGrat.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicaoGrat.Controls.Add(Me.txCodTab)
        Me.frEdicaoGrat.Controls.Add(Me.txDtVig)
        Me.frEdicaoGrat.Controls.Add(Me.txCodGratif)
        Me.frEdicaoGrat.Controls.Add(Me.txCodRub)
        Me.frEdicaoGrat.Controls.Add(Me.txValorGratif)
        Me.frEdicaoGrat.Controls.Add(Me.txDenom)
        Me.frEdicaoGrat.Controls.Add(Me.cmdPList_001)
        Me.frEdicaoGrat.Controls.Add(Me.cmdPList_002)
        Me.frEdicaoGrat.Controls.Add(Me.cmdPList_003)
        Me.frEdicaoGrat.Controls.Add(Me.Label24)
        Me.frEdicaoGrat.Controls.Add(Me.Label23)
        Me.frEdicaoGrat.Controls.Add(Me.Label22)
        Me.frEdicaoGrat.Controls.Add(Me.Label21)
        Me.frEdicaoGrat.Controls.Add(Me.Label20)
        Me.frEdicaoGrat.Controls.Add(Me.Label19)
        Me.frEdicaoGrat.Controls.Add(Me.Label18)
        Me.frEdicaoGrat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicaoGrat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicaoGrat.Location = New System.Drawing.Point(21, 222)
        Me.frEdicaoGrat.Name = "frEdicaoGrat"
        Me.frEdicaoGrat.Size = New System.Drawing.Size(389, 185)
        Me.frEdicaoGrat.TabIndex = 55
        Me.frEdicaoGrat.TabStop = False
        Me.frEdicaoGrat.Text = "<>"
        Me.frEdicaoGrat.Visible = False
        '
        'f76ManutSalarialIndiv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(422, 534)
        Me.Controls.Add(Me.frEdicaoGrat)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.PL1)
        Me.HelpContextID = 30202000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ManutSalarialIndiv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Salários"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.frDestino.ResumeLayout(False)
        Me.frDestino.PerformLayout()
        Me.frTabSal.ResumeLayout(False)
        Me.frTabSal.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frTabSalRef.ResumeLayout(False)
        Me.frTabSalRef.PerformLayout()
        CType(Me.grDistr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame.ResumeLayout(False)
        Me.Frame.PerformLayout()
        Me.frEdicaoGrat.ResumeLayout(False)
        Me.frEdicaoGrat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
