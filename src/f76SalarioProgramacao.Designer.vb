<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76SalarioProgramacao
    Inherits VBLibrary.VB6Form

    'Form overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76SalarioProgramacao))
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.cmdPList_001 = New VBLibrary.VB6CommandButton
        Me.txCodMotivo = New VBLibrary.VB6TextBox
        Me.txeCompet = New VBLibrary.VB6MaskEdBox
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.txMVSalarioProp = New VBLibrary.VB6TextBox
        Me.frTabSalProp = New VBLibrary.VB6Frame
        Me.cbNiveis = New VBLibrary.VB6ComboBox
        Me.Label13 = New VBLibrary.VB6Label
        Me.lblTabSalNome = New VBLibrary.VB6Label
        Me.lblTabSalProp = New VBLibrary.VB6Label
        Me.lblTabSalVig = New VBLibrary.VB6Label
        Me.cmdPList_000 = New VBLibrary.VB6CommandButton
        Me.txCargoProp = New VBLibrary.VB6TextBox
        Me.Label15 = New VBLibrary.VB6Label
        Me.lblGrupoProp = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.lblClasseProp = New VBLibrary.VB6Label
        Me.Label17 = New VBLibrary.VB6Label
        Me.lblNivelProp = New VBLibrary.VB6Label
        Me.lblCargoProp = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.txMHSalarioProp = New VBLibrary.VB6TextBox
        Me.cbNiveisAtual = New VBLibrary.VB6ComboBox
        Me.lblMHNivel = New VBLibrary.VB6Label
        Me.Label23 = New VBLibrary.VB6Label
        Me.Label20 = New VBLibrary.VB6Label
        Me.Label19 = New VBLibrary.VB6Label
        Me.Label18 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.txASSalarioProp = New VBLibrary.VB6TextBox
        Me.Label21 = New VBLibrary.VB6Label
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.txNroVezes = New VBLibrary.VB6TextBox
        Me.txRIPercValor = New VBLibrary.VB6TextBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optForma_001 = New VBLibrary.VB6OptionButton
        Me.optForma_000 = New VBLibrary.VB6OptionButton
        Me.Label22 = New VBLibrary.VB6Label
        Me.lblForma = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.lblGrupoAtual = New VBLibrary.VB6Label
        Me.Label16 = New VBLibrary.VB6Label
        Me.lblSalarioAtual = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.lblVigenciaAtual = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.lblTabelaAtual = New VBLibrary.VB6Label
        Me.lblNivelAtual = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.lblClasseAtual = New VBLibrary.VB6Label
        Me.lblCargoAtual = New VBLibrary.VB6Label
        Me.lblMotivo = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frTabSalProp.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(444, 72)
        Me.Picture1.TabIndex = 48
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(257, 13)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Programação de Alteração de Cargo/Salário"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(48, 36)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(314, 13)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = "Programa alteração para ser efetivada numa Competência futura."
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 72)
        Me.CRTBAR1.Margin = New System.Windows.Forms.Padding(4)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(444, 39)
        Me.CRTBAR1.TabIndex = 9
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 132)
        Me.stBar.Margin = New System.Windows.Forms.Padding(4)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 132)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.Padding = New System.Windows.Forms.Padding(2, 0, 21, 0)
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(221, 22)
        Me.stBar_Control.TabIndex = 8
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Número de Matrícula"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Nome do Colaborador"
        '
        'cmdPList_001
        '
        Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_001.DisabledPicture = CType(resources.GetObject("cmdPList_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_001.Location = New System.Drawing.Point(184, 289)
        Me.cmdPList_001.Name = "cmdPList_001"
        Me.cmdPList_001.Picture = CType(resources.GetObject("cmdPList_001.Picture"), System.Drawing.Image)
        Me.cmdPList_001.Size = New System.Drawing.Size(19, 19)
        Me.cmdPList_001.TabIndex = 50
        Me.cmdPList_001.Text = "..."
        Me.cmdPList_001.UseVisualStyleBackColor = False
        '
        'txCodMotivo
        '
        Me.txCodMotivo.Enabled = False
        Me.txCodMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodMotivo.Location = New System.Drawing.Point(144, 289)
        Me.txCodMotivo.Name = "txCodMotivo"
        Me.txCodMotivo.Size = New System.Drawing.Size(37, 20)
        Me.txCodMotivo.TabIndex = 55
        '
        'txeCompet
        '
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(144, 265)
        Me.txeCompet.Mask = "####\/##"
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(65, 20)
        Me.txeCompet.TabIndex = 49
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(0, 313)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(445, 217)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 3
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 52
        Me.SSTab1.TabMaxWidth = 0
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.txMVSalarioProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.frTabSalProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.cmdPList_000)
        Me.SSTab1_TabPage0.Controls.Add(Me.txCargoProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label15)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblGrupoProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label14)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label5)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblClasseProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label17)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblNivelProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.lblCargoProp)
        Me.SSTab1_TabPage0.Controls.Add(Me.Label10)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(437, 189)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Movim. Vertical"
        '
        'txMVSalarioProp
        '
        Me.txMVSalarioProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMVSalarioProp.Location = New System.Drawing.Point(304, 60)
        Me.txMVSalarioProp.MaxLength = 12
        Me.txMVSalarioProp.Multiline = True
        Me.txMVSalarioProp.Name = "txMVSalarioProp"
        Me.txMVSalarioProp.Size = New System.Drawing.Size(89, 19)
        Me.txMVSalarioProp.TabIndex = 45
        Me.txMVSalarioProp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frTabSalProp
        '
        Me.frTabSalProp.BackColor = System.Drawing.SystemColors.Control
        Me.frTabSalProp.Controls.Add(Me.cbNiveis)
        Me.frTabSalProp.Controls.Add(Me.Label13)
        Me.frTabSalProp.Controls.Add(Me.lblTabSalNome)
        Me.frTabSalProp.Controls.Add(Me.lblTabSalProp)
        Me.frTabSalProp.Controls.Add(Me.lblTabSalVig)
        Me.frTabSalProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTabSalProp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTabSalProp.Location = New System.Drawing.Point(12, 84)
        Me.frTabSalProp.Name = "frTabSalProp"
        Me.frTabSalProp.Size = New System.Drawing.Size(385, 97)
        Me.frTabSalProp.TabIndex = 31
        Me.frTabSalProp.TabStop = False
        Me.frTabSalProp.Text = "Tabela Salarial Pontual Vigente"
        '
        'cbNiveis
        '
        Me.cbNiveis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNiveis.Location = New System.Drawing.Point(52, 44)
        Me.cbNiveis.Name = "cbNiveis"
        Me.cbNiveis.Size = New System.Drawing.Size(169, 21)
        Me.cbNiveis.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbNiveis.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(16, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(38, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "Níveis"
        '
        'lblTabSalNome
        '
        Me.lblTabSalNome.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalNome.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalNome.Location = New System.Drawing.Point(100, 20)
        Me.lblTabSalNome.Name = "lblTabSalNome"
        Me.lblTabSalNome.Size = New System.Drawing.Size(240, 13)
        Me.lblTabSalNome.TabIndex = 34
        Me.lblTabSalNome.Text = "TabSal"
        '
        'lblTabSalProp
        '
        Me.lblTabSalProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTabSalProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalProp.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalProp.Location = New System.Drawing.Point(8, 20)
        Me.lblTabSalProp.Name = "lblTabSalProp"
        Me.lblTabSalProp.Size = New System.Drawing.Size(85, 19)
        Me.lblTabSalProp.TabIndex = 33
        '
        'lblTabSalVig
        '
        Me.lblTabSalVig.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabSalVig.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTabSalVig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabSalVig.ForeColor = System.Drawing.Color.Blue
        Me.lblTabSalVig.Location = New System.Drawing.Point(8, 72)
        Me.lblTabSalVig.Name = "lblTabSalVig"
        Me.lblTabSalVig.Size = New System.Drawing.Size(233, 17)
        Me.lblTabSalVig.TabIndex = 32
        Me.lblTabSalVig.Text = "Vigencia Tab Sal"
        '
        'cmdPList_000
        '
        Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPList_000.DisabledPicture = CType(resources.GetObject("cmdPList_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPList_000.Location = New System.Drawing.Point(124, 8)
        Me.cmdPList_000.Name = "cmdPList_000"
        Me.cmdPList_000.Picture = CType(resources.GetObject("cmdPList_000.Picture"), System.Drawing.Image)
        Me.cmdPList_000.Size = New System.Drawing.Size(19, 19)
        Me.cmdPList_000.TabIndex = 2
        Me.cmdPList_000.Text = "..."
        Me.cmdPList_000.UseVisualStyleBackColor = False
        '
        'txCargoProp
        '
        Me.txCargoProp.Enabled = False
        Me.txCargoProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCargoProp.Location = New System.Drawing.Point(44, 8)
        Me.txCargoProp.Name = "txCargoProp"
        Me.txCargoProp.Size = New System.Drawing.Size(79, 20)
        Me.txCargoProp.TabIndex = 24
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(264, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Salário"
        '
        'lblGrupoProp
        '
        Me.lblGrupoProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupoProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblGrupoProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupoProp.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupoProp.Location = New System.Drawing.Point(44, 36)
        Me.lblGrupoProp.Name = "lblGrupoProp"
        Me.lblGrupoProp.Size = New System.Drawing.Size(349, 17)
        Me.lblGrupoProp.TabIndex = 41
        Me.lblGrupoProp.Text = "Grupo"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(36, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Grupo"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Classe"
        '
        'lblClasseProp
        '
        Me.lblClasseProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblClasseProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblClasseProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseProp.ForeColor = System.Drawing.Color.Blue
        Me.lblClasseProp.Location = New System.Drawing.Point(44, 60)
        Me.lblClasseProp.Name = "lblClasseProp"
        Me.lblClasseProp.Size = New System.Drawing.Size(79, 17)
        Me.lblClasseProp.TabIndex = 38
        Me.lblClasseProp.Text = "Classe"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(156, 60)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Nível"
        '
        'lblNivelProp
        '
        Me.lblNivelProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblNivelProp.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblNivelProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivelProp.ForeColor = System.Drawing.Color.Blue
        Me.lblNivelProp.Location = New System.Drawing.Point(188, 60)
        Me.lblNivelProp.Name = "lblNivelProp"
        Me.lblNivelProp.Size = New System.Drawing.Size(37, 17)
        Me.lblNivelProp.TabIndex = 36
        Me.lblNivelProp.Text = "Nivel"
        Me.lblNivelProp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblCargoProp
        '
        Me.lblCargoProp.AutoSize = True
        Me.lblCargoProp.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargoProp.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblCargoProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargoProp.ForeColor = System.Drawing.Color.Blue
        Me.lblCargoProp.Location = New System.Drawing.Point(148, 8)
        Me.lblCargoProp.Name = "lblCargoProp"
        Me.lblCargoProp.Size = New System.Drawing.Size(35, 13)
        Me.lblCargoProp.TabIndex = 26
        Me.lblCargoProp.Text = "Cargo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Cargo"
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.txMHSalarioProp)
        Me.SSTab1_TabPage1.Controls.Add(Me.cbNiveisAtual)
        Me.SSTab1_TabPage1.Controls.Add(Me.lblMHNivel)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label23)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label20)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label19)
        Me.SSTab1_TabPage1.Controls.Add(Me.Label18)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(437, 189)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Movim. Horizontal"
        '
        'txMHSalarioProp
        '
        Me.txMHSalarioProp.Enabled = False
        Me.txMHSalarioProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMHSalarioProp.Location = New System.Drawing.Point(292, 62)
        Me.txMHSalarioProp.Multiline = True
        Me.txMHSalarioProp.Name = "txMHSalarioProp"
        Me.txMHSalarioProp.Size = New System.Drawing.Size(109, 19)
        Me.txMHSalarioProp.TabIndex = 51
        Me.txMHSalarioProp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbNiveisAtual
        '
        Me.cbNiveisAtual.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbNiveisAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbNiveisAtual.Location = New System.Drawing.Point(36, 52)
        Me.cbNiveisAtual.Name = "cbNiveisAtual"
        Me.cbNiveisAtual.Size = New System.Drawing.Size(149, 21)
        Me.cbNiveisAtual.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbNiveisAtual.TabIndex = 4
        '
        'lblMHNivel
        '
        Me.lblMHNivel.BackColor = System.Drawing.SystemColors.Control
        Me.lblMHNivel.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblMHNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMHNivel.ForeColor = System.Drawing.Color.Blue
        Me.lblMHNivel.Location = New System.Drawing.Point(288, 40)
        Me.lblMHNivel.Name = "lblMHNivel"
        Me.lblMHNivel.Size = New System.Drawing.Size(41, 17)
        Me.lblMHNivel.TabIndex = 60
        Me.lblMHNivel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(216, 44)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(33, 13)
        Me.Label23.TabIndex = 59
        Me.Label23.Text = "Nível"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(208, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(83, 13)
        Me.Label20.TabIndex = 52
        Me.Label20.Text = "Salário do Nível"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(36, 36)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 47
        Me.Label19.Text = "Níveis"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(12, 12)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(242, 13)
        Me.Label18.TabIndex = 46
        Me.Label18.Text = "Selecione um outro Nível Salarial da Tabela Atual"
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.txASSalarioProp)
        Me.SSTab1_TabPage2.Controls.Add(Me.Label21)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(437, 189)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Alter. Salarial Direta"
        '
        'txASSalarioProp
        '
        Me.txASSalarioProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txASSalarioProp.Location = New System.Drawing.Point(140, 20)
        Me.txASSalarioProp.MaxLength = 12
        Me.txASSalarioProp.Multiline = True
        Me.txASSalarioProp.Name = "txASSalarioProp"
        Me.txASSalarioProp.Size = New System.Drawing.Size(89, 19)
        Me.txASSalarioProp.TabIndex = 5
        Me.txASSalarioProp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(12, 20)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(126, 13)
        Me.Label21.TabIndex = 53
        Me.Label21.Text = "Valor de Salário Proposto"
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.txNroVezes)
        Me.SSTab1_TabPage3.Controls.Add(Me.txRIPercValor)
        Me.SSTab1_TabPage3.Controls.Add(Me.Frame1)
        Me.SSTab1_TabPage3.Controls.Add(Me.Label22)
        Me.SSTab1_TabPage3.Controls.Add(Me.lblForma)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(437, 189)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Reaj. Individual"
        '
        'txNroVezes
        '
        Me.txNroVezes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroVezes.Location = New System.Drawing.Point(312, 56)
        Me.txNroVezes.MaxLength = 2
        Me.txNroVezes.Multiline = True
        Me.txNroVezes.Name = "txNroVezes"
        Me.txNroVezes.Size = New System.Drawing.Size(61, 19)
        Me.txNroVezes.TabIndex = 7
        Me.txNroVezes.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txRIPercValor
        '
        Me.txRIPercValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txRIPercValor.Location = New System.Drawing.Point(312, 24)
        Me.txRIPercValor.MaxLength = 8
        Me.txRIPercValor.Multiline = True
        Me.txRIPercValor.Name = "txRIPercValor"
        Me.txRIPercValor.Size = New System.Drawing.Size(97, 19)
        Me.txRIPercValor.TabIndex = 6
        Me.txRIPercValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optForma_001)
        Me.Frame1.Controls.Add(Me.optForma_000)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(16, 16)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(177, 69)
        Me.Frame1.TabIndex = 54
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Forma de Reajuste"
        '
        'optForma_001
        '
        Me.optForma_001.BackColor = System.Drawing.SystemColors.Control
        Me.optForma_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optForma_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optForma_001.Location = New System.Drawing.Point(16, 40)
        Me.optForma_001.Name = "optForma_001"
        Me.optForma_001.Size = New System.Drawing.Size(109, 18)
        Me.optForma_001.TabIndex = 56
        Me.optForma_001.TabStop = True
        Me.optForma_001.Text = "Valor a Agregar"
        Me.optForma_001.UseVisualStyleBackColor = False
        '
        'optForma_000
        '
        Me.optForma_000.BackColor = System.Drawing.SystemColors.Control
        Me.optForma_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optForma_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optForma_000.Location = New System.Drawing.Point(16, 20)
        Me.optForma_000.Name = "optForma_000"
        Me.optForma_000.Size = New System.Drawing.Size(77, 18)
        Me.optForma_000.TabIndex = 55
        Me.optForma_000.TabStop = True
        Me.optForma_000.Text = "Percentual"
        Me.optForma_000.UseVisualStyleBackColor = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(208, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(103, 13)
        Me.Label22.TabIndex = 58
        Me.Label22.Text = "Número de Parcelas"
        '
        'lblForma
        '
        Me.lblForma.AutoSize = True
        Me.lblForma.BackColor = System.Drawing.SystemColors.Control
        Me.lblForma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForma.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblForma.Location = New System.Drawing.Point(252, 24)
        Me.lblForma.Name = "lblForma"
        Me.lblForma.Size = New System.Drawing.Size(58, 13)
        Me.lblForma.TabIndex = 57
        Me.lblForma.Text = "Percentual"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.lblGrupoAtual)
        Me.Frame2.Controls.Add(Me.Label16)
        Me.Frame2.Controls.Add(Me.lblSalarioAtual)
        Me.Frame2.Controls.Add(Me.Label9)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.lblVigenciaAtual)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.lblTabelaAtual)
        Me.Frame2.Controls.Add(Me.lblNivelAtual)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.lblClasseAtual)
        Me.Frame2.Controls.Add(Me.lblCargoAtual)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 157)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(445, 101)
        Me.Frame2.TabIndex = 51
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Cargo Atual"
        '
        'lblGrupoAtual
        '
        Me.lblGrupoAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupoAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblGrupoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupoAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupoAtual.Location = New System.Drawing.Point(48, 36)
        Me.lblGrupoAtual.Name = "lblGrupoAtual"
        Me.lblGrupoAtual.Size = New System.Drawing.Size(89, 17)
        Me.lblGrupoAtual.TabIndex = 44
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(12, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(36, 13)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Grupo"
        '
        'lblSalarioAtual
        '
        Me.lblSalarioAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblSalarioAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblSalarioAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSalarioAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblSalarioAtual.Location = New System.Drawing.Point(308, 76)
        Me.lblSalarioAtual.Name = "lblSalarioAtual"
        Me.lblSalarioAtual.Size = New System.Drawing.Size(121, 17)
        Me.lblSalarioAtual.TabIndex = 23
        Me.lblSalarioAtual.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(272, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Salário"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Text = "Código"
        '
        'lblVigenciaAtual
        '
        Me.lblVigenciaAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblVigenciaAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblVigenciaAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVigenciaAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblVigenciaAtual.Location = New System.Drawing.Point(48, 76)
        Me.lblVigenciaAtual.Name = "lblVigenciaAtual"
        Me.lblVigenciaAtual.Size = New System.Drawing.Size(205, 17)
        Me.lblVigenciaAtual.TabIndex = 19
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(4, 76)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "Vigência"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Tabela"
        '
        'lblTabelaAtual
        '
        Me.lblTabelaAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblTabelaAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblTabelaAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTabelaAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblTabelaAtual.Location = New System.Drawing.Point(48, 56)
        Me.lblTabelaAtual.Name = "lblTabelaAtual"
        Me.lblTabelaAtual.Size = New System.Drawing.Size(381, 17)
        Me.lblTabelaAtual.TabIndex = 16
        '
        'lblNivelAtual
        '
        Me.lblNivelAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblNivelAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblNivelAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNivelAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblNivelAtual.Location = New System.Drawing.Point(384, 36)
        Me.lblNivelAtual.Name = "lblNivelAtual"
        Me.lblNivelAtual.Size = New System.Drawing.Size(45, 17)
        Me.lblNivelAtual.TabIndex = 15
        Me.lblNivelAtual.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(352, 36)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Nível"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(176, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Classe"
        '
        'lblClasseAtual
        '
        Me.lblClasseAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblClasseAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblClasseAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClasseAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblClasseAtual.Location = New System.Drawing.Point(216, 36)
        Me.lblClasseAtual.Name = "lblClasseAtual"
        Me.lblClasseAtual.Size = New System.Drawing.Size(89, 17)
        Me.lblClasseAtual.TabIndex = 12
        '
        'lblCargoAtual
        '
        Me.lblCargoAtual.BackColor = System.Drawing.SystemColors.Control
        Me.lblCargoAtual.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.lblCargoAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCargoAtual.ForeColor = System.Drawing.Color.Blue
        Me.lblCargoAtual.Location = New System.Drawing.Point(48, 16)
        Me.lblCargoAtual.Name = "lblCargoAtual"
        Me.lblCargoAtual.Size = New System.Drawing.Size(381, 17)
        Me.lblCargoAtual.TabIndex = 11
        '
        'lblMotivo
        '
        Me.lblMotivo.BackColor = System.Drawing.SystemColors.Control
        Me.lblMotivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMotivo.ForeColor = System.Drawing.Color.Blue
        Me.lblMotivo.Location = New System.Drawing.Point(208, 289)
        Me.lblMotivo.Name = "lblMotivo"
        Me.lblMotivo.Size = New System.Drawing.Size(237, 17)
        Me.lblMotivo.TabIndex = 56
        Me.lblMotivo.Text = "Label13"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(52, 289)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Código do Motivo"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(0, 265)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(141, 13)
        Me.Label11.TabIndex = 53
        Me.Label11.Text = "Competência para Alteração"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(211, 256)
        Me.PL1.Margin = New System.Windows.Forms.Padding(4)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 58
        '
        'f76SalarioProgramacao
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(444, 534)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdPList_001)
        Me.Controls.Add(Me.txCodMotivo)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.lblMotivo)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 30204000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76SalarioProgramacao"
        Me.Text = "Manutenção Individual"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.SSTab1_TabPage0.PerformLayout()
        Me.frTabSalProp.ResumeLayout(False)
        Me.frTabSalProp.PerformLayout()
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.SSTab1_TabPage1.PerformLayout()
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.SSTab1_TabPage2.PerformLayout()
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.SSTab1_TabPage3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents cmdPList_001 As VBLibrary.VB6CommandButton
    Public WithEvents txCodMotivo As VBLibrary.VB6TextBox
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txMVSalarioProp As VBLibrary.VB6TextBox
    Public WithEvents frTabSalProp As VBLibrary.VB6Frame
    Public WithEvents cbNiveis As VBLibrary.VB6ComboBox
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents lblTabSalNome As VBLibrary.VB6Label
    Public WithEvents lblTabSalProp As VBLibrary.VB6Label
    Public WithEvents lblTabSalVig As VBLibrary.VB6Label
    Public WithEvents cmdPList_000 As VBLibrary.VB6CommandButton
    Public WithEvents txCargoProp As VBLibrary.VB6TextBox
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents lblGrupoProp As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblClasseProp As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents lblNivelProp As VBLibrary.VB6Label
    Public WithEvents lblCargoProp As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents txMHSalarioProp As VBLibrary.VB6TextBox
    Public WithEvents cbNiveisAtual As VBLibrary.VB6ComboBox
    Public WithEvents lblMHNivel As VBLibrary.VB6Label
    Public WithEvents Label23 As VBLibrary.VB6Label
    Public WithEvents Label20 As VBLibrary.VB6Label
    Public WithEvents Label19 As VBLibrary.VB6Label
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents txASSalarioProp As VBLibrary.VB6TextBox
    Public WithEvents Label21 As VBLibrary.VB6Label
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents txNroVezes As VBLibrary.VB6TextBox
    Public WithEvents txRIPercValor As VBLibrary.VB6TextBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optForma_001 As VBLibrary.VB6OptionButton
    Public WithEvents optForma_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label22 As VBLibrary.VB6Label
    Public WithEvents lblForma As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents lblGrupoAtual As VBLibrary.VB6Label
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents lblSalarioAtual As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents lblVigenciaAtual As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents lblTabelaAtual As VBLibrary.VB6Label
    Public WithEvents lblNivelAtual As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents lblClasseAtual As VBLibrary.VB6Label
    Public WithEvents lblCargoAtual As VBLibrary.VB6Label
    Public WithEvents lblMotivo As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
End Class
