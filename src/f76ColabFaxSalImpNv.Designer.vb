<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f76ColabFaxSalImpNv
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Public opCompBusca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdMarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public cmdDesmarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chkInclDesl As VBLibrary.VB6CheckBox
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents opCompBusca_001 As VBLibrary.VB6OptionButton
    Public WithEvents opCompBusca_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents chkAjuste As VBLibrary.VB6CheckBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents mskDtAdmI As VBLibrary.VB6MaskEdBox
    Public WithEvents mskDtAdmF As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Frame11 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_004 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomSubgrupo2 As VBLibrary.VB6TextBox
    Public WithEvents txDenomSubgrupo1 As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomGrupo As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents frAjuste As VBLibrary.VB6Frame
    Public WithEvents txQHAjuste As VBLibrary.VB6TextBox
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents opRes_000 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_002 As VBLibrary.VB6OptionButton
    Public WithEvents frEstrLot As VBLibrary.VB6Frame
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents frOrdem As VBLibrary.VB6Frame
    Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
    Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
    Public WithEvents chkQbrTabSal As VBLibrary.VB6CheckBox
    Public WithEvents opTpRel_005 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRel_000 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRel_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRel_004 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRel_002 As VBLibrary.VB6OptionButton
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmarca_005 As VBLibrary.VB6CommandButton
    Public WithEvents cmdMarca_005 As VBLibrary.VB6CommandButton
    Public WithEvents LstSituacao As VBLibrary.VB6CheckedListBox
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmarca_004 As VBLibrary.VB6CommandButton
    Public WithEvents cmdMarca_004 As VBLibrary.VB6CommandButton
    Public WithEvents LstFilial As VBLibrary.VB6CheckedListBox
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents cmdDesmarca_003 As VBLibrary.VB6CommandButton
    Public WithEvents cmdMarca_003 As VBLibrary.VB6CommandButton
    Public WithEvents LstLotacao As VBLibrary.VB6CheckedListBox
    Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
    Public WithEvents LstGrupos As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdMarca_000 As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca_000 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
    Public WithEvents LstCargo As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdMarca_002 As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca_002 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab1_TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents LstTpPes As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdMarca_006 As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca_006 As VBLibrary.VB6CommandButton
    Public WithEvents SSTab1_TabPage7 As System.Windows.Forms.TabPage
    Public WithEvents LstColab As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdMarca_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdDesmarca_001 As VBLibrary.VB6CommandButton
    Public WithEvents CRMATR1 As CRSelMat80.CRMATR
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ColabFaxSalImpNv))
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.chkInclDesl = New VBLibrary.VB6CheckBox()
        Me.Frame7 = New VBLibrary.VB6Frame()
        Me.opCompBusca_001 = New VBLibrary.VB6OptionButton()
        Me.opCompBusca_000 = New VBLibrary.VB6OptionButton()
        Me.Frame6 = New VBLibrary.VB6Frame()
        Me.mskCompet = New VBLibrary.VB6MaskEdBox()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.chkAjuste = New VBLibrary.VB6CheckBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.mskDtAdmI = New VBLibrary.VB6MaskEdBox()
        Me.mskDtAdmF = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Frame11 = New VBLibrary.VB6Frame()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.txDenomSubgrupo2 = New VBLibrary.VB6TextBox()
        Me.txDenomSubgrupo1 = New VBLibrary.VB6TextBox()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.frAjuste = New VBLibrary.VB6Frame()
        Me.txQHAjuste = New VBLibrary.VB6TextBox()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.opRes_000 = New VBLibrary.VB6OptionButton()
        Me.opRes_001 = New VBLibrary.VB6OptionButton()
        Me.opRes_002 = New VBLibrary.VB6OptionButton()
        Me.frEstrLot = New VBLibrary.VB6Frame()
        Me.opEstrLot_000 = New VBLibrary.VB6OptionButton()
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton()
        Me.txSubDvLot = New VBLibrary.VB6TextBox()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.frOrdem = New VBLibrary.VB6Frame()
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton()
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton()
        Me.chkQbrTabSal = New VBLibrary.VB6CheckBox()
        Me.opTpRel_005 = New VBLibrary.VB6OptionButton()
        Me.opTpRel_000 = New VBLibrary.VB6OptionButton()
        Me.opTpRel_001 = New VBLibrary.VB6OptionButton()
        Me.opTpRel_004 = New VBLibrary.VB6OptionButton()
        Me.opTpRel_002 = New VBLibrary.VB6OptionButton()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.cmdDesmarca_005 = New VBLibrary.VB6CommandButton()
        Me.cmdMarca_005 = New VBLibrary.VB6CommandButton()
        Me.LstSituacao = New VBLibrary.VB6CheckedListBox()
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me.cmdDesmarca_004 = New VBLibrary.VB6CommandButton()
        Me.cmdMarca_004 = New VBLibrary.VB6CommandButton()
        Me.LstFilial = New VBLibrary.VB6CheckedListBox()
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmdDesmarca_003 = New VBLibrary.VB6CommandButton()
        Me.cmdMarca_003 = New VBLibrary.VB6CommandButton()
        Me.LstLotacao = New VBLibrary.VB6CheckedListBox()
        Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me.LstGrupos = New VBLibrary.VB6CheckedListBox()
        Me.cmdMarca_000 = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca_000 = New VBLibrary.VB6CommandButton()
        Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
        Me.LstCargo = New VBLibrary.VB6CheckedListBox()
        Me.cmdMarca_002 = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca_002 = New VBLibrary.VB6CommandButton()
        Me.SSTab1_TabPage6 = New System.Windows.Forms.TabPage()
        Me.LstTpPes = New VBLibrary.VB6CheckedListBox()
        Me.cmdMarca_006 = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca_006 = New VBLibrary.VB6CommandButton()
        Me.SSTab1_TabPage7 = New System.Windows.Forms.TabPage()
        Me.LstColab = New VBLibrary.VB6CheckedListBox()
        Me.cmdMarca_001 = New VBLibrary.VB6CommandButton()
        Me.cmdDesmarca_001 = New VBLibrary.VB6CommandButton()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.frAjuste.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.frEstrLot.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frOrdem.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.SSTab1_TabPage4.SuspendLayout()
        Me.SSTab1_TabPage5.SuspendLayout()
        Me.SSTab1_TabPage6.SuspendLayout()
        Me.SSTab1_TabPage7.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(628, 45)
        Me.Picture1.TabIndex = 0
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
        Me.lblTitulo.TabIndex = 1
        Me.lblTitulo.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(252, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Emissão dos colaboradores por faixas de referência."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(604, 80)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 1
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage5)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage6)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage7)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 84)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(613, 347)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 3
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.chkInclDesl)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame7)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame6)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkAjuste)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame11)
        Me.SSTab1_TabPage0.Controls.Add(Me.frAjuste)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
        Me.SSTab1_TabPage0.Controls.Add(Me.frEstrLot)
        Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Opções"
        '
        'chkInclDesl
        '
        Me.chkInclDesl.BackColor = System.Drawing.SystemColors.Control
        Me.chkInclDesl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInclDesl.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkInclDesl.Location = New System.Drawing.Point(518, 236)
        Me.chkInclDesl.Name = "chkInclDesl"
        Me.chkInclDesl.Size = New System.Drawing.Size(82, 44)
        Me.chkInclDesl.TabIndex = 65
        Me.chkInclDesl.Text = "Inclui Desligados do Mês"
        Me.chkInclDesl.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.opCompBusca_001)
        Me.Frame7.Controls.Add(Me.opCompBusca_000)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(324, 188)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(277, 37)
        Me.Frame7.TabIndex = 56
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Mês de Busca dos Adicionais na Ficha Financeira"
        '
        'opCompBusca_001
        '
        Me.opCompBusca_001.BackColor = System.Drawing.SystemColors.Control
        Me.opCompBusca_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCompBusca_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCompBusca_001.Location = New System.Drawing.Point(111, 16)
        Me.opCompBusca_001.Name = "opCompBusca_001"
        Me.opCompBusca_001.Size = New System.Drawing.Size(164, 16)
        Me.opCompBusca_001.TabIndex = 58
        Me.opCompBusca_001.TabStop = True
        Me.opCompBusca_001.Text = "Mês Anterior à Competência"
        Me.opCompBusca_001.UseVisualStyleBackColor = False
        '
        'opCompBusca_000
        '
        Me.opCompBusca_000.BackColor = System.Drawing.SystemColors.Control
        Me.opCompBusca_000.Checked = True
        Me.opCompBusca_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opCompBusca_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opCompBusca_000.Location = New System.Drawing.Point(8, 16)
        Me.opCompBusca_000.Name = "opCompBusca_000"
        Me.opCompBusca_000.Size = New System.Drawing.Size(100, 16)
        Me.opCompBusca_000.TabIndex = 57
        Me.opCompBusca_000.TabStop = True
        Me.opCompBusca_000.Text = "Competência"
        Me.opCompBusca_000.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.mskCompet)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(324, 12)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Size = New System.Drawing.Size(277, 37)
        Me.Frame6.TabIndex = 53
        Me.Frame6.TabStop = False
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(149, 12)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(67, 20)
        Me.mskCompet.TabIndex = 54
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(140, 16)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Competência do Relatório"
        '
        'chkAjuste
        '
        Me.chkAjuste.BackColor = System.Drawing.SystemColors.Control
        Me.chkAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAjuste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAjuste.Location = New System.Drawing.Point(328, 226)
        Me.chkAjuste.Name = "chkAjuste"
        Me.chkAjuste.Size = New System.Drawing.Size(186, 17)
        Me.chkAjuste.TabIndex = 18
        Me.chkAjuste.Text = "Ajusta Salário à Carga Horária"
        Me.chkAjuste.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.mskDtAdmI)
        Me.Frame2.Controls.Add(Me.mskDtAdmF)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(324, 276)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(277, 40)
        Me.Frame2.TabIndex = 48
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Datas de Admissão"
        '
        'mskDtAdmI
        '
        Me.mskDtAdmI.AllowPromptAsInput = False
        Me.mskDtAdmI.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDtAdmI.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtAdmI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtAdmI.HidePromptOnLeave = True
        Me.mskDtAdmI.Location = New System.Drawing.Point(56, 16)
        Me.mskDtAdmI.Mask = "##/##/####"
        Me.mskDtAdmI.Name = "mskDtAdmI"
        Me.mskDtAdmI.ResetOnPrompt = False
        Me.mskDtAdmI.ResetOnSpace = False
        Me.mskDtAdmI.Size = New System.Drawing.Size(81, 20)
        Me.mskDtAdmI.TabIndex = 49
        Me.mskDtAdmI.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'mskDtAdmF
        '
        Me.mskDtAdmF.AllowPromptAsInput = False
        Me.mskDtAdmF.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskDtAdmF.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskDtAdmF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDtAdmF.HidePromptOnLeave = True
        Me.mskDtAdmF.Location = New System.Drawing.Point(184, 16)
        Me.mskDtAdmF.Mask = "##/##/####"
        Me.mskDtAdmF.Name = "mskDtAdmF"
        Me.mskDtAdmF.ResetOnPrompt = False
        Me.mskDtAdmF.ResetOnSpace = False
        Me.mskDtAdmF.Size = New System.Drawing.Size(81, 20)
        Me.mskDtAdmF.TabIndex = 50
        Me.mskDtAdmF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(151, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Final"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(18, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Inicial"
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.cmdPLst_004)
        Me.Frame11.Controls.Add(Me.txDenomSubgrupo2)
        Me.Frame11.Controls.Add(Me.txDenomSubgrupo1)
        Me.Frame11.Controls.Add(Me.cmdPLst_003)
        Me.Frame11.Controls.Add(Me.txDenomGrupo)
        Me.Frame11.Controls.Add(Me.cmdPLst_002)
        Me.Frame11.Controls.Add(Me.Label4)
        Me.Frame11.Controls.Add(Me.Label3)
        Me.Frame11.Controls.Add(Me.Label13)
        Me.Frame11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(324, 48)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Size = New System.Drawing.Size(277, 141)
        Me.Frame11.TabIndex = 44
        Me.Frame11.TabStop = False
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.Enabled = False
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(244, 111)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 63
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'txDenomSubgrupo2
        '
        Me.txDenomSubgrupo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomSubgrupo2.Location = New System.Drawing.Point(8, 112)
        Me.txDenomSubgrupo2.MaxLength = 50
        Me.txDenomSubgrupo2.Name = "txDenomSubgrupo2"
        Me.txDenomSubgrupo2.Size = New System.Drawing.Size(233, 20)
        Me.txDenomSubgrupo2.TabIndex = 62
        Me.txDenomSubgrupo2.TabStop = False
        Me.txDenomSubgrupo2.Text = " "
        '
        'txDenomSubgrupo1
        '
        Me.txDenomSubgrupo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomSubgrupo1.Location = New System.Drawing.Point(8, 68)
        Me.txDenomSubgrupo1.MaxLength = 50
        Me.txDenomSubgrupo1.Name = "txDenomSubgrupo1"
        Me.txDenomSubgrupo1.Size = New System.Drawing.Size(233, 20)
        Me.txDenomSubgrupo1.TabIndex = 60
        Me.txDenomSubgrupo1.TabStop = False
        Me.txDenomSubgrupo1.Text = " "
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Enabled = False
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(244, 67)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 59
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(8, 28)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(233, 20)
        Me.txDenomGrupo.TabIndex = 46
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(244, 27)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 45
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(5, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(261, 13)
        Me.Label4.TabIndex = 64
        Me.Label4.Text = "Selecione o Subgrupo referente ao segundo adicional"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(256, 13)
        Me.Label3.TabIndex = 61
        Me.Label3.Text = "Selecione o Subgrupo referente ao primeiro adicional"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(5, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(226, 13)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Selecione o Grupo de Rubricas dos Adicionais"
        '
        'frAjuste
        '
        Me.frAjuste.BackColor = System.Drawing.SystemColors.Control
        Me.frAjuste.Controls.Add(Me.txQHAjuste)
        Me.frAjuste.Controls.Add(Me.Label9)
        Me.frAjuste.Enabled = False
        Me.frAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frAjuste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frAjuste.Location = New System.Drawing.Point(324, 239)
        Me.frAjuste.Name = "frAjuste"
        Me.frAjuste.Size = New System.Drawing.Size(189, 37)
        Me.frAjuste.TabIndex = 19
        Me.frAjuste.TabStop = False
        '
        'txQHAjuste
        '
        Me.txQHAjuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txQHAjuste.Location = New System.Drawing.Point(132, 12)
        Me.txQHAjuste.Name = "txQHAjuste"
        Me.txQHAjuste.Size = New System.Drawing.Size(49, 20)
        Me.txQHAjuste.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(7, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Carga Horária de Ajuste"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opRes_000)
        Me.Frame3.Controls.Add(Me.opRes_001)
        Me.Frame3.Controls.Add(Me.opRes_002)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(12, 204)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(305, 41)
        Me.Frame3.TabIndex = 14
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Resumos por:"
        '
        'opRes_000
        '
        Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_000.Checked = True
        Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_000.Location = New System.Drawing.Point(12, 18)
        Me.opRes_000.Name = "opRes_000"
        Me.opRes_000.Size = New System.Drawing.Size(84, 17)
        Me.opRes_000.TabIndex = 17
        Me.opRes_000.TabStop = True
        Me.opRes_000.Text = "Empresa"
        Me.opRes_000.UseVisualStyleBackColor = False
        '
        'opRes_001
        '
        Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_001.Location = New System.Drawing.Point(104, 18)
        Me.opRes_001.Name = "opRes_001"
        Me.opRes_001.Size = New System.Drawing.Size(64, 17)
        Me.opRes_001.TabIndex = 16
        Me.opRes_001.TabStop = True
        Me.opRes_001.Text = "Filial"
        Me.opRes_001.UseVisualStyleBackColor = False
        '
        'opRes_002
        '
        Me.opRes_002.BackColor = System.Drawing.SystemColors.Control
        Me.opRes_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRes_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRes_002.Location = New System.Drawing.Point(204, 18)
        Me.opRes_002.Name = "opRes_002"
        Me.opRes_002.Size = New System.Drawing.Size(92, 17)
        Me.opRes_002.TabIndex = 15
        Me.opRes_002.TabStop = True
        Me.opRes_002.Text = "Lotação"
        Me.opRes_002.UseVisualStyleBackColor = False
        '
        'frEstrLot
        '
        Me.frEstrLot.BackColor = System.Drawing.SystemColors.Control
        Me.frEstrLot.Controls.Add(Me.opEstrLot_000)
        Me.frEstrLot.Controls.Add(Me.opEstrLot_001)
        Me.frEstrLot.Controls.Add(Me.txSubDvLot)
        Me.frEstrLot.Controls.Add(Me.cmdPLst_001)
        Me.frEstrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEstrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEstrLot.Location = New System.Drawing.Point(12, 252)
        Me.frEstrLot.Name = "frEstrLot"
        Me.frEstrLot.Size = New System.Drawing.Size(305, 65)
        Me.frEstrLot.TabIndex = 9
        Me.frEstrLot.TabStop = False
        Me.frEstrLot.Text = "Código da Lotação"
        '
        'opEstrLot_000
        '
        Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_000.Checked = True
        Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_000.Location = New System.Drawing.Point(12, 20)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(63, 16)
        Me.opEstrLot_000.TabIndex = 13
        Me.opEstrLot_000.TabStop = True
        Me.opEstrLot_000.Text = "Inteiro"
        Me.opEstrLot_000.UseVisualStyleBackColor = False
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Enabled = False
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(12, 40)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(83, 16)
        Me.opEstrLot_001.TabIndex = 12
        Me.opEstrLot_001.TabStop = True
        Me.opEstrLot_001.Text = "Sub-divisão"
        Me.opEstrLot_001.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(97, 36)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(173, 20)
        Me.txSubDvLot.TabIndex = 11
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(273, 35)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 10
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.frOrdem)
        Me.Frame1.Controls.Add(Me.chkQbrTabSal)
        Me.Frame1.Controls.Add(Me.opTpRel_005)
        Me.Frame1.Controls.Add(Me.opTpRel_000)
        Me.Frame1.Controls.Add(Me.opTpRel_001)
        Me.Frame1.Controls.Add(Me.opTpRel_004)
        Me.Frame1.Controls.Add(Me.opTpRel_002)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 12)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(305, 185)
        Me.Frame1.TabIndex = 4
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Relatórios"
        '
        'frOrdem
        '
        Me.frOrdem.BackColor = System.Drawing.SystemColors.Control
        Me.frOrdem.Controls.Add(Me.opOrdem_000)
        Me.frOrdem.Controls.Add(Me.opOrdem_001)
        Me.frOrdem.Enabled = False
        Me.frOrdem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frOrdem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frOrdem.Location = New System.Drawing.Point(36, 139)
        Me.frOrdem.Name = "frOrdem"
        Me.frOrdem.Size = New System.Drawing.Size(161, 37)
        Me.frOrdem.TabIndex = 68
        Me.frOrdem.TabStop = False
        Me.frOrdem.Text = "Ordenação"
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Enabled = False
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(8, 16)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(64, 17)
        Me.opOrdem_000.TabIndex = 70
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Nome"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Enabled = False
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(80, 16)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(72, 17)
        Me.opOrdem_001.TabIndex = 69
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Salário"
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'chkQbrTabSal
        '
        Me.chkQbrTabSal.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrTabSal.Enabled = False
        Me.chkQbrTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrTabSal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrTabSal.Location = New System.Drawing.Point(36, 116)
        Me.chkQbrTabSal.Name = "chkQbrTabSal"
        Me.chkQbrTabSal.Size = New System.Drawing.Size(166, 17)
        Me.chkQbrTabSal.TabIndex = 67
        Me.chkQbrTabSal.Text = "Quebra por Tabela Salarial"
        Me.chkQbrTabSal.UseVisualStyleBackColor = False
        '
        'opTpRel_005
        '
        Me.opTpRel_005.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_005.Location = New System.Drawing.Point(16, 96)
        Me.opTpRel_005.Name = "opTpRel_005"
        Me.opTpRel_005.Size = New System.Drawing.Size(283, 16)
        Me.opTpRel_005.TabIndex = 66
        Me.opTpRel_005.TabStop = True
        Me.opTpRel_005.Text = "Comparativo de Salários com o Mercado"
        Me.opTpRel_005.UseVisualStyleBackColor = False
        '
        'opTpRel_000
        '
        Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_000.Checked = True
        Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_000.Location = New System.Drawing.Point(16, 16)
        Me.opTpRel_000.Name = "opTpRel_000"
        Me.opTpRel_000.Size = New System.Drawing.Size(247, 16)
        Me.opTpRel_000.TabIndex = 8
        Me.opTpRel_000.TabStop = True
        Me.opTpRel_000.Text = "Colaboradores por Faixa de Referência"
        Me.opTpRel_000.UseVisualStyleBackColor = False
        '
        'opTpRel_001
        '
        Me.opTpRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_001.Location = New System.Drawing.Point(16, 36)
        Me.opTpRel_001.Name = "opTpRel_001"
        Me.opTpRel_001.Size = New System.Drawing.Size(259, 16)
        Me.opTpRel_001.TabIndex = 7
        Me.opTpRel_001.TabStop = True
        Me.opTpRel_001.Text = "Colaboradores sem Faixa de Referência"
        Me.opTpRel_001.UseVisualStyleBackColor = False
        '
        'opTpRel_004
        '
        Me.opTpRel_004.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_004.Location = New System.Drawing.Point(16, 76)
        Me.opTpRel_004.Name = "opTpRel_004"
        Me.opTpRel_004.Size = New System.Drawing.Size(283, 16)
        Me.opTpRel_004.TabIndex = 6
        Me.opTpRel_004.TabStop = True
        Me.opTpRel_004.Text = "Colaboradores sem Faixa de Referência  -  RTG"
        Me.opTpRel_004.UseVisualStyleBackColor = False
        '
        'opTpRel_002
        '
        Me.opTpRel_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_002.Location = New System.Drawing.Point(16, 56)
        Me.opTpRel_002.Name = "opTpRel_002"
        Me.opTpRel_002.Size = New System.Drawing.Size(283, 16)
        Me.opTpRel_002.TabIndex = 5
        Me.opTpRel_002.TabStop = True
        Me.opTpRel_002.Text = "Colaboradores por Faixa de Referência  -  RTG"
        Me.opTpRel_002.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmarca_005)
        Me.SSTab1_TabPage1.Controls.Add(Me.cmdMarca_005)
        Me.SSTab1_TabPage1.Controls.Add(Me.LstSituacao)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Situações"
        '
        'cmdDesmarca_005
        '
        Me.cmdDesmarca_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_005.Location = New System.Drawing.Point(344, 42)
        Me.cmdDesmarca_005.Name = "cmdDesmarca_005"
        Me.cmdDesmarca_005.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_005.TabIndex = 24
        Me.cmdDesmarca_005.Text = "Desmarca Todos"
        Me.cmdDesmarca_005.UseVisualStyleBackColor = False
        '
        'cmdMarca_005
        '
        Me.cmdMarca_005.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_005.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_005.Location = New System.Drawing.Point(344, 16)
        Me.cmdMarca_005.Name = "cmdMarca_005"
        Me.cmdMarca_005.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_005.TabIndex = 23
        Me.cmdMarca_005.Text = "Marca Todos"
        Me.cmdMarca_005.UseVisualStyleBackColor = False
        '
        'LstSituacao
        '
        Me.LstSituacao.CheckOnClick = True
        Me.LstSituacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstSituacao.Location = New System.Drawing.Point(12, 16)
        Me.LstSituacao.Name = "LstSituacao"
        Me.LstSituacao.Size = New System.Drawing.Size(321, 244)
        Me.LstSituacao.TabIndex = 22
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmarca_004)
        Me.SSTab1_TabPage2.Controls.Add(Me.cmdMarca_004)
        Me.SSTab1_TabPage2.Controls.Add(Me.LstFilial)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Filiais"
        '
        'cmdDesmarca_004
        '
        Me.cmdDesmarca_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_004.Location = New System.Drawing.Point(436, 42)
        Me.cmdDesmarca_004.Name = "cmdDesmarca_004"
        Me.cmdDesmarca_004.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_004.TabIndex = 27
        Me.cmdDesmarca_004.Text = "Desmarca Todos"
        Me.cmdDesmarca_004.UseVisualStyleBackColor = False
        '
        'cmdMarca_004
        '
        Me.cmdMarca_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_004.Location = New System.Drawing.Point(436, 16)
        Me.cmdMarca_004.Name = "cmdMarca_004"
        Me.cmdMarca_004.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_004.TabIndex = 26
        Me.cmdMarca_004.Text = "Marca Todos"
        Me.cmdMarca_004.UseVisualStyleBackColor = False
        '
        'LstFilial
        '
        Me.LstFilial.CheckOnClick = True
        Me.LstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstFilial.Location = New System.Drawing.Point(12, 16)
        Me.LstFilial.Name = "LstFilial"
        Me.LstFilial.Size = New System.Drawing.Size(413, 244)
        Me.LstFilial.TabIndex = 25
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdDesmarca_003)
        Me.SSTab1_TabPage3.Controls.Add(Me.cmdMarca_003)
        Me.SSTab1_TabPage3.Controls.Add(Me.LstLotacao)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Lotações"
        '
        'cmdDesmarca_003
        '
        Me.cmdDesmarca_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_003.Location = New System.Drawing.Point(436, 42)
        Me.cmdDesmarca_003.Name = "cmdDesmarca_003"
        Me.cmdDesmarca_003.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_003.TabIndex = 30
        Me.cmdDesmarca_003.Text = "Desmarca Todos"
        Me.cmdDesmarca_003.UseVisualStyleBackColor = False
        '
        'cmdMarca_003
        '
        Me.cmdMarca_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_003.Location = New System.Drawing.Point(436, 16)
        Me.cmdMarca_003.Name = "cmdMarca_003"
        Me.cmdMarca_003.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_003.TabIndex = 29
        Me.cmdMarca_003.Text = "Marca Todos"
        Me.cmdMarca_003.UseVisualStyleBackColor = False
        '
        'LstLotacao
        '
        Me.LstLotacao.CheckOnClick = True
        Me.LstLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstLotacao.Location = New System.Drawing.Point(12, 16)
        Me.LstLotacao.Name = "LstLotacao"
        Me.LstLotacao.Size = New System.Drawing.Size(413, 244)
        Me.LstLotacao.TabIndex = 28
        '
        'SSTab1_TabPage4
        '
        Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage4.Controls.Add(Me.LstGrupos)
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdMarca_000)
        Me.SSTab1_TabPage4.Controls.Add(Me.cmdDesmarca_000)
        Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
        Me.SSTab1_TabPage4.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage4.TabIndex = 4
        Me.SSTab1_TabPage4.Text = "Grupos de Cargos"
        '
        'LstGrupos
        '
        Me.LstGrupos.CheckOnClick = True
        Me.LstGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstGrupos.ItemDataValues = "LstCargo\r0"
        Me.LstGrupos.Location = New System.Drawing.Point(12, 16)
        Me.LstGrupos.Name = "LstGrupos"
        Me.LstGrupos.Size = New System.Drawing.Size(413, 244)
        Me.LstGrupos.TabIndex = 40
        '
        'cmdMarca_000
        '
        Me.cmdMarca_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_000.Location = New System.Drawing.Point(436, 16)
        Me.cmdMarca_000.Name = "cmdMarca_000"
        Me.cmdMarca_000.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_000.TabIndex = 39
        Me.cmdMarca_000.Text = "Marca Todos"
        Me.cmdMarca_000.UseVisualStyleBackColor = False
        '
        'cmdDesmarca_000
        '
        Me.cmdDesmarca_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_000.Location = New System.Drawing.Point(436, 42)
        Me.cmdDesmarca_000.Name = "cmdDesmarca_000"
        Me.cmdDesmarca_000.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_000.TabIndex = 38
        Me.cmdDesmarca_000.Text = "Desmarca Todos"
        Me.cmdDesmarca_000.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage5
        '
        Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage5.Controls.Add(Me.LstCargo)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdMarca_002)
        Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmarca_002)
        Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
        Me.SSTab1_TabPage5.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage5.TabIndex = 5
        Me.SSTab1_TabPage5.Text = "Cargos"
        '
        'LstCargo
        '
        Me.LstCargo.CheckOnClick = True
        Me.LstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstCargo.ItemDataValues = "LstCargo\r0"
        Me.LstCargo.Location = New System.Drawing.Point(12, 16)
        Me.LstCargo.Name = "LstCargo"
        Me.LstCargo.Size = New System.Drawing.Size(413, 244)
        Me.LstCargo.TabIndex = 37
        '
        'cmdMarca_002
        '
        Me.cmdMarca_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_002.Location = New System.Drawing.Point(436, 16)
        Me.cmdMarca_002.Name = "cmdMarca_002"
        Me.cmdMarca_002.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_002.TabIndex = 36
        Me.cmdMarca_002.Text = "Marca Todos"
        Me.cmdMarca_002.UseVisualStyleBackColor = False
        '
        'cmdDesmarca_002
        '
        Me.cmdDesmarca_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_002.Location = New System.Drawing.Point(436, 42)
        Me.cmdDesmarca_002.Name = "cmdDesmarca_002"
        Me.cmdDesmarca_002.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_002.TabIndex = 35
        Me.cmdDesmarca_002.Text = "Desmarca Todos"
        Me.cmdDesmarca_002.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage6
        '
        Me.SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage6.Controls.Add(Me.LstTpPes)
        Me.SSTab1_TabPage6.Controls.Add(Me.cmdMarca_006)
        Me.SSTab1_TabPage6.Controls.Add(Me.cmdDesmarca_006)
        Me.SSTab1_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage6.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage6.Name = "SSTab1_TabPage6"
        Me.SSTab1_TabPage6.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage6.TabIndex = 6
        Me.SSTab1_TabPage6.Text = "Tipos de Pessoa"
        '
        'LstTpPes
        '
        Me.LstTpPes.CheckOnClick = True
        Me.LstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstTpPes.ItemDataValues = "LstTpPes\r0"
        Me.LstTpPes.Location = New System.Drawing.Point(12, 16)
        Me.LstTpPes.Name = "LstTpPes"
        Me.LstTpPes.Size = New System.Drawing.Size(293, 244)
        Me.LstTpPes.TabIndex = 34
        '
        'cmdMarca_006
        '
        Me.cmdMarca_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_006.Location = New System.Drawing.Point(316, 16)
        Me.cmdMarca_006.Name = "cmdMarca_006"
        Me.cmdMarca_006.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_006.TabIndex = 33
        Me.cmdMarca_006.Text = "Marca Todos"
        Me.cmdMarca_006.UseVisualStyleBackColor = False
        '
        'cmdDesmarca_006
        '
        Me.cmdDesmarca_006.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_006.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_006.Location = New System.Drawing.Point(316, 42)
        Me.cmdDesmarca_006.Name = "cmdDesmarca_006"
        Me.cmdDesmarca_006.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_006.TabIndex = 32
        Me.cmdDesmarca_006.Text = "Desmarca Todos"
        Me.cmdDesmarca_006.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage7
        '
        Me.SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage7.Controls.Add(Me.LstColab)
        Me.SSTab1_TabPage7.Controls.Add(Me.cmdMarca_001)
        Me.SSTab1_TabPage7.Controls.Add(Me.cmdDesmarca_001)
        Me.SSTab1_TabPage7.Controls.Add(Me.CRMATR1)
        Me.SSTab1_TabPage7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage7.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage7.Name = "SSTab1_TabPage7"
        Me.SSTab1_TabPage7.Size = New System.Drawing.Size(605, 319)
        Me.SSTab1_TabPage7.TabIndex = 7
        Me.SSTab1_TabPage7.Text = "Colaboradores"
        '
        'LstColab
        '
        Me.LstColab.CheckOnClick = True
        Me.LstColab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstColab.ItemDataValues = "LstCargo\r0"
        Me.LstColab.Location = New System.Drawing.Point(12, 84)
        Me.LstColab.Name = "LstColab"
        Me.LstColab.Size = New System.Drawing.Size(445, 184)
        Me.LstColab.TabIndex = 43
        '
        'cmdMarca_001
        '
        Me.cmdMarca_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMarca_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarca_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMarca_001.Location = New System.Drawing.Point(468, 84)
        Me.cmdMarca_001.Name = "cmdMarca_001"
        Me.cmdMarca_001.Size = New System.Drawing.Size(97, 22)
        Me.cmdMarca_001.TabIndex = 42
        Me.cmdMarca_001.Text = "Marca Todos"
        Me.cmdMarca_001.UseVisualStyleBackColor = False
        '
        'cmdDesmarca_001
        '
        Me.cmdDesmarca_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmarca_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmarca_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmarca_001.Location = New System.Drawing.Point(468, 110)
        Me.cmdDesmarca_001.Name = "cmdDesmarca_001"
        Me.cmdDesmarca_001.Size = New System.Drawing.Size(97, 22)
        Me.cmdDesmarca_001.TabIndex = 41
        Me.cmdDesmarca_001.Text = "Desmarca Todos"
        Me.cmdDesmarca_001.UseVisualStyleBackColor = False
        '
        'CRMATR1
        '
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(7, 4)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBLibrary.VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(586, 76)
        Me.CRMATR1.TabIndex = 31
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(628, 39)
        Me.CRTBAR1.TabIndex = 71
        '
        'f76ColabFaxSalImpNv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(628, 440)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.SSTab1)
        Me.HelpContextID = 30400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 64)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ColabFaxSalImpNv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Colaboradores por Faixa de Referência"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.frAjuste.ResumeLayout(False)
        Me.frAjuste.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.frEstrLot.ResumeLayout(False)
        Me.frEstrLot.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.frOrdem.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage4.ResumeLayout(False)
        Me.SSTab1_TabPage5.ResumeLayout(False)
        Me.SSTab1_TabPage6.ResumeLayout(False)
        Me.SSTab1_TabPage7.ResumeLayout(False)
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
