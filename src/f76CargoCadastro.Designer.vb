<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76CargoCadastro
    Inherits VBLibrary.VB6Form

#Region "Windows Form Designer generated code "
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponents()
        AddHandler CRTBAR1.Clicado, AddressOf CRTBAR1_Clicado
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        InitializeComponent()
        opSitCargo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSitCargo_000, opSitCargo_001, opSitCargo_002})
        opContagemEsp = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opContagemEsp_000, opContagemEsp_001, opContagemEsp_002})
        opDedicExcl = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opDedicExcl_000, opDedicExcl_001})
        opAcumCargo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opAcumCargo_000, opAcumCargo_001, opAcumCargo_002, opAcumCargo_003})
        cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_000, cmdPLst_001, cmdPLst_002, cmdPLst_003})
        Me.ObjectIsInitializing = False
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Public opSitCargo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opContagemEsp As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opDedicExcl As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opAcumCargo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76CargoCadastro))
        Me.chkCargosAtivos = New VBLibrary.VB6CheckBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.SSTab1 = New VBLibrary.VB6SSTab()
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.chkElegivelAvalMetas = New VBLibrary.VB6CheckBox()
        Me.chkElegivelAvalCompet = New VBLibrary.VB6CheckBox()
        Me.chkNIntegraESocial = New VBLibrary.VB6CheckBox()
        Me.chkESindCarreiraPublica = New VBLibrary.VB6CheckBox()
        Me.chkDescansoAdicional = New VBLibrary.VB6CheckBox()
        Me.chkElegivelFuncConf = New VBLibrary.VB6CheckBox()
        Me.chkESindCargoPublico = New VBLibrary.VB6CheckBox()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.txCodJobID = New VBLibrary.VB6TextBox()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.txCodCBO = New VBLibrary.VB6TextBox()
        Me.txCodCBO2002 = New VBLibrary.VB6TextBox()
        Me.txCodCargo = New VBLibrary.VB6TextBox()
        Me.chkHabilitado = New VBLibrary.VB6CheckBox()
        Me.chkMenorAprendiz = New VBLibrary.VB6CheckBox()
        Me.chkIdSecretaria = New VBLibrary.VB6CheckBox()
        Me.txDenom = New VBLibrary.VB6TextBox()
        Me.txDenomEstr = New VBLibrary.VB6TextBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.LblJobId = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me.frCargoCarreiraPublicos = New VBLibrary.VB6Frame()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.txCarreira = New VBLibrary.VB6TextBox()
        Me.lblCarreira = New VBLibrary.VB6Label()
        Me.lblTitCarreira = New VBLibrary.VB6Label()
        Me.txNrLei = New VBLibrary.VB6TextBox()
        Me.txeESDtLei = New VBLibrary.VB6MaskEdBox()
        Me.frSitCargo = New VBLibrary.VB6Frame()
        Me.opSitCargo_000 = New VBLibrary.VB6OptionButton()
        Me.opSitCargo_001 = New VBLibrary.VB6OptionButton()
        Me.opSitCargo_002 = New VBLibrary.VB6OptionButton()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.frCargoPublico = New VBLibrary.VB6Frame()
        Me.frContagem = New VBLibrary.VB6Frame()
        Me.opContagemEsp_000 = New VBLibrary.VB6OptionButton()
        Me.opContagemEsp_001 = New VBLibrary.VB6OptionButton()
        Me.opContagemEsp_002 = New VBLibrary.VB6OptionButton()
        Me.frDedicExclusiva = New VBLibrary.VB6Frame()
        Me.opDedicExcl_000 = New VBLibrary.VB6OptionButton()
        Me.opDedicExcl_001 = New VBLibrary.VB6OptionButton()
        Me.frAcumulacao = New VBLibrary.VB6Frame()
        Me.opAcumCargo_000 = New VBLibrary.VB6OptionButton()
        Me.opAcumCargo_001 = New VBLibrary.VB6OptionButton()
        Me.opAcumCargo_002 = New VBLibrary.VB6OptionButton()
        Me.opAcumCargo_003 = New VBLibrary.VB6OptionButton()
        Me.PL1 = New CRPLst80.PL()
        Me.lbnomejobid = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.grGrade = New VBLibrary.VB6MSFlexGrid()
        Me.grGradeAux = New VBLibrary.VB6MSFlexGrid()
        Me.Label8 = New VBLibrary.VB6Label()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frCargoCarreiraPublicos.SuspendLayout()
        Me.frSitCargo.SuspendLayout()
        Me.frCargoPublico.SuspendLayout()
        Me.frContagem.SuspendLayout()
        Me.frDedicExclusiva.SuspendLayout()
        Me.frAcumulacao.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grGradeAux, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkCargosAtivos
        '
        Me.chkCargosAtivos.BackColor = System.Drawing.SystemColors.Control
        Me.chkCargosAtivos.Checked = True
        Me.chkCargosAtivos.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCargosAtivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCargosAtivos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCargosAtivos.Location = New System.Drawing.Point(537, 88)
        Me.chkCargosAtivos.Name = "chkCargosAtivos"
        Me.chkCargosAtivos.Size = New System.Drawing.Size(170, 17)
        Me.chkCargosAtivos.TabIndex = 5
        Me.chkCargosAtivos.Text = "Exibe somente cargos ativos"
        Me.chkCargosAtivos.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(711, 39)
        Me.CRTBAR1.TabIndex = 4
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.SSTab1)
        Me.frEdicao.Controls.Add(Me.PL1)
        Me.frEdicao.Controls.Add(Me.lbnomejobid)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(4, 416)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(701, 212)
        Me.frEdicao.TabIndex = 8
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(8, 16)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(685, 190)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 9
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPLst_003)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkElegivelAvalMetas)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkElegivelAvalCompet)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkNIntegraESocial)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkESindCarreiraPublica)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkDescansoAdicional)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkElegivelFuncConf)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkESindCargoPublico)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPLst_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCodJobID)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPLst_001)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCodCBO)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCodCBO2002)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCodCargo)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkHabilitado)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkMenorAprendiz)
        Me.SSTab1_TabPage0.Controls.Add(Me.chkIdSecretaria)
        Me.SSTab1_TabPage0.Controls.Add(Me.txDenom)
        Me.SSTab1_TabPage0.Controls.Add(Me.txDenomEstr)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label6)
        Me.SSTab1_TabPage0.Controls.Add(Me.LblJobId)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label5)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label7)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label1)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label2)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(677, 162)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Informações Gerais"
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(98, 111)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 21)
        Me.cmdPLst_003.TabIndex = 60
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'chkElegivelAvalMetas
        '
        Me.chkElegivelAvalMetas.BackColor = System.Drawing.SystemColors.Control
        Me.chkElegivelAvalMetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElegivelAvalMetas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElegivelAvalMetas.Location = New System.Drawing.Point(231, 138)
        Me.chkElegivelAvalMetas.Name = "chkElegivelAvalMetas"
        Me.chkElegivelAvalMetas.Size = New System.Drawing.Size(168, 17)
        Me.chkElegivelAvalMetas.TabIndex = 59
        Me.chkElegivelAvalMetas.Text = "Elegível para Aval. de Metas"
        Me.chkElegivelAvalMetas.UseVisualStyleBackColor = False
        '
        'chkElegivelAvalCompet
        '
        Me.chkElegivelAvalCompet.BackColor = System.Drawing.SystemColors.Control
        Me.chkElegivelAvalCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElegivelAvalCompet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElegivelAvalCompet.Location = New System.Drawing.Point(19, 138)
        Me.chkElegivelAvalCompet.Name = "chkElegivelAvalCompet"
        Me.chkElegivelAvalCompet.Size = New System.Drawing.Size(209, 17)
        Me.chkElegivelAvalCompet.TabIndex = 58
        Me.chkElegivelAvalCompet.Text = "Elegível para Aval. de Competências"
        Me.chkElegivelAvalCompet.UseVisualStyleBackColor = False
        '
        'chkNIntegraESocial
        '
        Me.chkNIntegraESocial.BackColor = System.Drawing.SystemColors.Control
        Me.chkNIntegraESocial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNIntegraESocial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNIntegraESocial.Location = New System.Drawing.Point(405, 138)
        Me.chkNIntegraESocial.Name = "chkNIntegraESocial"
        Me.chkNIntegraESocial.Size = New System.Drawing.Size(156, 17)
        Me.chkNIntegraESocial.TabIndex = 57
        Me.chkNIntegraESocial.Text = "Cargo não Integra eSocial"
        Me.chkNIntegraESocial.UseVisualStyleBackColor = False
        '
        'chkESindCarreiraPublica
        '
        Me.chkESindCarreiraPublica.BackColor = System.Drawing.SystemColors.Control
        Me.chkESindCarreiraPublica.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkESindCarreiraPublica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkESindCarreiraPublica.Location = New System.Drawing.Point(268, 52)
        Me.chkESindCarreiraPublica.Name = "chkESindCarreiraPublica"
        Me.chkESindCarreiraPublica.Size = New System.Drawing.Size(183, 17)
        Me.chkESindCarreiraPublica.TabIndex = 31
        Me.chkESindCarreiraPublica.Text = "Carreiras Públicas (eSocial 2.5)"
        Me.chkESindCarreiraPublica.UseVisualStyleBackColor = False
        '
        'chkDescansoAdicional
        '
        Me.chkDescansoAdicional.BackColor = System.Drawing.SystemColors.Control
        Me.chkDescansoAdicional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDescansoAdicional.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDescansoAdicional.Location = New System.Drawing.Point(468, 32)
        Me.chkDescansoAdicional.Name = "chkDescansoAdicional"
        Me.chkDescansoAdicional.Size = New System.Drawing.Size(204, 17)
        Me.chkDescansoAdicional.TabIndex = 15
        Me.chkDescansoAdicional.Text = "Descanso Adicional Ficha Registro"
        Me.ToolTip1.SetToolTip(Me.chkDescansoAdicional, "Registro de Descanso Adicional na Ficha Registro")
        Me.chkDescansoAdicional.UseVisualStyleBackColor = False
        '
        'chkElegivelFuncConf
        '
        Me.chkElegivelFuncConf.BackColor = System.Drawing.SystemColors.Control
        Me.chkElegivelFuncConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkElegivelFuncConf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkElegivelFuncConf.Location = New System.Drawing.Point(468, 12)
        Me.chkElegivelFuncConf.Name = "chkElegivelFuncConf"
        Me.chkElegivelFuncConf.Size = New System.Drawing.Size(156, 17)
        Me.chkElegivelFuncConf.TabIndex = 10
        Me.chkElegivelFuncConf.Text = "Função de Confiança"
        Me.chkElegivelFuncConf.UseVisualStyleBackColor = False
        Me.chkElegivelFuncConf.Visible = False
        '
        'chkESindCargoPublico
        '
        Me.chkESindCargoPublico.BackColor = System.Drawing.SystemColors.Control
        Me.chkESindCargoPublico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkESindCargoPublico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkESindCargoPublico.Location = New System.Drawing.Point(268, 32)
        Me.chkESindCargoPublico.Name = "chkESindCargoPublico"
        Me.chkESindCargoPublico.Size = New System.Drawing.Size(167, 17)
        Me.chkESindCargoPublico.TabIndex = 16
        Me.chkESindCargoPublico.Text = "Cargo Público (eSocial)"
        Me.chkESindCargoPublico.UseVisualStyleBackColor = False
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(600, 111)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Size = New System.Drawing.Size(25, 22)
        Me.cmdPLst_000.TabIndex = 29
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        Me.cmdPLst_000.Visible = False
        '
        'txCodJobID
        '
        Me.txCodJobID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodJobID.Location = New System.Drawing.Point(232, 112)
        Me.txCodJobID.MaxLength = 70
        Me.txCodJobID.Name = "txCodJobID"
        Me.txCodJobID.Size = New System.Drawing.Size(73, 20)
        Me.txCodJobID.TabIndex = 26
        Me.txCodJobID.Visible = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(306, 111)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 21)
        Me.cmdPLst_001.TabIndex = 27
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        Me.cmdPLst_001.Visible = False
        '
        'txCodCBO
        '
        Me.txCodCBO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodCBO.Location = New System.Drawing.Point(19, 112)
        Me.txCodCBO.MaxLength = 10
        Me.txCodCBO.Name = "txCodCBO"
        Me.txCodCBO.Size = New System.Drawing.Size(77, 20)
        Me.txCodCBO.TabIndex = 24
        '
        'txCodCBO2002
        '
        Me.txCodCBO2002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodCBO2002.Location = New System.Drawing.Point(132, 112)
        Me.txCodCBO2002.MaxLength = 10
        Me.txCodCBO2002.Name = "txCodCBO2002"
        Me.txCodCBO2002.Size = New System.Drawing.Size(81, 20)
        Me.txCodCBO2002.TabIndex = 25
        '
        'txCodCargo
        '
        Me.txCodCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodCargo.Location = New System.Drawing.Point(19, 28)
        Me.txCodCargo.MaxLength = 8
        Me.txCodCargo.Name = "txCodCargo"
        Me.txCodCargo.Size = New System.Drawing.Size(81, 20)
        Me.txCodCargo.TabIndex = 14
        '
        'chkHabilitado
        '
        Me.chkHabilitado.BackColor = System.Drawing.SystemColors.Control
        Me.chkHabilitado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHabilitado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkHabilitado.Location = New System.Drawing.Point(563, 138)
        Me.chkHabilitado.Name = "chkHabilitado"
        Me.chkHabilitado.Size = New System.Drawing.Size(105, 17)
        Me.chkHabilitado.TabIndex = 17
        Me.chkHabilitado.Text = "Desabilitado"
        Me.chkHabilitado.UseVisualStyleBackColor = False
        '
        'chkMenorAprendiz
        '
        Me.chkMenorAprendiz.BackColor = System.Drawing.SystemColors.Control
        Me.chkMenorAprendiz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMenorAprendiz.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMenorAprendiz.Location = New System.Drawing.Point(268, 12)
        Me.chkMenorAprendiz.Name = "chkMenorAprendiz"
        Me.chkMenorAprendiz.Size = New System.Drawing.Size(164, 17)
        Me.chkMenorAprendiz.TabIndex = 12
        Me.chkMenorAprendiz.Text = "Cota Menor Aprendiz"
        Me.chkMenorAprendiz.UseVisualStyleBackColor = False
        '
        'chkIdSecretaria
        '
        Me.chkIdSecretaria.BackColor = System.Drawing.SystemColors.Control
        Me.chkIdSecretaria.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIdSecretaria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkIdSecretaria.Location = New System.Drawing.Point(468, 52)
        Me.chkIdSecretaria.Name = "chkIdSecretaria"
        Me.chkIdSecretaria.Size = New System.Drawing.Size(123, 17)
        Me.chkIdSecretaria.TabIndex = 11
        Me.chkIdSecretaria.Text = "Secretária"
        Me.chkIdSecretaria.UseVisualStyleBackColor = False
        '
        'txDenom
        '
        Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenom.Location = New System.Drawing.Point(19, 72)
        Me.txDenom.MaxLength = 70
        Me.txDenom.Name = "txDenom"
        Me.txDenom.Size = New System.Drawing.Size(561, 20)
        Me.txDenom.TabIndex = 19
        '
        'txDenomEstr
        '
        Me.txDenomEstr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomEstr.Location = New System.Drawing.Point(232, 112)
        Me.txDenomEstr.MaxLength = 70
        Me.txDenomEstr.Name = "txDenomEstr"
        Me.txDenomEstr.Size = New System.Drawing.Size(365, 20)
        Me.txDenomEstr.TabIndex = 28
        Me.txDenomEstr.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(227, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Denom. Língua Estrangeira"
        Me.Label6.Visible = False
        '
        'LblJobId
        '
        Me.LblJobId.AutoSize = True
        Me.LblJobId.BackColor = System.Drawing.SystemColors.Control
        Me.LblJobId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblJobId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblJobId.Location = New System.Drawing.Point(232, 96)
        Me.LblJobId.Name = "LblJobId"
        Me.LblJobId.Size = New System.Drawing.Size(38, 13)
        Me.LblJobId.TabIndex = 23
        Me.LblJobId.Text = "Job ID"
        Me.LblJobId.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Código de C.B.O."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(131, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 21
        Me.Label7.Text = "Código C.B.O. 94"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Código do Cargo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Denominação"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.frCargoCarreiraPublicos)
        Me.SSTab1_TabPage1.Controls.Add(Me.frCargoPublico)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(677, 162)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Cargo/Carreira Púlbicos (eSocial)"
        '
        'frCargoCarreiraPublicos
        '
        Me.frCargoCarreiraPublicos.BackColor = System.Drawing.SystemColors.Control
        Me.frCargoCarreiraPublicos.Controls.Add(Me.cmdPLst_002)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.txCarreira)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.lblCarreira)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.lblTitCarreira)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.txNrLei)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.txeESDtLei)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.frSitCargo)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.Label9)
        Me.frCargoCarreiraPublicos.Controls.Add(Me.Label10)
        Me.frCargoCarreiraPublicos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCargoCarreiraPublicos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCargoCarreiraPublicos.Location = New System.Drawing.Point(404, 4)
        Me.frCargoCarreiraPublicos.Name = "frCargoCarreiraPublicos"
        Me.frCargoCarreiraPublicos.Size = New System.Drawing.Size(269, 155)
        Me.frCargoCarreiraPublicos.TabIndex = 45
        Me.frCargoCarreiraPublicos.TabStop = False
        Me.frCargoCarreiraPublicos.Text = "Cargo/Carreira Públicos (eSocial 2.5)"
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(184, 115)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 64
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'txCarreira
        '
        Me.txCarreira.Enabled = False
        Me.txCarreira.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCarreira.Location = New System.Drawing.Point(94, 116)
        Me.txCarreira.Name = "txCarreira"
        Me.txCarreira.Size = New System.Drawing.Size(87, 20)
        Me.txCarreira.TabIndex = 61
        '
        'lblCarreira
        '
        Me.lblCarreira.AutoSize = True
        Me.lblCarreira.BackColor = System.Drawing.SystemColors.Control
        Me.lblCarreira.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblCarreira.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCarreira.ForeColor = System.Drawing.Color.Blue
        Me.lblCarreira.Location = New System.Drawing.Point(11, 136)
        Me.lblCarreira.Name = "lblCarreira"
        Me.lblCarreira.Size = New System.Drawing.Size(45, 13)
        Me.lblCarreira.TabIndex = 63
        Me.lblCarreira.Text = "lblCargo"
        '
        'lblTitCarreira
        '
        Me.lblTitCarreira.AutoSize = True
        Me.lblTitCarreira.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitCarreira.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitCarreira.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitCarreira.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitCarreira.Location = New System.Drawing.Point(9, 119)
        Me.lblTitCarreira.Name = "lblTitCarreira"
        Me.lblTitCarreira.Size = New System.Drawing.Size(81, 13)
        Me.lblTitCarreira.TabIndex = 62
        Me.lblTitCarreira.Text = "Carreira Pública"
        '
        'txNrLei
        '
        Me.txNrLei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNrLei.Location = New System.Drawing.Point(99, 36)
        Me.txNrLei.MaxLength = 12
        Me.txNrLei.Name = "txNrLei"
        Me.txNrLei.Size = New System.Drawing.Size(156, 20)
        Me.txNrLei.TabIndex = 50
        '
        'txeESDtLei
        '
        Me.txeESDtLei.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeESDtLei.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeESDtLei.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeESDtLei.HidePromptOnLeave = True
        Me.txeESDtLei.Location = New System.Drawing.Point(12, 36)
        Me.txeESDtLei.Mask = "##/##/####"
        Me.txeESDtLei.Name = "txeESDtLei"
        Me.txeESDtLei.ResetOnPrompt = False
        Me.txeESDtLei.ResetOnSpace = False
        Me.txeESDtLei.Size = New System.Drawing.Size(81, 20)
        Me.txeESDtLei.TabIndex = 51
        Me.txeESDtLei.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'frSitCargo
        '
        Me.frSitCargo.BackColor = System.Drawing.SystemColors.Control
        Me.frSitCargo.Controls.Add(Me.opSitCargo_000)
        Me.frSitCargo.Controls.Add(Me.opSitCargo_001)
        Me.frSitCargo.Controls.Add(Me.opSitCargo_002)
        Me.frSitCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSitCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSitCargo.Location = New System.Drawing.Point(12, 64)
        Me.frSitCargo.Name = "frSitCargo"
        Me.frSitCargo.Size = New System.Drawing.Size(251, 45)
        Me.frSitCargo.TabIndex = 46
        Me.frSitCargo.TabStop = False
        Me.frSitCargo.Text = "Situação Gerada pela Lei"
        '
        'opSitCargo_000
        '
        Me.opSitCargo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSitCargo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitCargo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitCargo_000.Location = New System.Drawing.Point(5, 19)
        Me.opSitCargo_000.Name = "opSitCargo_000"
        Me.opSitCargo_000.Size = New System.Drawing.Size(67, 17)
        Me.opSitCargo_000.TabIndex = 49
        Me.opSitCargo_000.TabStop = True
        Me.opSitCargo_000.Text = "Criação"
        Me.opSitCargo_000.UseVisualStyleBackColor = False
        '
        'opSitCargo_001
        '
        Me.opSitCargo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSitCargo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitCargo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitCargo_001.Location = New System.Drawing.Point(76, 19)
        Me.opSitCargo_001.Name = "opSitCargo_001"
        Me.opSitCargo_001.Size = New System.Drawing.Size(72, 19)
        Me.opSitCargo_001.TabIndex = 48
        Me.opSitCargo_001.TabStop = True
        Me.opSitCargo_001.Text = "Extinção"
        Me.opSitCargo_001.UseVisualStyleBackColor = False
        '
        'opSitCargo_002
        '
        Me.opSitCargo_002.BackColor = System.Drawing.SystemColors.Control
        Me.opSitCargo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSitCargo_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSitCargo_002.Location = New System.Drawing.Point(148, 19)
        Me.opSitCargo_002.Name = "opSitCargo_002"
        Me.opSitCargo_002.Size = New System.Drawing.Size(99, 19)
        Me.opSitCargo_002.TabIndex = 47
        Me.opSitCargo_002.TabStop = True
        Me.opSitCargo_002.Text = "Reestruturação"
        Me.opSitCargo_002.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(95, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "Lei "
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 20)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "Data da Lei"
        '
        'frCargoPublico
        '
        Me.frCargoPublico.BackColor = System.Drawing.SystemColors.Control
        Me.frCargoPublico.Controls.Add(Me.frContagem)
        Me.frCargoPublico.Controls.Add(Me.frDedicExclusiva)
        Me.frCargoPublico.Controls.Add(Me.frAcumulacao)
        Me.frCargoPublico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCargoPublico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCargoPublico.Location = New System.Drawing.Point(12, 4)
        Me.frCargoPublico.Name = "frCargoPublico"
        Me.frCargoPublico.Size = New System.Drawing.Size(381, 155)
        Me.frCargoPublico.TabIndex = 32
        Me.frCargoPublico.TabStop = False
        Me.frCargoPublico.Text = "Cargo Público"
        '
        'frContagem
        '
        Me.frContagem.BackColor = System.Drawing.SystemColors.Control
        Me.frContagem.Controls.Add(Me.opContagemEsp_000)
        Me.frContagem.Controls.Add(Me.opContagemEsp_001)
        Me.frContagem.Controls.Add(Me.opContagemEsp_002)
        Me.frContagem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frContagem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frContagem.Location = New System.Drawing.Point(168, 16)
        Me.frContagem.Name = "frContagem"
        Me.frContagem.Size = New System.Drawing.Size(201, 133)
        Me.frContagem.TabIndex = 38
        Me.frContagem.TabStop = False
        Me.frContagem.Text = "Contagem Tempo Esp. (eSocial 2.5)"
        '
        'opContagemEsp_000
        '
        Me.opContagemEsp_000.BackColor = System.Drawing.SystemColors.Control
        Me.opContagemEsp_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opContagemEsp_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opContagemEsp_000.Location = New System.Drawing.Point(8, 20)
        Me.opContagemEsp_000.Name = "opContagemEsp_000"
        Me.opContagemEsp_000.Size = New System.Drawing.Size(83, 20)
        Me.opContagemEsp_000.TabIndex = 41
        Me.opContagemEsp_000.TabStop = True
        Me.opContagemEsp_000.Text = "Não"
        Me.opContagemEsp_000.UseVisualStyleBackColor = False
        '
        'opContagemEsp_001
        '
        Me.opContagemEsp_001.BackColor = System.Drawing.SystemColors.Control
        Me.opContagemEsp_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opContagemEsp_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opContagemEsp_001.Location = New System.Drawing.Point(8, 48)
        Me.opContagemEsp_001.Name = "opContagemEsp_001"
        Me.opContagemEsp_001.Size = New System.Drawing.Size(189, 33)
        Me.opContagemEsp_001.TabIndex = 40
        Me.opContagemEsp_001.TabStop = True
        Me.opContagemEsp_001.Text = "Professor (Infantil,Fundamental e Médio)"
        Me.opContagemEsp_001.UseVisualStyleBackColor = False
        '
        'opContagemEsp_002
        '
        Me.opContagemEsp_002.BackColor = System.Drawing.SystemColors.Control
        Me.opContagemEsp_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opContagemEsp_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opContagemEsp_002.Location = New System.Drawing.Point(8, 85)
        Me.opContagemEsp_002.Name = "opContagemEsp_002"
        Me.opContagemEsp_002.Size = New System.Drawing.Size(189, 36)
        Me.opContagemEsp_002.TabIndex = 39
        Me.opContagemEsp_002.TabStop = True
        Me.opContagemEsp_002.Text = "Professor de Ensino Superior, Magistrado, ..."
        Me.ToolTip1.SetToolTip(Me.opContagemEsp_002, "Professor de Ensino Superior, Magistrado, Membro de Ministério Público, Membro do" & _
        " Tribunal de Contas (com ingresso anterior a 12/12/2008 EC nr. 20/98).")
        Me.opContagemEsp_002.UseVisualStyleBackColor = False
        '
        'frDedicExclusiva
        '
        Me.frDedicExclusiva.BackColor = System.Drawing.SystemColors.Control
        Me.frDedicExclusiva.Controls.Add(Me.opDedicExcl_000)
        Me.frDedicExclusiva.Controls.Add(Me.opDedicExcl_001)
        Me.frDedicExclusiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDedicExclusiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDedicExclusiva.Location = New System.Drawing.Point(12, 104)
        Me.frDedicExclusiva.Name = "frDedicExclusiva"
        Me.frDedicExclusiva.Size = New System.Drawing.Size(145, 45)
        Me.frDedicExclusiva.TabIndex = 42
        Me.frDedicExclusiva.TabStop = False
        Me.frDedicExclusiva.Text = "Dedic.Exclus.(eSocial 2.5)"
        '
        'opDedicExcl_000
        '
        Me.opDedicExcl_000.BackColor = System.Drawing.SystemColors.Control
        Me.opDedicExcl_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opDedicExcl_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opDedicExcl_000.Location = New System.Drawing.Point(16, 19)
        Me.opDedicExcl_000.Name = "opDedicExcl_000"
        Me.opDedicExcl_000.Size = New System.Drawing.Size(50, 19)
        Me.opDedicExcl_000.TabIndex = 44
        Me.opDedicExcl_000.TabStop = True
        Me.opDedicExcl_000.Text = "Sim"
        Me.opDedicExcl_000.UseVisualStyleBackColor = False
        '
        'opDedicExcl_001
        '
        Me.opDedicExcl_001.BackColor = System.Drawing.SystemColors.Control
        Me.opDedicExcl_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opDedicExcl_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opDedicExcl_001.Location = New System.Drawing.Point(72, 19)
        Me.opDedicExcl_001.Name = "opDedicExcl_001"
        Me.opDedicExcl_001.Size = New System.Drawing.Size(53, 19)
        Me.opDedicExcl_001.TabIndex = 43
        Me.opDedicExcl_001.TabStop = True
        Me.opDedicExcl_001.Text = "Não"
        Me.opDedicExcl_001.UseVisualStyleBackColor = False
        '
        'frAcumulacao
        '
        Me.frAcumulacao.BackColor = System.Drawing.SystemColors.Control
        Me.frAcumulacao.Controls.Add(Me.opAcumCargo_000)
        Me.frAcumulacao.Controls.Add(Me.opAcumCargo_001)
        Me.frAcumulacao.Controls.Add(Me.opAcumCargo_002)
        Me.frAcumulacao.Controls.Add(Me.opAcumCargo_003)
        Me.frAcumulacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frAcumulacao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frAcumulacao.Location = New System.Drawing.Point(12, 16)
        Me.frAcumulacao.Name = "frAcumulacao"
        Me.frAcumulacao.Size = New System.Drawing.Size(145, 85)
        Me.frAcumulacao.TabIndex = 33
        Me.frAcumulacao.TabStop = False
        Me.frAcumulacao.Text = "Acumul. Cargos (eSocial)"
        '
        'opAcumCargo_000
        '
        Me.opAcumCargo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opAcumCargo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAcumCargo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAcumCargo_000.Location = New System.Drawing.Point(8, 16)
        Me.opAcumCargo_000.Name = "opAcumCargo_000"
        Me.opAcumCargo_000.Size = New System.Drawing.Size(122, 17)
        Me.opAcumCargo_000.TabIndex = 37
        Me.opAcumCargo_000.TabStop = True
        Me.opAcumCargo_000.Text = "Não Acumulável"
        Me.opAcumCargo_000.UseVisualStyleBackColor = False
        '
        'opAcumCargo_001
        '
        Me.opAcumCargo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opAcumCargo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAcumCargo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAcumCargo_001.Location = New System.Drawing.Point(8, 32)
        Me.opAcumCargo_001.Name = "opAcumCargo_001"
        Me.opAcumCargo_001.Size = New System.Drawing.Size(134, 17)
        Me.opAcumCargo_001.TabIndex = 36
        Me.opAcumCargo_001.TabStop = True
        Me.opAcumCargo_001.Text = "Profissional de Saúde"
        Me.opAcumCargo_001.UseVisualStyleBackColor = False
        '
        'opAcumCargo_002
        '
        Me.opAcumCargo_002.BackColor = System.Drawing.SystemColors.Control
        Me.opAcumCargo_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAcumCargo_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAcumCargo_002.Location = New System.Drawing.Point(8, 48)
        Me.opAcumCargo_002.Name = "opAcumCargo_002"
        Me.opAcumCargo_002.Size = New System.Drawing.Size(131, 17)
        Me.opAcumCargo_002.TabIndex = 35
        Me.opAcumCargo_002.TabStop = True
        Me.opAcumCargo_002.Text = "Professor"
        Me.opAcumCargo_002.UseVisualStyleBackColor = False
        '
        'opAcumCargo_003
        '
        Me.opAcumCargo_003.BackColor = System.Drawing.SystemColors.Control
        Me.opAcumCargo_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAcumCargo_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAcumCargo_003.Location = New System.Drawing.Point(8, 64)
        Me.opAcumCargo_003.Name = "opAcumCargo_003"
        Me.opAcumCargo_003.Size = New System.Drawing.Size(122, 17)
        Me.opAcumCargo_003.TabIndex = 34
        Me.opAcumCargo_003.TabStop = True
        Me.opAcumCargo_003.Text = "Técnico/Científico"
        Me.opAcumCargo_003.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(632, 24)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 10
        '
        'lbnomejobid
        '
        Me.lbnomejobid.AutoSize = True
        Me.lbnomejobid.BackColor = System.Drawing.SystemColors.Control
        Me.lbnomejobid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbnomejobid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbnomejobid.Location = New System.Drawing.Point(404, 95)
        Me.lbnomejobid.Name = "lbnomejobid"
        Me.lbnomejobid.Size = New System.Drawing.Size(0, 13)
        Me.lbnomejobid.TabIndex = 30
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
        Me.Picture1.Size = New System.Drawing.Size(711, 49)
        Me.Picture1.TabIndex = 0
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
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Cargos"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(499, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Cadastro de  Cargos da Empresa. Os cargos podem ser agrupados de acordo com sua á" & _
        "rea de atuação."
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
        Me.grGrade.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGrade.Location = New System.Drawing.Point(4, 108)
        Me.grGrade.Name = "grGrade"
        Me.grGrade.Redraw = False
        Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGrade.Size = New System.Drawing.Size(701, 301)
        Me.grGrade.TabIndex = 6
        '
        'grGradeAux
        '
        Me.grGradeAux.AllowBigSelection = False
        Me.grGradeAux.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grGradeAux.BackColorBkg = System.Drawing.Color.Empty
        Me.grGradeAux.BackColorFixed = System.Drawing.Color.Empty
        Me.grGradeAux.BackColorSel = System.Drawing.Color.Empty
        Me.grGradeAux.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grGradeAux.FixedCols = 0
        Me.grGradeAux.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grGradeAux.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grGradeAux.ForeColorFixed = System.Drawing.Color.Empty
        Me.grGradeAux.ForeColorSel = System.Drawing.Color.Red
        Me.grGradeAux.FormatString = Nothing
        Me.grGradeAux.GridColor = System.Drawing.Color.Empty
        Me.grGradeAux.GridColorFixed = System.Drawing.Color.Empty
        Me.grGradeAux.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGradeAux.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grGradeAux.GridLineWidth = 0
        Me.grGradeAux.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grGradeAux.Location = New System.Drawing.Point(4, 116)
        Me.grGradeAux.Name = "grGradeAux"
        Me.grGradeAux.Redraw = False
        Me.grGradeAux.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grGradeAux.Size = New System.Drawing.Size(701, 293)
        Me.grGradeAux.TabIndex = 7
        Me.grGradeAux.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(89, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Código C.B.O. 94"
        '
        'f76CargoCadastro
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
        Me.ClientSize = New System.Drawing.Size(711, 640)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkCargosAtivos)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grGrade)
        Me.Controls.Add(Me.grGradeAux)
        Me.Controls.Add(Me.Label8)
        Me.HelpContextID = 30102000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76CargoCadastro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastro"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frCargoCarreiraPublicos.ResumeLayout(False)
        Me.frCargoCarreiraPublicos.PerformLayout()
        Me.frSitCargo.ResumeLayout(False)
        Me.frCargoPublico.ResumeLayout(False)
        Me.frContagem.ResumeLayout(False)
        Me.frDedicExclusiva.ResumeLayout(False)
        Me.frAcumulacao.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grGradeAux, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkCargosAtivos As VBLibrary.VB6CheckBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chkESindCarreiraPublica As VBLibrary.VB6CheckBox
    Public WithEvents chkDescansoAdicional As VBLibrary.VB6CheckBox
    Public WithEvents chkElegivelFuncConf As VBLibrary.VB6CheckBox
    Public WithEvents chkESindCargoPublico As VBLibrary.VB6CheckBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents txCodJobID As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txCodCBO As VBLibrary.VB6TextBox
    Public WithEvents txCodCBO2002 As VBLibrary.VB6TextBox
    Public WithEvents txCodCargo As VBLibrary.VB6TextBox
    Public WithEvents chkHabilitado As VBLibrary.VB6CheckBox
    Public WithEvents chkMenorAprendiz As VBLibrary.VB6CheckBox
    Public WithEvents chkIdSecretaria As VBLibrary.VB6CheckBox
    Public WithEvents txDenom As VBLibrary.VB6TextBox
    Public WithEvents txDenomEstr As VBLibrary.VB6TextBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents LblJobId As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents frCargoCarreiraPublicos As VBLibrary.VB6Frame
    Public WithEvents txNrLei As VBLibrary.VB6TextBox
    Public WithEvents txeESDtLei As VBLibrary.VB6MaskEdBox
    Public WithEvents frSitCargo As VBLibrary.VB6Frame
    Public WithEvents opSitCargo_000 As VBLibrary.VB6OptionButton
    Public WithEvents opSitCargo_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSitCargo_002 As VBLibrary.VB6OptionButton
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents frCargoPublico As VBLibrary.VB6Frame
    Public WithEvents frContagem As VBLibrary.VB6Frame
    Public WithEvents opContagemEsp_000 As VBLibrary.VB6OptionButton
    Public WithEvents opContagemEsp_001 As VBLibrary.VB6OptionButton
    Public WithEvents opContagemEsp_002 As VBLibrary.VB6OptionButton
    Public WithEvents frDedicExclusiva As VBLibrary.VB6Frame
    Public WithEvents opDedicExcl_000 As VBLibrary.VB6OptionButton
    Public WithEvents opDedicExcl_001 As VBLibrary.VB6OptionButton
    Public WithEvents frAcumulacao As VBLibrary.VB6Frame
    Public WithEvents opAcumCargo_000 As VBLibrary.VB6OptionButton
    Public WithEvents opAcumCargo_001 As VBLibrary.VB6OptionButton
    Public WithEvents opAcumCargo_002 As VBLibrary.VB6OptionButton
    Public WithEvents opAcumCargo_003 As VBLibrary.VB6OptionButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents lbnomejobid As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
    Public WithEvents grGradeAux As VBLibrary.VB6MSFlexGrid
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents chkElegivelAvalMetas As VBLibrary.VB6CheckBox
    Public WithEvents chkElegivelAvalCompet As VBLibrary.VB6CheckBox
    Public WithEvents chkNIntegraESocial As VBLibrary.VB6CheckBox
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCarreira As VBLibrary.VB6TextBox
    Public WithEvents lblCarreira As VBLibrary.VB6Label
    Public WithEvents lblTitCarreira As VBLibrary.VB6Label
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
#End Region
End Class
