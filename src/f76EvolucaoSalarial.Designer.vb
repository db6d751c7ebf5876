<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76EvolucaoSalarial

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public opQbrLT As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optGeracao As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    'OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer. 
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76EvolucaoSalarial))
        Me.fraTipo = New VBLibrary.VB6Frame
        Me.optGeracao_001 = New VBLibrary.VB6OptionButton
        Me.optGeracao_000 = New VBLibrary.VB6OptionButton
        Me.chkQuebraEmp = New VBLibrary.VB6CheckBox
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.Opt12Meses = New VBLibrary.VB6OptionButton
        Me.Opt6Meses = New VBLibrary.VB6OptionButton
        Me.ckDeslg = New VBLibrary.VB6CheckBox
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.cmdDesmTodos = New VBLibrary.VB6CommandButton
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton
        Me.lstTpPes = New VBLibrary.VB6ListBox
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.optOpc_003 = New VBLibrary.VB6OptionButton
        Me.cmdPLst = New VBLibrary.VB6CommandButton
        Me.txNomeLotacao = New VBLibrary.VB6TextBox
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.txeCompet = New VBLibrary.VB6MaskEdBox
        Me.PL1 = New CRPLst80.PL
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.lblAviso = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.frQbrLT = New VBLibrary.VB6Frame
        Me.opQbrLT_000 = New VBLibrary.VB6OptionButton
        Me.opQbrLT_001 = New VBLibrary.VB6OptionButton
        Me.fraTipo.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frQbrLT.SuspendLayout()
        Me.SuspendLayout()
        '
        'fraTipo
        '
        Me.fraTipo.BackColor = System.Drawing.SystemColors.Control
        Me.fraTipo.Controls.Add(Me.optGeracao_001)
        Me.fraTipo.Controls.Add(Me.optGeracao_000)
        Me.fraTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTipo.Location = New System.Drawing.Point(164, 272)
        Me.fraTipo.Name = "fraTipo"
        Me.fraTipo.Size = New System.Drawing.Size(149, 65)
        Me.fraTipo.TabIndex = 25
        Me.fraTipo.TabStop = False
        Me.fraTipo.Text = "Tipo de Emissão"
        Me.fraTipo.Visible = False
        '
        'optGeracao_001
        '
        Me.optGeracao_001.BackColor = System.Drawing.SystemColors.Control
        Me.optGeracao_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracao_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGeracao_001.Location = New System.Drawing.Point(16, 40)
        Me.optGeracao_001.Name = "optGeracao_001"
        Me.optGeracao_001.Size = New System.Drawing.Size(127, 17)
        Me.optGeracao_001.TabIndex = 27
        Me.optGeracao_001.TabStop = True
        Me.optGeracao_001.Text = "Para Exportação"
        Me.optGeracao_001.UseVisualStyleBackColor = False
        '
        'optGeracao_000
        '
        Me.optGeracao_000.BackColor = System.Drawing.SystemColors.Control
        Me.optGeracao_000.Checked = True
        Me.optGeracao_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGeracao_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optGeracao_000.Location = New System.Drawing.Point(16, 22)
        Me.optGeracao_000.Name = "optGeracao_000"
        Me.optGeracao_000.Size = New System.Drawing.Size(113, 17)
        Me.optGeracao_000.TabIndex = 26
        Me.optGeracao_000.TabStop = True
        Me.optGeracao_000.Text = "Para Impressão"
        Me.optGeracao_000.UseVisualStyleBackColor = False
        '
        'chkQuebraEmp
        '
        Me.chkQuebraEmp.BackColor = System.Drawing.SystemColors.Control
        Me.chkQuebraEmp.Enabled = False
        Me.chkQuebraEmp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQuebraEmp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQuebraEmp.Location = New System.Drawing.Point(193, 112)
        Me.chkQuebraEmp.Name = "chkQuebraEmp"
        Me.chkQuebraEmp.Size = New System.Drawing.Size(127, 18)
        Me.chkQuebraEmp.TabIndex = 22
        Me.chkQuebraEmp.Text = "Quebra por Empresa"
        Me.chkQuebraEmp.UseVisualStyleBackColor = False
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
        Me.Picture1.Size = New System.Drawing.Size(322, 45)
        Me.Picture1.TabIndex = 19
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
        Me.lblTitulo.TabIndex = 21
        Me.lblTitulo.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(20, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(236, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Emissão da evolução salarial dos colaboradores."
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Opt12Meses)
        Me.Frame1.Controls.Add(Me.Opt6Meses)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 272)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(149, 65)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Intervalo de Emissão"
        '
        'Opt12Meses
        '
        Me.Opt12Meses.BackColor = System.Drawing.SystemColors.Control
        Me.Opt12Meses.Checked = True
        Me.Opt12Meses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt12Meses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt12Meses.Location = New System.Drawing.Point(16, 40)
        Me.Opt12Meses.Name = "Opt12Meses"
        Me.Opt12Meses.Size = New System.Drawing.Size(123, 17)
        Me.Opt12Meses.TabIndex = 17
        Me.Opt12Meses.TabStop = True
        Me.Opt12Meses.Text = "Últimos 12 meses"
        Me.Opt12Meses.UseVisualStyleBackColor = False
        '
        'Opt6Meses
        '
        Me.Opt6Meses.BackColor = System.Drawing.SystemColors.Control
        Me.Opt6Meses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Opt6Meses.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Opt6Meses.Location = New System.Drawing.Point(16, 22)
        Me.Opt6Meses.Name = "Opt6Meses"
        Me.Opt6Meses.Size = New System.Drawing.Size(115, 17)
        Me.Opt6Meses.TabIndex = 16
        Me.Opt6Meses.TabStop = True
        Me.Opt6Meses.Text = "Últimos 6 meses"
        Me.Opt6Meses.UseVisualStyleBackColor = False
        '
        'ckDeslg
        '
        Me.ckDeslg.BackColor = System.Drawing.SystemColors.Control
        Me.ckDeslg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckDeslg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ckDeslg.Location = New System.Drawing.Point(8, 112)
        Me.ckDeslg.Name = "ckDeslg"
        Me.ckDeslg.Size = New System.Drawing.Size(183, 17)
        Me.ckDeslg.TabIndex = 14
        Me.ckDeslg.Text = "Inclui Colaboradores Desligados"
        Me.ckDeslg.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(228, 86)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(85, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbFilial.TabIndex = 9
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cmdDesmTodos)
        Me.Frame3.Controls.Add(Me.cmdSelTodos)
        Me.Frame3.Controls.Add(Me.lstTpPes)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 136)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(305, 133)
        Me.Frame3.TabIndex = 5
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Seleção de Tipos de Pessoa"
        '
        'cmdDesmTodos
        '
        Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesmTodos.Location = New System.Drawing.Point(160, 100)
        Me.cmdDesmTodos.Name = "cmdDesmTodos"
        Me.cmdDesmTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdDesmTodos.TabIndex = 8
        Me.cmdDesmTodos.Text = "&Desmarca Todos"
        Me.cmdDesmTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(40, 100)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(109, 22)
        Me.cmdSelTodos.TabIndex = 7
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'lstTpPes
        '
        Me.lstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPes.Location = New System.Drawing.Point(40, 20)
        Me.lstTpPes.Name = "lstTpPes"
        Me.lstTpPes.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstTpPes.Size = New System.Drawing.Size(229, 69)
        Me.lstTpPes.Sorted = True
        Me.lstTpPes.TabIndex = 6
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optOpc_003)
        Me.Frame2.Controls.Add(Me.cmdPLst)
        Me.Frame2.Controls.Add(Me.txNomeLotacao)
        Me.Frame2.Controls.Add(Me.optOpc_002)
        Me.Frame2.Controls.Add(Me.optOpc_001)
        Me.Frame2.Controls.Add(Me.optOpc_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 344)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(305, 89)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Emissão"
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(12, 18)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(59, 20)
        Me.optOpc_003.TabIndex = 18
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Geral"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'cmdPLst
        '
        Me.cmdPLst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst.DisabledPicture = CType(resources.GetObject("cmdPLst.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst.Location = New System.Drawing.Point(276, 59)
        Me.cmdPLst.Name = "cmdPLst"
        Me.cmdPLst.Picture = CType(resources.GetObject("cmdPLst.Picture"), System.Drawing.Image)
        Me.cmdPLst.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst.TabIndex = 13
        Me.cmdPLst.Text = "..."
        Me.cmdPLst.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(28, 60)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(245, 20)
        Me.txNomeLotacao.TabIndex = 12
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(12, 41)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(129, 17)
        Me.optOpc_002.TabIndex = 11
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Lotação Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Checked = True
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(184, 20)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(115, 16)
        Me.optOpc_001.TabIndex = 4
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Específica"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(92, 20)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(79, 16)
        Me.optOpc_000.TabIndex = 3
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "&Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'txeCompet
        '
        Me.txeCompet.AllowPromptAsInput = False
        Me.txeCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet.HidePromptOnLeave = True
        Me.txeCompet.Location = New System.Drawing.Point(84, 86)
        Me.txeCompet.Name = "txeCompet"
        Me.txeCompet.ResetOnPrompt = False
        Me.txeCompet.ResetOnSpace = False
        Me.txeCompet.Size = New System.Drawing.Size(81, 20)
        Me.txeCompet.TabIndex = 0
        Me.txeCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(168, 86)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 26
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(322, 39)
        Me.CRTBAR1.TabIndex = 24
        '
        'lblAviso
        '
        Me.lblAviso.BackColor = System.Drawing.SystemColors.Control
        Me.lblAviso.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblAviso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAviso.ForeColor = System.Drawing.Color.Blue
        Me.lblAviso.Location = New System.Drawing.Point(8, 440)
        Me.lblAviso.Name = "lblAviso"
        Me.lblAviso.Size = New System.Drawing.Size(171, 45)
        Me.lblAviso.TabIndex = 23
        Me.lblAviso.Text = "Relatório utiliza o conceito de folha consolidadora do Cadastro de Folhas e Proce" & _
            "dimentos."
        '
        'Label7
        '
        Me.Label7.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Window
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label7.Location = New System.Drawing.Point(197, 89)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Filial"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbAppearFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(12, 89)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Competência"
        '
        'frQbrLT
        '
        Me.frQbrLT.BackColor = System.Drawing.SystemColors.Control
        Me.frQbrLT.Controls.Add(Me.opQbrLT_000)
        Me.frQbrLT.Controls.Add(Me.opQbrLT_001)
        Me.frQbrLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frQbrLT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frQbrLT.Location = New System.Drawing.Point(185, 439)
        Me.frQbrLT.Name = "frQbrLT"
        Me.frQbrLT.Size = New System.Drawing.Size(128, 41)
        Me.frQbrLT.TabIndex = 491
        Me.frQbrLT.TabStop = False
        Me.frQbrLT.Text = "Quebra"
        '
        'opQbrLT_000
        '
        Me.opQbrLT_000.BackColor = System.Drawing.SystemColors.Control
        Me.opQbrLT_000.Checked = True
        Me.opQbrLT_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opQbrLT_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opQbrLT_000.Location = New System.Drawing.Point(9, 17)
        Me.opQbrLT_000.Name = "opQbrLT_000"
        Me.opQbrLT_000.Size = New System.Drawing.Size(64, 16)
        Me.opQbrLT_000.TabIndex = 73
        Me.opQbrLT_000.TabStop = True
        Me.opQbrLT_000.Text = "Lotação"
        Me.opQbrLT_000.UseVisualStyleBackColor = False
        '
        'opQbrLT_001
        '
        Me.opQbrLT_001.BackColor = System.Drawing.SystemColors.Control
        Me.opQbrLT_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opQbrLT_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opQbrLT_001.Location = New System.Drawing.Point(74, 17)
        Me.opQbrLT_001.Name = "opQbrLT_001"
        Me.opQbrLT_001.Size = New System.Drawing.Size(51, 16)
        Me.opQbrLT_001.TabIndex = 453
        Me.opQbrLT_001.Text = "Time"
        Me.opQbrLT_001.UseVisualStyleBackColor = False
        '
        'f76EvolucaoSalarial
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(322, 486)
        Me.Controls.Add(Me.frQbrLT)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.fraTipo)
        Me.Controls.Add(Me.chkQuebraEmp)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.ckDeslg)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.txeCompet)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.lblAviso)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.HelpContextID = 30400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(143, 90)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76EvolucaoSalarial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Evolução Salarial Individual"
        Me.fraTipo.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frQbrLT.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents fraTipo As VBLibrary.VB6Frame
    Public WithEvents optGeracao_001 As VBLibrary.VB6OptionButton
    Public WithEvents optGeracao_000 As VBLibrary.VB6OptionButton
    Public WithEvents chkQuebraEmp As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents Opt12Meses As VBLibrary.VB6OptionButton
    Public WithEvents Opt6Meses As VBLibrary.VB6OptionButton
    Public WithEvents ckDeslg As VBLibrary.VB6CheckBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents lstTpPes As VBLibrary.VB6ListBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst As VBLibrary.VB6CommandButton
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents txeCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents lblAviso As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents frQbrLT As VBLibrary.VB6Frame
    Public WithEvents opQbrLT_000 As VBLibrary.VB6OptionButton
    Public WithEvents opQbrLT_001 As VBLibrary.VB6OptionButton
End Class
