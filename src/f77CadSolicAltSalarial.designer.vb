<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadSolicAltSalarial
    Inherits VBLibrary.VB6Form

    'Overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadSolicAltSalarial))
        Me.picTitulo = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.lblSubtitulo = New VBLibrary.VB6Label()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.cmdBusca = New VBLibrary.VB6CommandButton()
        Me.frFiltroSituacao = New VBLibrary.VB6Frame()
        Me.cbSelSituacao = New VBLibrary.VB6ComboBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.fraIntervaloDatas_000 = New VBLibrary.VB6Frame()
        Me.mskDataFim_000 = New VBLibrary.VB6MaskEdBox()
        Me.mskDataIni_000 = New VBLibrary.VB6MaskEdBox()
        Me.lblDataFim_000 = New VBLibrary.VB6Label()
        Me.lblDataIni_000 = New VBLibrary.VB6Label()
        Me.grGrid = New VBLibrary.VB6MSFlexGrid()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.PL1 = New CRPLst80.PL()
        Me.frmGeral = New VBLibrary.VB6Frame()
        Me.cbSituacao = New VBLibrary.VB6ComboBox()
        Me.txObservacao = New VBLibrary.VB6TextBox()
        Me.fraDados = New VBLibrary.VB6Frame()
        Me.txCargo = New VBLibrary.VB6TextBox()
        Me.cmdPList_000 = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.lblCodTabRef = New VBLibrary.VB6Label()
        Me.lblTabRefVig = New VBLibrary.VB6Label()
        Me.txClasse = New VBLibrary.VB6TextBox()
        Me.txTabSal = New VBLibrary.VB6TextBox()
        Me.txGrupo = New VBLibrary.VB6TextBox()
        Me.cbNiveis = New VBLibrary.VB6ComboBox()
        Me.txSalario = New VBLibrary.VB6TextBox()
        Me.txeDataProg = New VBLibrary.VB6MaskEdBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.lblCargo = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.CRMATR2 = New CRSelMat80.CRMATR()
        Me.CRMATR3 = New CRSelMat80.CRMATR()
        Me.txeDataAcaoAprovador = New VBLibrary.VB6MaskEdBox()
        Me.Label34 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label22 = New VBLibrary.VB6Label()
        Me.txeDataInclusao = New VBLibrary.VB6MaskEdBox()
        Me.Label3 = New VBLibrary.VB6Label()
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picTitulo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frFiltroSituacao.SuspendLayout()
        Me.fraIntervaloDatas_000.SuspendLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1_TabPage1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmGeral.SuspendLayout()
        Me.fraDados.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRMATR3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picTitulo
        '
        Me.picTitulo.BackColor = System.Drawing.SystemColors.HighlightText
        Me.picTitulo.BorderStyle = VBLibrary.VB6BorderStyleConstants.Single
        Me.picTitulo.Controls.Add(Me.lblTitulo)
        Me.picTitulo.Controls.Add(Me.lblSubtitulo)
        Me.picTitulo.Dock = System.Windows.Forms.DockStyle.Top
        Me.picTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.picTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.picTitulo.Location = New System.Drawing.Point(0, 0)
        Me.picTitulo.Name = "picTitulo"
        Me.picTitulo.Size = New System.Drawing.Size(979, 49)
        Me.picTitulo.TabIndex = 5
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 8)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(192, 13)
        Me.lblTitulo.TabIndex = 7
        Me.lblTitulo.Text = "Solicitação de Alteração Salarial"
        '
        'lblSubtitulo
        '
        Me.lblSubtitulo.AutoSize = True
        Me.lblSubtitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblSubtitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblSubtitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubtitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSubtitulo.Location = New System.Drawing.Point(28, 28)
        Me.lblSubtitulo.Name = "lblSubtitulo"
        Me.lblSubtitulo.Size = New System.Drawing.Size(234, 13)
        Me.lblSubtitulo.TabIndex = 6
        Me.lblSubtitulo.Text = "Cadastro de Solicitações de Alterações Salariais"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(979, 39)
        Me.CRTBAR1.TabIndex = 8
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 96)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(969, 471)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 1
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 9
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdBusca)
        Me.SSTab1_TabPage0.Controls.Add(Me.frFiltroSituacao)
        Me.SSTab1_TabPage0.Controls.Add(Me.fraIntervaloDatas_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.grGrid)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(961, 443)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Cadastro"
        '
        'cmdBusca
        '
        Me.cmdBusca.BackColor = System.Drawing.SystemColors.Control
        Me.cmdBusca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBusca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdBusca.Location = New System.Drawing.Point(585, 35)
        Me.cmdBusca.Name = "cmdBusca"
        Me.cmdBusca.Size = New System.Drawing.Size(85, 21)
        Me.cmdBusca.TabIndex = 3
        Me.cmdBusca.Text = "&Busca"
        Me.cmdBusca.UseVisualStyleBackColor = False
        '
        'frFiltroSituacao
        '
        Me.frFiltroSituacao.BackColor = System.Drawing.SystemColors.Control
        Me.frFiltroSituacao.Controls.Add(Me.cbSelSituacao)
        Me.frFiltroSituacao.Controls.Add(Me.Label4)
        Me.frFiltroSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frFiltroSituacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frFiltroSituacao.Location = New System.Drawing.Point(336, 8)
        Me.frFiltroSituacao.Name = "frFiltroSituacao"
        Me.frFiltroSituacao.Size = New System.Drawing.Size(237, 49)
        Me.frFiltroSituacao.TabIndex = 12
        Me.frFiltroSituacao.TabStop = False
        Me.frFiltroSituacao.Text = "Filtro pela Situação da Solicitação"
        '
        'cbSelSituacao
        '
        Me.cbSelSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSelSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSelSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSelSituacao.Location = New System.Drawing.Point(72, 16)
        Me.cbSelSituacao.Name = "cbSelSituacao"
        Me.cbSelSituacao.Size = New System.Drawing.Size(145, 21)
        Me.cbSelSituacao.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbSelSituacao.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(19, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Situação"
        '
        'fraIntervaloDatas_000
        '
        Me.fraIntervaloDatas_000.BackColor = System.Drawing.SystemColors.Control
        Me.fraIntervaloDatas_000.Controls.Add(Me.mskDataFim_000)
        Me.fraIntervaloDatas_000.Controls.Add(Me.mskDataIni_000)
        Me.fraIntervaloDatas_000.Controls.Add(Me.lblDataFim_000)
        Me.fraIntervaloDatas_000.Controls.Add(Me.lblDataIni_000)
        Me.fraIntervaloDatas_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraIntervaloDatas_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraIntervaloDatas_000.Location = New System.Drawing.Point(12, 8)
        Me.fraIntervaloDatas_000.Name = "fraIntervaloDatas_000"
        Me.fraIntervaloDatas_000.Size = New System.Drawing.Size(311, 48)
        Me.fraIntervaloDatas_000.TabIndex = 14
        Me.fraIntervaloDatas_000.TabStop = False
        Me.fraIntervaloDatas_000.Text = "Filtro pelo Intervalo de Inclusão da Solicitação"
        '
        'mskDataFim_000
        '
        Me.mskDataFim_000.AllowPromptAsInput = False
        Me.mskDataFim_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataFim_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataFim_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataFim_000.HidePromptOnLeave = True
        Me.mskDataFim_000.Location = New System.Drawing.Point(212, 16)
        Me.mskDataFim_000.Name = "mskDataFim_000"
        Me.mskDataFim_000.ResetOnPrompt = False
        Me.mskDataFim_000.ResetOnSpace = False
        Me.mskDataFim_000.Size = New System.Drawing.Size(83, 20)
        Me.mskDataFim_000.TabIndex = 1
        Me.mskDataFim_000.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDataIni_000
        '
        Me.mskDataIni_000.AllowPromptAsInput = False
        Me.mskDataIni_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDataIni_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDataIni_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDataIni_000.HidePromptOnLeave = True
        Me.mskDataIni_000.Location = New System.Drawing.Point(64, 16)
        Me.mskDataIni_000.Name = "mskDataIni_000"
        Me.mskDataIni_000.ResetOnPrompt = False
        Me.mskDataIni_000.ResetOnSpace = False
        Me.mskDataIni_000.Size = New System.Drawing.Size(83, 20)
        Me.mskDataIni_000.TabIndex = 0
        Me.mskDataIni_000.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblDataFim_000
        '
        Me.lblDataFim_000.AutoSize = True
        Me.lblDataFim_000.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataFim_000.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblDataFim_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataFim_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataFim_000.Location = New System.Drawing.Point(180, 19)
        Me.lblDataFim_000.Name = "lblDataFim_000"
        Me.lblDataFim_000.Size = New System.Drawing.Size(29, 13)
        Me.lblDataFim_000.TabIndex = 16
        Me.lblDataFim_000.Text = "Final"
        '
        'lblDataIni_000
        '
        Me.lblDataIni_000.AutoSize = True
        Me.lblDataIni_000.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataIni_000.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblDataIni_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataIni_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataIni_000.Location = New System.Drawing.Point(27, 19)
        Me.lblDataIni_000.Name = "lblDataIni_000"
        Me.lblDataIni_000.Size = New System.Drawing.Size(34, 13)
        Me.lblDataIni_000.TabIndex = 15
        Me.lblDataIni_000.Text = "Inicial"
        '
        'grGrid
        '
        Me.grGrid.AllowBigSelection = False
        Me.grGrid.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGrid.BackColorBkg = System.Drawing.Color.Empty
        Me.grGrid.BackColorFixed = System.Drawing.Color.Empty
        Me.grGrid.BackColorSel = System.Drawing.Color.Empty
        Me.grGrid.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGrid.FixedCols = 0
        Me.grGrid.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGrid.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGrid.ForeColorSel = System.Drawing.Color.Empty
        Me.grGrid.FormatString = Nothing
        Me.grGrid.GridColor = System.Drawing.Color.Empty
        Me.grGrid.GridColorFixed = System.Drawing.Color.Empty
        Me.grGrid.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGrid.GridLineWidth = CType(0, Short)
        Me.grGrid.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrid.Location = New System.Drawing.Point(8, 64)
        Me.grGrid.Name = "grGrid"
        Me.grGrid.Redraw = False
        Me.grGrid.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grGrid.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrid.Size = New System.Drawing.Size(949, 376)
        Me.grGrid.TabIndex = 10
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.PL1)
        Me.SSTab1_TabPage1.Controls.Add(Me.frmGeral)
        Me.SSTab1_TabPage1.Controls.Add(Me.txeDataInclusao)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label3)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(961, 443)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "..."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(176, 28)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 0
        '
        'frmGeral
        '
        Me.frmGeral.BackColor = System.Drawing.SystemColors.Control
        Me.frmGeral.Controls.Add(Me.cbSituacao)
        Me.frmGeral.Controls.Add(Me.txObservacao)
        Me.frmGeral.Controls.Add(Me.fraDados)
        Me.frmGeral.Controls.Add(Me.CRMATR1)
        Me.frmGeral.Controls.Add(Me.CRMATR2)
        Me.frmGeral.Controls.Add(Me.CRMATR3)
        Me.frmGeral.Controls.Add(Me.txeDataAcaoAprovador)
        Me.frmGeral.Controls.Add(Me.Label34)
        Me.frmGeral.Controls.Add(Me.Label12)
        Me.frmGeral.Controls.Add(Me.Label14)
        Me.frmGeral.Controls.Add(Me.Label6)
        Me.frmGeral.Controls.Add(Me.Label8)
        Me.frmGeral.Controls.Add(Me.Label22)
        Me.frmGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmGeral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmGeral.Location = New System.Drawing.Point(12, 59)
        Me.frmGeral.Name = "frmGeral"
        Me.frmGeral.Size = New System.Drawing.Size(945, 380)
        Me.frmGeral.TabIndex = 17
        Me.frmGeral.TabStop = False
        '
        'cbSituacao
        '
        Me.cbSituacao.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSituacao.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbSituacao.Location = New System.Drawing.Point(136, 336)
        Me.cbSituacao.Name = "cbSituacao"
        Me.cbSituacao.Size = New System.Drawing.Size(129, 21)
        Me.cbSituacao.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbSituacao.TabIndex = 45
        '
        'txObservacao
        '
        Me.txObservacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txObservacao.Location = New System.Drawing.Point(489, 278)
        Me.txObservacao.MaxLength = 250
        Me.txObservacao.Multiline = True
        Me.txObservacao.Name = "txObservacao"
        Me.txObservacao.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
        Me.txObservacao.Size = New System.Drawing.Size(448, 89)
        Me.txObservacao.TabIndex = 26
        Me.txObservacao.TabStop = False
        '
        'fraDados
        '
        Me.fraDados.BackColor = System.Drawing.SystemColors.Control
        Me.fraDados.Controls.Add(Me.txCargo)
        Me.fraDados.Controls.Add(Me.cmdPList_000)
        Me.fraDados.Controls.Add(Me.Frame1)
        Me.fraDados.Controls.Add(Me.txClasse)
        Me.fraDados.Controls.Add(Me.txTabSal)
        Me.fraDados.Controls.Add(Me.txGrupo)
        Me.fraDados.Controls.Add(Me.cbNiveis)
        Me.fraDados.Controls.Add(Me.txSalario)
        Me.fraDados.Controls.Add(Me.txeDataProg)
        Me.fraDados.Controls.Add(Me.Label5)
        Me.fraDados.Controls.Add(Me.Label1)
        Me.fraDados.Controls.Add(Me.lblCargo)
        Me.fraDados.Controls.Add(Me.Label11)
        Me.fraDados.Controls.Add(Me.Label10)
        Me.fraDados.Controls.Add(Me.Label9)
        Me.fraDados.Controls.Add(Me.Label7)
        Me.fraDados.Enabled = False
        Me.fraDados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraDados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraDados.Location = New System.Drawing.Point(488, 14)
        Me.fraDados.Name = "fraDados"
        Me.fraDados.Size = New System.Drawing.Size(449, 234)
        Me.fraDados.TabIndex = 18
        Me.fraDados.TabStop = False
        '
        'txCargo
        '
        Me.txCargo.Enabled = False
        Me.txCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargo.Location = New System.Drawing.Point(64, 64)
        Me.txCargo.Name = "txCargo"
        Me.txCargo.Size = New System.Drawing.Size(83, 20)
        Me.txCargo.TabIndex = 42
        '
        'cmdPList_000
        '
        Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_000.DisabledPicture = CType(resources.GetObject("cmdPList_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_000.Location = New System.Drawing.Point(150, 63)
        Me.cmdPList_000.Name = "cmdPList_000"
        Me.cmdPList_000.Picture = CType(resources.GetObject("cmdPList_000.Picture"), System.Drawing.Image)
        Me.cmdPList_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPList_000.TabIndex = 41
        Me.cmdPList_000.Text = "..."
        Me.cmdPList_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.lblCodTabRef)
        Me.Frame1.Controls.Add(Me.lblTabRefVig)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 152)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(417, 73)
        Me.Frame1.TabIndex = 38
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Tabela Salarial de Referência"
        '
        'lblCodTabRef
        '
        Me.lblCodTabRef.BackColor = System.Drawing.SystemColors.Control
        Me.lblCodTabRef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodTabRef.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCodTabRef.Location = New System.Drawing.Point(17, 24)
        Me.lblCodTabRef.Name = "lblCodTabRef"
        Me.lblCodTabRef.Size = New System.Drawing.Size(393, 17)
        Me.lblCodTabRef.TabIndex = 40
        Me.lblCodTabRef.Text = "lblCodTabRef"
        '
        'lblTabRefVig
        '
        Me.lblTabRefVig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabRefVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabRefVig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTabRefVig.Location = New System.Drawing.Point(17, 48)
        Me.lblTabRefVig.Name = "lblTabRefVig"
        Me.lblTabRefVig.Size = New System.Drawing.Size(393, 17)
        Me.lblTabRefVig.TabIndex = 39
        Me.lblTabRefVig.Text = "lblTabRefVig"
        '
        'txClasse
        '
        Me.txClasse.Enabled = False
        Me.txClasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txClasse.Location = New System.Drawing.Point(64, 88)
        Me.txClasse.Name = "txClasse"
        Me.txClasse.Size = New System.Drawing.Size(83, 20)
        Me.txClasse.TabIndex = 34
        '
        'txTabSal
        '
        Me.txTabSal.Enabled = False
        Me.txTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTabSal.Location = New System.Drawing.Point(64, 40)
        Me.txTabSal.Name = "txTabSal"
        Me.txTabSal.Size = New System.Drawing.Size(369, 20)
        Me.txTabSal.TabIndex = 22
        '
        'txGrupo
        '
        Me.txGrupo.Enabled = False
        Me.txGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txGrupo.Location = New System.Drawing.Point(64, 15)
        Me.txGrupo.Name = "txGrupo"
        Me.txGrupo.Size = New System.Drawing.Size(369, 20)
        Me.txGrupo.TabIndex = 21
        '
        'cbNiveis
        '
        Me.cbNiveis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNiveis.Location = New System.Drawing.Point(64, 113)
        Me.cbNiveis.Name = "cbNiveis"
        Me.cbNiveis.Size = New System.Drawing.Size(169, 21)
        Me.cbNiveis.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbNiveis.TabIndex = 20
        '
        'txSalario
        '
        Me.txSalario.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSalario.Location = New System.Drawing.Point(144, 113)
        Me.txSalario.Name = "txSalario"
        Me.txSalario.Size = New System.Drawing.Size(98, 20)
        Me.txSalario.TabIndex = 19
        '
        'txeDataProg
        '
        Me.txeDataProg.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataProg.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataProg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataProg.HidePromptOnLeave = True
        Me.txeDataProg.Location = New System.Drawing.Point(347, 114)
        Me.txeDataProg.Name = "txeDataProg"
        Me.txeDataProg.ResetOnPrompt = False
        Me.txeDataProg.ResetOnSpace = False
        Me.txeDataProg.Size = New System.Drawing.Size(82, 20)
        Me.txeDataProg.TabIndex = 47
        Me.txeDataProg.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(251, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Data Programada:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(22, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Cargo:"
        '
        'lblCargo
        '
        Me.lblCargo.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargo.ForeColor = System.Drawing.Color.Blue
        Me.lblCargo.Location = New System.Drawing.Point(177, 68)
        Me.lblCargo.Name = "lblCargo"
        Me.lblCargo.Size = New System.Drawing.Size(260, 13)
        Me.lblCargo.TabIndex = 43
        Me.lblCargo.Text = "lblCargo"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(11, 92)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 17)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Classe:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(11, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 17)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Tab. Sal:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(19, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(41, 17)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Grupo:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(18, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Salário:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(8, 32)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(473, 76)
        Me.CRMATR1.TabIndex = 27
        '
        'CRMATR2
        '
        Me.CRMATR2.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR2.Location = New System.Drawing.Point(8, 144)
        Me.CRMATR2.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR2.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR2.Name = "CRMATR2"
        Me.CRMATR2.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR2.Size = New System.Drawing.Size(473, 76)
        Me.CRMATR2.TabIndex = 28
        '
        'CRMATR3
        '
        Me.CRMATR3.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.CRMATR3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR3.Location = New System.Drawing.Point(8, 252)
        Me.CRMATR3.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR3.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR3.Name = "CRMATR3"
        Me.CRMATR3.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR3.Size = New System.Drawing.Size(473, 76)
        Me.CRMATR3.TabIndex = 29
        '
        'txeDataAcaoAprovador
        '
        Me.txeDataAcaoAprovador.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataAcaoAprovador.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataAcaoAprovador.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAcaoAprovador.HidePromptOnLeave = True
        Me.txeDataAcaoAprovador.Location = New System.Drawing.Point(395, 337)
        Me.txeDataAcaoAprovador.Name = "txeDataAcaoAprovador"
        Me.txeDataAcaoAprovador.ResetOnPrompt = False
        Me.txeDataAcaoAprovador.ResetOnSpace = False
        Me.txeDataAcaoAprovador.Size = New System.Drawing.Size(81, 20)
        Me.txeDataAcaoAprovador.TabIndex = 36
        Me.txeDataAcaoAprovador.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(28, 339)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(104, 13)
        Me.Label34.TabIndex = 46
        Me.Label34.Text = "Situação Solicitação"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(304, 340)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(85, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Data Aprovação"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(10, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 33
        Me.Label14.Text = "Requisitante"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(11, 131)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Colaborador selecionado"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(11, 240)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(56, 13)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Aprovador"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(487, 261)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(65, 13)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Observação"
        '
        'txeDataInclusao
        '
        Me.txeDataInclusao.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDataInclusao.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDataInclusao.Enabled = False
        Me.txeDataInclusao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataInclusao.HidePromptOnLeave = True
        Me.txeDataInclusao.Location = New System.Drawing.Point(608, 29)
        Me.txeDataInclusao.Name = "txeDataInclusao"
        Me.txeDataInclusao.ResetOnPrompt = False
        Me.txeDataInclusao.ResetOnSpace = False
        Me.txeDataInclusao.Size = New System.Drawing.Size(81, 20)
        Me.txeDataInclusao.TabIndex = 4
        Me.txeDataInclusao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(531, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Data Inclusão"
        '
        'f77CadSolicAltSalarial
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(979, 572)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.picTitulo)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 50104000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77CadSolicAltSalarial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.picTitulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picTitulo.ResumeLayout(False)
        Me.picTitulo.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.frFiltroSituacao.ResumeLayout(False)
        Me.frFiltroSituacao.PerformLayout()
        Me.fraIntervaloDatas_000.ResumeLayout(False)
        Me.fraIntervaloDatas_000.PerformLayout()
        CType(Me.grGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmGeral.ResumeLayout(False)
        Me.frmGeral.PerformLayout()
        Me.fraDados.ResumeLayout(False)
        Me.fraDados.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRMATR3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents picTitulo As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents lblSubtitulo As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents cmdBusca As VBLibrary.VB6CommandButton
    Public WithEvents frFiltroSituacao As VBLibrary.VB6Frame
    Public WithEvents cbSelSituacao As VBLibrary.VB6ComboBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents fraIntervaloDatas_000 As VBLibrary.VB6Frame
    Public WithEvents mskDataFim_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents mskDataIni_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents lblDataFim_000 As VBLibrary.VB6Label
    Public WithEvents lblDataIni_000 As VBLibrary.VB6Label
    Public WithEvents grGrid As VBLibrary.VB6MSFlexGrid
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents frmGeral As VBLibrary.VB6Frame
    Public WithEvents cbSituacao As VBLibrary.VB6ComboBox
    Public WithEvents txObservacao As VBLibrary.VB6TextBox
    Public WithEvents fraDados As VBLibrary.VB6Frame
    Public WithEvents txCargo As VBLibrary.VB6TextBox
    Public WithEvents cmdPList_000 As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents lblCodTabRef As VBLibrary.VB6Label
    Public WithEvents lblTabRefVig As VBLibrary.VB6Label
    Public WithEvents txClasse As VBLibrary.VB6TextBox
    Public WithEvents txTabSal As VBLibrary.VB6TextBox
    Public WithEvents txGrupo As VBLibrary.VB6TextBox
    Public WithEvents cbNiveis As VBLibrary.VB6ComboBox
    Public WithEvents txSalario As VBLibrary.VB6TextBox
    Public WithEvents txeDataProg As VBLibrary.VB6MaskEdBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents lblCargo As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents CRMATR2 As CRSelMat80.CRMATR
    Public WithEvents CRMATR3 As CRSelMat80.CRMATR
    Public WithEvents txeDataAcaoAprovador As VBLibrary.VB6MaskEdBox
    Public WithEvents Label34 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents txeDataInclusao As VBLibrary.VB6MaskEdBox
    Public WithEvents Label3 As VBLibrary.VB6Label
End Class
