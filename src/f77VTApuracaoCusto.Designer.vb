Partial Class f77VTApuracaoCusto
    Inherits VBLibrary.VB6Form

    'NOTA: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77VTApuracaoCusto))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.picOk = New VBLibrary.VB6PictureBox()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.frFolhaBenef = New VBLibrary.VB6Frame()
        Me.grCotF = New VBLibrary.VB6MSFlexGrid()
        Me.cmdAprop = New VBLibrary.VB6CommandButton()
        Me.cmdAtualiz = New VBLibrary.VB6CommandButton()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.chkTpPessoa = New VBLibrary.VB6CheckBox()
        Me.ckAtualizEstq = New VBLibrary.VB6CheckBox()
        Me.cbFilial = New VBLibrary.VB6ComboBox()
        Me.cbTpPess = New VBLibrary.VB6ComboBox()
        Me.frIntervalo = New VBLibrary.VB6Frame()
        Me.txeDataFinal = New VBLibrary.VB6MaskEdBox()
        Me.txeDataInicio = New VBLibrary.VB6MaskEdBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.cmdFolhas = New VBLibrary.VB6CommandButton()
        Me.opCrtApur_003 = New VBLibrary.VB6OptionButton()
        Me.opCrtApur_000 = New VBLibrary.VB6OptionButton()
        Me.opCrtApur_001 = New VBLibrary.VB6OptionButton()
        Me.txNroDias = New VBLibrary.VB6TextBox()
        Me.chkFerias = New VBLibrary.VB6CheckBox()
        Me.opCrtApur_002 = New VBLibrary.VB6OptionButton()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.cmdPlst_001 = New VBLibrary.VB6CommandButton()
        Me.txLinhaCompl = New VBLibrary.VB6TextBox()
        Me.opTpVale_000 = New VBLibrary.VB6OptionButton()
        Me.opTpVale_001 = New VBLibrary.VB6OptionButton()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opOpcAtual_000 = New VBLibrary.VB6OptionButton()
        Me.opOpcAtual_001 = New VBLibrary.VB6OptionButton()
        Me.PL1 = New CRPLst80.PL()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.Frame10 = New VBLibrary.VB6Frame()
        Me.chkConfAprop = New VBLibrary.VB6CheckBox()
        Me.cmdConfParam = New VBLibrary.VB6CommandButton()
        Me.Frame9 = New VBLibrary.VB6Frame()
        Me.chkSomaMov = New VBLibrary.VB6CheckBox()
        Me.Frame8 = New VBLibrary.VB6Frame()
        Me.txDenomLote = New VBLibrary.VB6TextBox()
        Me.txCodLote = New VBLibrary.VB6TextBox()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.cmdPlst_000 = New VBLibrary.VB6CommandButton()
        Me.txCodRub = New VBLibrary.VB6TextBox()
        Me.grCot = New VBLibrary.VB6MSFlexGrid()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.lblNomeRub = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.pnlAguarde = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblAguarde = New System.Windows.Forms.Label()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frFolhaBenef.SuspendLayout()
        CType(Me.grCotF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame7.SuspendLayout()
        Me.frIntervalo.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame9.SuspendLayout()
        Me.Frame8.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAguarde.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.Label16)
        Me.Picture1.Controls.Add(Me.Label17)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(570, 49)
        Me.Picture1.TabIndex = 81
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(264, 13)
        Me.Label16.TabIndex = 82
        Me.Label16.Text = "Apuração do Custo e Atualização do Estoque"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(24, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(358, 13)
        Me.Label17.TabIndex = 83
        Me.Label17.Text = "Rotina de apuração do custo do vale transporte e atualização do estoque."
        '
        'picOk
        '
        Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.picOk.BackColor = System.Drawing.SystemColors.Window
        Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
        Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
        Me.picOk.Location = New System.Drawing.Point(452, 92)
        Me.picOk.Name = "picOk"
        Me.picOk.Size = New System.Drawing.Size(25, 17)
        Me.picOk.TabIndex = 77
        Me.picOk.Visible = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(7, 88)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(557, 486)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 0
        Me.SSTab1.TabMaxWidth = 0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.frFolhaBenef)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdAprop)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdAtualiz)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame7)
        Me.SSTab1_TabPage0.Controls.Add(Me.cbFilial)
        Me.SSTab1_TabPage0.Controls.Add(Me.cbTpPess)
        Me.SSTab1_TabPage0.Controls.Add(Me.frIntervalo)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage0.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label8)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(549, 458)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Apuração e Atualização"
        '
        'frFolhaBenef
        '
        Me.frFolhaBenef.BackColor = System.Drawing.SystemColors.Control
        Me.frFolhaBenef.Controls.Add(Me.grCotF)
        Me.frFolhaBenef.Enabled = False
        Me.frFolhaBenef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFolhaBenef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFolhaBenef.Location = New System.Drawing.Point(8, 292)
        Me.frFolhaBenef.Name = "frFolhaBenef"
        Me.frFolhaBenef.Size = New System.Drawing.Size(532, 131)
        Me.frFolhaBenef.TabIndex = 86
        Me.frFolhaBenef.TabStop = False
        Me.frFolhaBenef.Text = "Folhas de Benefícios (Assinale as folhas a serem processadas - Busca rubrica com " & _
    "vínculo DiasVTrans)"
        '
        'grCotF
        '
        Me.grCotF.AllowBigSelection = False
        Me.grCotF.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCotF.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCotF.BackColorBkg = System.Drawing.Color.Empty
        Me.grCotF.BackColorFixed = System.Drawing.Color.Empty
        Me.grCotF.BackColorSel = System.Drawing.Color.Empty
        Me.grCotF.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCotF.Cols = 6
        Me.grCotF.FixedCols = 0
        Me.grCotF.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusHeavy
        Me.grCotF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCotF.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCotF.ForeColorSel = System.Drawing.Color.Empty
        Me.grCotF.FormatString = Nothing
        Me.grCotF.GridColor = System.Drawing.Color.Empty
        Me.grCotF.GridColorFixed = System.Drawing.Color.Empty
        Me.grCotF.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCotF.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCotF.GridLineWidth = CType(0, Short)
        Me.grCotF.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grCotF.Location = New System.Drawing.Point(23, 16)
        Me.grCotF.Name = "grCotF"
        Me.grCotF.Redraw = False
        Me.grCotF.Rows = 3
        Me.grCotF.Size = New System.Drawing.Size(486, 105)
        Me.grCotF.TabIndex = 87
        Me.grCotF.WordWrap = True
        '
        'cmdAprop
        '
        Me.cmdAprop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAprop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAprop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAprop.Location = New System.Drawing.Point(54, 428)
        Me.cmdAprop.Name = "cmdAprop"
        Me.cmdAprop.Size = New System.Drawing.Size(220, 24)
        Me.cmdAprop.TabIndex = 63
        Me.cmdAprop.Text = "&Apropriação pela Folha de Pagamento"
        Me.ToolTip1.SetToolTip(Me.cmdAprop, "Os valores do vale transporte alimentam diretamente o movimento da folha de pagam" & _
        "ento, esta apropriação ocorre conforme as datas de vigência da folhas apropriado" & _
        "ras.")
        Me.cmdAprop.UseVisualStyleBackColor = False
        '
        'cmdAtualiz
        '
        Me.cmdAtualiz.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAtualiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAtualiz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAtualiz.Location = New System.Drawing.Point(348, 428)
        Me.cmdAtualiz.Name = "cmdAtualiz"
        Me.cmdAtualiz.Size = New System.Drawing.Size(140, 24)
        Me.cmdAtualiz.TabIndex = 62
        Me.cmdAtualiz.Text = "&Cálculo e Atualização"
        Me.cmdAtualiz.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.chkTpPessoa)
        Me.Frame7.Controls.Add(Me.ckAtualizEstq)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(296, 232)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(244, 53)
        Me.Frame7.TabIndex = 59
        Me.Frame7.TabStop = False
        '
        'chkTpPessoa
        '
        Me.chkTpPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.chkTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTpPessoa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTpPessoa.Location = New System.Drawing.Point(12, 30)
        Me.chkTpPessoa.Name = "chkTpPessoa"
        Me.chkTpPessoa.Size = New System.Drawing.Size(157, 17)
        Me.chkTpPessoa.TabIndex = 61
        Me.chkTpPessoa.Text = "Todos os Tipos de Pessoa"
        Me.chkTpPessoa.UseVisualStyleBackColor = False
        '
        'ckAtualizEstq
        '
        Me.ckAtualizEstq.BackColor = System.Drawing.SystemColors.Control
        Me.ckAtualizEstq.Checked = True
        Me.ckAtualizEstq.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckAtualizEstq.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckAtualizEstq.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckAtualizEstq.Location = New System.Drawing.Point(12, 12)
        Me.ckAtualizEstq.Name = "ckAtualizEstq"
        Me.ckAtualizEstq.Size = New System.Drawing.Size(113, 16)
        Me.ckAtualizEstq.TabIndex = 60
        Me.ckAtualizEstq.Text = "Atualiza Estoque"
        Me.ckAtualizEstq.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(43, 35)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(329, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbFilial.TabIndex = 56
        '
        'cbTpPess
        '
        Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbTpPess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTpPess.Location = New System.Drawing.Point(95, 8)
        Me.cbTpPess.Name = "cbTpPess"
        Me.cbTpPess.Size = New System.Drawing.Size(277, 21)
        Me.cbTpPess.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbTpPess.TabIndex = 55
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
        Me.frIntervalo.Location = New System.Drawing.Point(8, 132)
        Me.frIntervalo.Name = "frIntervalo"
        Me.frIntervalo.Size = New System.Drawing.Size(532, 49)
        Me.frIntervalo.TabIndex = 49
        Me.frIntervalo.TabStop = False
        Me.frIntervalo.Text = "Período de Referência"
        '
        'txeDataFinal
        '
        Me.txeDataFinal.AllowPromptAsInput = False
        Me.txeDataFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.ClipLiteralsOnCut
        Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataFinal.HidePromptOnLeave = True
        Me.txeDataFinal.Location = New System.Drawing.Point(207, 20)
        Me.txeDataFinal.Name = "txeDataFinal"
        Me.txeDataFinal.ResetOnPrompt = False
        Me.txeDataFinal.ResetOnSpace = False
        Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
        Me.txeDataFinal.TabIndex = 51
        Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeDataInicio
        '
        Me.txeDataInicio.AllowPromptAsInput = False
        Me.txeDataInicio.ClipMode = VBLibrary.MSMask.ClipModeConstants.ClipLiteralsOnCut
        Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInicio.HidePromptOnLeave = True
        Me.txeDataInicio.Location = New System.Drawing.Point(53, 20)
        Me.txeDataInicio.Name = "txeDataInicio"
        Me.txeDataInicio.ResetOnPrompt = False
        Me.txeDataInicio.ResetOnSpace = False
        Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInicio.TabIndex = 50
        Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(320, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(189, 30)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "(Em caso de complemento deve corresponder ao período original)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Início"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(181, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Fim"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cmdFolhas)
        Me.Frame1.Controls.Add(Me.opCrtApur_003)
        Me.Frame1.Controls.Add(Me.opCrtApur_000)
        Me.Frame1.Controls.Add(Me.opCrtApur_001)
        Me.Frame1.Controls.Add(Me.txNroDias)
        Me.Frame1.Controls.Add(Me.chkFerias)
        Me.Frame1.Controls.Add(Me.opCrtApur_002)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 184)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(277, 101)
        Me.Frame1.TabIndex = 42
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Critério de Apuração"
        '
        'cmdFolhas
        '
        Me.cmdFolhas.BackColor = System.Drawing.SystemColors.Control
        Me.cmdFolhas.Enabled = False
        Me.cmdFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFolhas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdFolhas.Location = New System.Drawing.Point(187, 76)
        Me.cmdFolhas.Name = "cmdFolhas"
        Me.cmdFolhas.Size = New System.Drawing.Size(76, 21)
        Me.cmdFolhas.TabIndex = 88
        Me.cmdFolhas.Text = "Folhas"
        Me.cmdFolhas.UseVisualStyleBackColor = False
        '
        'opCrtApur_003
        '
        Me.opCrtApur_003.BackColor = System.Drawing.SystemColors.Control
        Me.opCrtApur_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCrtApur_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCrtApur_003.Location = New System.Drawing.Point(20, 79)
        Me.opCrtApur_003.Name = "opCrtApur_003"
        Me.opCrtApur_003.Size = New System.Drawing.Size(142, 17)
        Me.opCrtApur_003.TabIndex = 85
        Me.opCrtApur_003.TabStop = True
        Me.opCrtApur_003.Text = "Folha de Benefícios"
        Me.opCrtApur_003.UseVisualStyleBackColor = False
        '
        'opCrtApur_000
        '
        Me.opCrtApur_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCrtApur_000.Checked = True
        Me.opCrtApur_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCrtApur_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCrtApur_000.Location = New System.Drawing.Point(20, 20)
        Me.opCrtApur_000.Name = "opCrtApur_000"
        Me.opCrtApur_000.Size = New System.Drawing.Size(97, 17)
        Me.opCrtApur_000.TabIndex = 47
        Me.opCrtApur_000.TabStop = True
        Me.opCrtApur_000.Text = "Calendário"
        Me.opCrtApur_000.UseVisualStyleBackColor = False
        '
        'opCrtApur_001
        '
        Me.opCrtApur_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCrtApur_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCrtApur_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCrtApur_001.Location = New System.Drawing.Point(20, 40)
        Me.opCrtApur_001.Name = "opCrtApur_001"
        Me.opCrtApur_001.Size = New System.Drawing.Size(112, 16)
        Me.opCrtApur_001.TabIndex = 46
        Me.opCrtApur_001.TabStop = True
        Me.opCrtApur_001.Text = "Qtde Dias Fixo"
        Me.opCrtApur_001.UseVisualStyleBackColor = False
        '
        'txNroDias
        '
        Me.txNroDias.Enabled = False
        Me.txNroDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroDias.Location = New System.Drawing.Point(193, 40)
        Me.txNroDias.MaxLength = 2
        Me.txNroDias.Name = "txNroDias"
        Me.txNroDias.Size = New System.Drawing.Size(37, 20)
        Me.txNroDias.TabIndex = 45
        '
        'chkFerias
        '
        Me.chkFerias.BackColor = System.Drawing.SystemColors.Control
        Me.chkFerias.Checked = True
        Me.chkFerias.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFerias.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFerias.Location = New System.Drawing.Point(140, 18)
        Me.chkFerias.Name = "chkFerias"
        Me.chkFerias.Size = New System.Drawing.Size(130, 16)
        Me.chkFerias.TabIndex = 44
        Me.chkFerias.Text = "Férias Proporcional"
        Me.chkFerias.UseVisualStyleBackColor = False
        '
        'opCrtApur_002
        '
        Me.opCrtApur_002.BackColor = System.Drawing.SystemColors.Control
        Me.opCrtApur_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCrtApur_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCrtApur_002.Location = New System.Drawing.Point(20, 60)
        Me.opCrtApur_002.Name = "opCrtApur_002"
        Me.opCrtApur_002.Size = New System.Drawing.Size(176, 16)
        Me.opCrtApur_002.TabIndex = 43
        Me.opCrtApur_002.TabStop = True
        Me.opCrtApur_002.Text = "Dias Vl. Transp. Cad. Horários"
        Me.opCrtApur_002.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(139, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Nro. Dias"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cmdPlst_001)
        Me.Frame2.Controls.Add(Me.txLinhaCompl)
        Me.Frame2.Controls.Add(Me.opTpVale_000)
        Me.Frame2.Controls.Add(Me.opTpVale_001)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 60)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(532, 69)
        Me.Frame2.TabIndex = 37
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Tipo de Vale"
        '
        'cmdPlst_001
        '
        Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_001.Location = New System.Drawing.Point(461, 39)
        Me.cmdPlst_001.Name = "cmdPlst_001"
        Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
        Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_001.TabIndex = 76
        Me.cmdPlst_001.Text = "..."
        Me.cmdPlst_001.UseVisualStyleBackColor = False
        '
        'txLinhaCompl
        '
        Me.txLinhaCompl.Enabled = False
        Me.txLinhaCompl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLinhaCompl.Location = New System.Drawing.Point(112, 40)
        Me.txLinhaCompl.Name = "txLinhaCompl"
        Me.txLinhaCompl.Size = New System.Drawing.Size(344, 20)
        Me.txLinhaCompl.TabIndex = 40
        '
        'opTpVale_000
        '
        Me.opTpVale_000.AutoSize = True
        Me.opTpVale_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpVale_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpVale_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpVale_000.Location = New System.Drawing.Point(16, 20)
        Me.opTpVale_000.Name = "opTpVale_000"
        Me.opTpVale_000.Size = New System.Drawing.Size(58, 17)
        Me.opTpVale_000.TabIndex = 39
        Me.opTpVale_000.TabStop = True
        Me.opTpVale_000.Text = "&Normal"
        Me.opTpVale_000.UseVisualStyleBackColor = False
        '
        'opTpVale_001
        '
        Me.opTpVale_001.AutoSize = True
        Me.opTpVale_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpVale_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpVale_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpVale_001.Location = New System.Drawing.Point(16, 40)
        Me.opTpVale_001.Name = "opTpVale_001"
        Me.opTpVale_001.Size = New System.Drawing.Size(92, 17)
        Me.opTpVale_001.TabIndex = 38
        Me.opTpVale_001.TabStop = True
        Me.opTpVale_001.Text = "Co&mplementar"
        Me.opTpVale_001.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(220, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 13)
        Me.Label2.TabIndex = 41
        Me.Label2.Text = "(Escolha a Linha)"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opOpcAtual_000)
        Me.Frame3.Controls.Add(Me.opOpcAtual_001)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(296, 184)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(244, 41)
        Me.Frame3.TabIndex = 34
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Opção de Atualização"
        '
        'opOpcAtual_000
        '
        Me.opOpcAtual_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOpcAtual_000.Checked = True
        Me.opOpcAtual_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOpcAtual_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOpcAtual_000.Location = New System.Drawing.Point(25, 18)
        Me.opOpcAtual_000.Name = "opOpcAtual_000"
        Me.opOpcAtual_000.Size = New System.Drawing.Size(85, 17)
        Me.opOpcAtual_000.TabIndex = 36
        Me.opOpcAtual_000.TabStop = True
        Me.opOpcAtual_000.Text = "&Empresa"
        Me.opOpcAtual_000.UseVisualStyleBackColor = False
        '
        'opOpcAtual_001
        '
        Me.opOpcAtual_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOpcAtual_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOpcAtual_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOpcAtual_001.Location = New System.Drawing.Point(121, 18)
        Me.opOpcAtual_001.Name = "opOpcAtual_001"
        Me.opOpcAtual_001.Size = New System.Drawing.Size(118, 17)
        Me.opOpcAtual_001.TabIndex = 35
        Me.opOpcAtual_001.TabStop = True
        Me.opOpcAtual_001.Text = "&Filial Selecionada"
        Me.opOpcAtual_001.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(424, -20)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 87
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label10.Location = New System.Drawing.Point(11, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "Filial"
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(9, 11)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Tipo de Pessoa"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame10)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdConfParam)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame9)
        Me.SSTab1_TabPage1.Controls.Add(Me.Frame8)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdPlst_000)
        Me.SSTab1_TabPage1.Controls.Add(Me.txCodRub)
        Me.SSTab1_TabPage1.Controls.Add(Me.grCot)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblNomeRub)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label13)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label12)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(549, 458)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Apropriação Folha de Pagamento"
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.chkConfAprop)
        Me.Frame10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(8, 316)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Size = New System.Drawing.Size(497, 33)
        Me.Frame10.TabIndex = 78
        Me.Frame10.TabStop = False
        '
        'chkConfAprop
        '
        Me.chkConfAprop.BackColor = System.Drawing.SystemColors.Control
        Me.chkConfAprop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkConfAprop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkConfAprop.Location = New System.Drawing.Point(12, 11)
        Me.chkConfAprop.Name = "chkConfAprop"
        Me.chkConfAprop.Size = New System.Drawing.Size(347, 16)
        Me.chkConfAprop.TabIndex = 79
        Me.chkConfAprop.Text = "Confirma apropriação do vale direto pelo movimento da folha"
        Me.chkConfAprop.UseVisualStyleBackColor = False
        '
        'cmdConfParam
        '
        Me.cmdConfParam.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConfParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConfParam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConfParam.Location = New System.Drawing.Point(364, 420)
        Me.cmdConfParam.Name = "cmdConfParam"
        Me.cmdConfParam.Size = New System.Drawing.Size(145, 22)
        Me.cmdConfParam.TabIndex = 75
        Me.cmdConfParam.Text = "&Confirmação Parâmetros"
        Me.cmdConfParam.UseVisualStyleBackColor = False
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.chkSomaMov)
        Me.Frame9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(8, 268)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Size = New System.Drawing.Size(497, 41)
        Me.Frame9.TabIndex = 73
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Procedimento quando a rubrica já existir no movimento"
        '
        'chkSomaMov
        '
        Me.chkSomaMov.BackColor = System.Drawing.SystemColors.Control
        Me.chkSomaMov.Checked = True
        Me.chkSomaMov.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSomaMov.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSomaMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSomaMov.Location = New System.Drawing.Point(12, 17)
        Me.chkSomaMov.Name = "chkSomaMov"
        Me.chkSomaMov.Size = New System.Drawing.Size(278, 17)
        Me.chkSomaMov.TabIndex = 74
        Me.chkSomaMov.Text = "Soma valor corrente ao valor pré-existente"
        Me.chkSomaMov.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.txDenomLote)
        Me.Frame8.Controls.Add(Me.txCodLote)
        Me.Frame8.Controls.Add(Me.Label7)
        Me.Frame8.Controls.Add(Me.Label6)
        Me.Frame8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(8, 148)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Size = New System.Drawing.Size(497, 61)
        Me.Frame8.TabIndex = 66
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Identificação do Lote no Movimento"
        '
        'txDenomLote
        '
        Me.txDenomLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomLote.Location = New System.Drawing.Point(144, 32)
        Me.txDenomLote.MaxLength = 30
        Me.txDenomLote.Name = "txDenomLote"
        Me.txDenomLote.Size = New System.Drawing.Size(325, 20)
        Me.txDenomLote.TabIndex = 68
        '
        'txCodLote
        '
        Me.txCodLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodLote.Location = New System.Drawing.Point(12, 32)
        Me.txCodLote.MaxLength = 10
        Me.txCodLote.Name = "txCodLote"
        Me.txCodLote.Size = New System.Drawing.Size(108, 20)
        Me.txCodLote.TabIndex = 67
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(141, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 70
        Me.Label7.Text = "Denominação"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Código"
        '
        'cmdPlst_000
        '
        Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlst_000.Location = New System.Drawing.Point(73, 231)
        Me.cmdPlst_000.Name = "cmdPlst_000"
        Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
        Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlst_000.TabIndex = 65
        Me.cmdPlst_000.Text = "..."
        Me.cmdPlst_000.UseVisualStyleBackColor = False
        '
        'txCodRub
        '
        Me.txCodRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodRub.Location = New System.Drawing.Point(8, 232)
        Me.txCodRub.Name = "txCodRub"
        Me.txCodRub.Size = New System.Drawing.Size(61, 20)
        Me.txCodRub.TabIndex = 64
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.Cols = 6
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusHeavy
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightWithFocus
        Me.grCot.Location = New System.Drawing.Point(16, 28)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.Rows = 3
        Me.grCot.Size = New System.Drawing.Size(486, 105)
        Me.grCot.TabIndex = 31
        Me.grCot.WordWrap = True
        '
        'Label15
        '
        Me.Label15.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label15.BackColor = System.Drawing.SystemColors.Window
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(8, 364)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(520, 50)
        Me.Label15.TabIndex = 80
        Me.Label15.Text = resources.GetString("Label15.Text")
        '
        'lblNomeRub
        '
        Me.lblNomeRub.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.lblNomeRub.BackColor = System.Drawing.SystemColors.Window
        Me.lblNomeRub.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblNomeRub.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblNomeRub.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNomeRub.ForeColor = System.Drawing.Color.Blue
        Me.lblNomeRub.Location = New System.Drawing.Point(108, 235)
        Me.lblNomeRub.Name = "lblNomeRub"
        Me.lblNomeRub.Size = New System.Drawing.Size(397, 16)
        Me.lblNomeRub.TabIndex = 72
        Me.lblNomeRub.Text = "lblNomeRub"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(5, 216)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(204, 13)
        Me.Label14.TabIndex = 71
        Me.Label14.Text = "Rubrica Identificadora do Vale Transporte"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(14, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(78, 13)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Lista de Folhas"
        '
        'Label12
        '
        Me.Label12.Appearance = VBLibrary.VB6AppearanceConstants.vb6Flat
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Window
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(92, 12)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(255, 13)
        Me.Label12.TabIndex = 32
        Me.Label12.Text = "(Assinale as folhas apropriadoras do vale transporte.)"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(570, 39)
        Me.CRTBAR1.TabIndex = 84
        '
        'pnlAguarde
        '
        Me.pnlAguarde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAguarde.Controls.Add(Me.PictureBox1)
        Me.pnlAguarde.Controls.Add(Me.lblAguarde)
        Me.pnlAguarde.Location = New System.Drawing.Point(554, 211)
        Me.pnlAguarde.Name = "pnlAguarde"
        Me.pnlAguarde.Size = New System.Drawing.Size(340, 103)
        Me.pnlAguarde.TabIndex = 85
        Me.pnlAguarde.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.btnalerta
        Me.PictureBox1.Location = New System.Drawing.Point(20, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(58, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblAguarde
        '
        Me.lblAguarde.AutoSize = True
        Me.lblAguarde.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAguarde.Location = New System.Drawing.Point(86, 49)
        Me.lblAguarde.Name = "lblAguarde"
        Me.lblAguarde.Size = New System.Drawing.Size(226, 13)
        Me.lblAguarde.TabIndex = 0
        Me.lblAguarde.Text = "Aguarde! Calculando as informações..."
        '
        'f77VTApuracaoCusto
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(570, 582)
        Me.Controls.Add(Me.pnlAguarde)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.picOk)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 30305000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(8, 60)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f77VTApuracaoCusto"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Apuração do Custo e Atualização do Estoque"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.frFolhaBenef.ResumeLayout(False)
        CType(Me.grCotF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame7.ResumeLayout(False)
        Me.frIntervalo.ResumeLayout(False)
        Me.frIntervalo.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame9.ResumeLayout(False)
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAguarde.ResumeLayout(False)
        Me.pnlAguarde.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
