<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77HeadCountNvHist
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

  ' NOTE: The following procedure is required by the Windows Form Designer
  ' It can be modified using the Windows Form Designer.  
  ' Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77HeadCountNvHist))
    Me.Picture1 = New VBLibrary.VB6PictureBox()
    Me.lblTitulo = New VBLibrary.VB6Label()
    Me.Label12 = New VBLibrary.VB6Label()
    Me.SSTab1 = New VBLibrary.VB6SSTab()
    Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
    Me.frQbrLT = New VBLibrary.VB6Frame()
    Me.opQbrLT_000 = New VBLibrary.VB6OptionButton()
    Me.opQbrLT_001 = New VBLibrary.VB6OptionButton()
    Me.frAtivos = New VBLibrary.VB6Frame()
    Me.chkAtivos = New VBLibrary.VB6CheckBox()
    Me.txSubTitulo = New VBLibrary.VB6TextBox()
    Me.Frame3 = New VBLibrary.VB6Frame()
    Me.chkGeral = New VBLibrary.VB6CheckBox()
    Me.Frame4 = New VBLibrary.VB6Frame()
    Me.Label2 = New VBLibrary.VB6Label()
    Me.Frame2 = New VBLibrary.VB6Frame()
    Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox()
    Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox()
    Me.Label17 = New VBLibrary.VB6Label()
    Me.Label18 = New VBLibrary.VB6Label()
    Me.Frame1 = New VBLibrary.VB6Frame()
    Me.opTpRel_001 = New VBLibrary.VB6OptionButton()
    Me.opTpRel_000 = New VBLibrary.VB6OptionButton()
    Me.Label1 = New VBLibrary.VB6Label()
    Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
    Me.cmdDesmarca_004 = New VBLibrary.VB6CommandButton()
    Me.cmdMarca_004 = New VBLibrary.VB6CommandButton()
    Me.LstFilial = New VBLibrary.VB6CheckedListBox()
    Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
    Me.cmdDesmarca_003 = New VBLibrary.VB6CommandButton()
    Me.cmdMarca_003 = New VBLibrary.VB6CommandButton()
    Me.LstLotacao = New VBLibrary.VB6CheckedListBox()
    Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
    Me.LstCargo = New VBLibrary.VB6CheckedListBox()
    Me.cmdMarca_002 = New VBLibrary.VB6CommandButton()
    Me.cmdDesmarca_002 = New VBLibrary.VB6CommandButton()
    Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
    Me.cmdDesmarca_006 = New VBLibrary.VB6CommandButton()
    Me.cmdMarca_006 = New VBLibrary.VB6CommandButton()
    Me.LstTpPes = New VBLibrary.VB6CheckedListBox()
    Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage()
    Me.cmdMarca_007 = New VBLibrary.VB6CommandButton()
    Me.cmdDesmarca_007 = New VBLibrary.VB6CommandButton()
    Me.lstTime = New VBLibrary.VB6CheckedListBox()
    Me.CRTBAR1 = New CRToolBar80.CRTBAR()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Picture1.SuspendLayout()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1.SuspendLayout()
    Me.SSTab1_TabPage0.SuspendLayout()
    Me.frQbrLT.SuspendLayout()
    Me.frAtivos.SuspendLayout()
    Me.Frame3.SuspendLayout()
    Me.Frame4.SuspendLayout()
    Me.Frame2.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.SSTab1_TabPage1.SuspendLayout()
    Me.SSTab1_TabPage2.SuspendLayout()
    Me.SSTab1_TabPage3.SuspendLayout()
    Me.SSTab1_TabPage4.SuspendLayout()
    Me.SSTab1_TabPage5.SuspendLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Picture1
    '
    Me.Picture1.BackColor = System.Drawing.Color.White
    Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.VB6FixedSingle
    Me.Picture1.Controls.Add(Me.lblTitulo)
    Me.Picture1.Controls.Add(Me.Label12)
    Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Picture1.Location = New System.Drawing.Point(0, 0)
    Me.Picture1.Name = "Picture1"
    Me.Picture1.Size = New System.Drawing.Size(584, 45)
    Me.Picture1.TabIndex = 0
    '
    'lblTitulo
    '
    Me.lblTitulo.AutoSize = True
    Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
    Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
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
    Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label12.Location = New System.Drawing.Point(16, 24)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(397, 13)
    Me.Label12.TabIndex = 2
    Me.Label12.Text = "Emissão de gráficos e resumos históricos das gerações de TurnOver x HeadCount."
    '
    'SSTab1
    '
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage4)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage5)
    Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
    Me.SSTab1.Location = New System.Drawing.Point(8, 92)
    Me.SSTab1.Multiline = True
    Me.SSTab1.Name = "SSTab1"
    Me.SSTab1.SelectedIndex = 0
    Me.SSTab1.ShowToolTips = True
    Me.SSTab1.Size = New System.Drawing.Size(565, 275)
    Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
    Me.SSTab1.Tab = 0
    Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
    Me.SSTab1.TabIndex = 3
    Me.SSTab1.TabMaxWidth = 0.0!
    '
    'SSTab1_TabPage0
    '
    Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage0.Controls.Add(Me.frQbrLT)
    Me.SSTab1_TabPage0.Controls.Add(Me.frAtivos)
    Me.SSTab1_TabPage0.Controls.Add(Me.txSubTitulo)
    Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
    Me.SSTab1_TabPage0.Controls.Add(Me.Frame4)
    Me.SSTab1_TabPage0.Controls.Add(Me.Frame2)
    Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label1)
    Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
    Me.SSTab1_TabPage0.Size = New System.Drawing.Size(557, 247)
    Me.SSTab1_TabPage0.TabIndex = 0
    Me.SSTab1_TabPage0.Text = "Opções"
    '
    'frQbrLT
    '
    Me.frQbrLT.BackColor = System.Drawing.SystemColors.Control
    Me.frQbrLT.Controls.Add(Me.opQbrLT_000)
    Me.frQbrLT.Controls.Add(Me.opQbrLT_001)
    Me.frQbrLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frQbrLT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frQbrLT.Location = New System.Drawing.Point(400, 7)
    Me.frQbrLT.Name = "frQbrLT"
    Me.frQbrLT.Size = New System.Drawing.Size(143, 43)
    Me.frQbrLT.TabIndex = 493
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
    Me.opQbrLT_001.Location = New System.Drawing.Point(79, 17)
    Me.opQbrLT_001.Name = "opQbrLT_001"
    Me.opQbrLT_001.Size = New System.Drawing.Size(51, 16)
    Me.opQbrLT_001.TabIndex = 453
    Me.opQbrLT_001.Text = "Time"
    Me.opQbrLT_001.UseVisualStyleBackColor = False
    '
    'frAtivos
    '
    Me.frAtivos.BackColor = System.Drawing.SystemColors.Control
    Me.frAtivos.Controls.Add(Me.chkAtivos)
    Me.frAtivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frAtivos.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frAtivos.Location = New System.Drawing.Point(319, 100)
    Me.frAtivos.Name = "frAtivos"
    Me.frAtivos.Size = New System.Drawing.Size(230, 40)
    Me.frAtivos.TabIndex = 30
    Me.frAtivos.TabStop = False
    '
    'chkAtivos
    '
    Me.chkAtivos.BackColor = System.Drawing.SystemColors.Control
    Me.chkAtivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkAtivos.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkAtivos.Location = New System.Drawing.Point(11, 15)
    Me.chkAtivos.Name = "chkAtivos"
    Me.chkAtivos.Size = New System.Drawing.Size(211, 18)
    Me.chkAtivos.TabIndex = 31
    Me.chkAtivos.Text = "Inclui colaboradores ativos no gráfico"
    Me.chkAtivos.UseVisualStyleBackColor = False
    '
    'txSubTitulo
    '
    Me.txSubTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txSubTitulo.Location = New System.Drawing.Point(12, 160)
    Me.txSubTitulo.Name = "txSubTitulo"
    Me.txSubTitulo.Size = New System.Drawing.Size(537, 20)
    Me.txSubTitulo.TabIndex = 28
    '
    'Frame3
    '
    Me.Frame3.BackColor = System.Drawing.SystemColors.Control
    Me.Frame3.Controls.Add(Me.chkGeral)
    Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame3.Location = New System.Drawing.Point(12, 64)
    Me.Frame3.Name = "Frame3"
    Me.Frame3.Size = New System.Drawing.Size(301, 33)
    Me.Frame3.TabIndex = 26
    Me.Frame3.TabStop = False
    '
    'chkGeral
    '
    Me.chkGeral.BackColor = System.Drawing.SystemColors.Control
    Me.chkGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkGeral.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkGeral.Location = New System.Drawing.Point(5, 14)
    Me.chkGeral.Name = "chkGeral"
    Me.chkGeral.Size = New System.Drawing.Size(291, 17)
    Me.chkGeral.TabIndex = 27
    Me.chkGeral.Text = "Inclui todas as empresas da base de dados no relatório"
    Me.chkGeral.UseVisualStyleBackColor = False
    '
    'Frame4
    '
    Me.Frame4.BackColor = System.Drawing.SystemColors.Control
    Me.Frame4.Controls.Add(Me.Label2)
    Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame4.Location = New System.Drawing.Point(12, 184)
    Me.Frame4.Name = "Frame4"
    Me.Frame4.Size = New System.Drawing.Size(537, 57)
    Me.Frame4.TabIndex = 24
    Me.Frame4.TabStop = False
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.VB6Transparent
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Blue
    Me.Label2.Location = New System.Drawing.Point(7, 12)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(524, 42)
    Me.Label2.TabIndex = 25
    Me.Label2.Text = resources.GetString("Label2.Text")
    '
    'Frame2
    '
    Me.Frame2.BackColor = System.Drawing.SystemColors.Control
    Me.Frame2.Controls.Add(Me.txeCompet_000)
    Me.Frame2.Controls.Add(Me.txeCompet_001)
    Me.Frame2.Controls.Add(Me.Label17)
    Me.Frame2.Controls.Add(Me.Label18)
    Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame2.Location = New System.Drawing.Point(12, 12)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.Size = New System.Drawing.Size(301, 49)
    Me.Frame2.TabIndex = 19
    Me.Frame2.TabStop = False
    Me.Frame2.Text = "Competências de Abrangência"
    '
    'txeCompet_000
    '
    Me.txeCompet_000.AllowPromptAsInput = False
    Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
    Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeCompet_000.HidePromptOnLeave = True
    Me.txeCompet_000.Location = New System.Drawing.Point(56, 20)
    Me.txeCompet_000.Name = "txeCompet_000"
    Me.txeCompet_000.ResetOnPrompt = False
    Me.txeCompet_000.ResetOnSpace = False
    Me.txeCompet_000.Size = New System.Drawing.Size(75, 20)
    Me.txeCompet_000.TabIndex = 20
    Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
    '
    'txeCompet_001
    '
    Me.txeCompet_001.AllowPromptAsInput = False
    Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
    Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
    Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txeCompet_001.HidePromptOnLeave = True
    Me.txeCompet_001.Location = New System.Drawing.Point(192, 20)
    Me.txeCompet_001.Name = "txeCompet_001"
    Me.txeCompet_001.ResetOnPrompt = False
    Me.txeCompet_001.ResetOnSpace = False
    Me.txeCompet_001.Size = New System.Drawing.Size(75, 20)
    Me.txeCompet_001.TabIndex = 21
    Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.BackColor = System.Drawing.SystemColors.Control
    Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label17.Location = New System.Drawing.Point(19, 23)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(34, 13)
    Me.Label17.TabIndex = 23
    Me.Label17.Text = "Inicial"
    '
    'Label18
    '
    Me.Label18.AutoSize = True
    Me.Label18.BackColor = System.Drawing.SystemColors.Control
    Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label18.Location = New System.Drawing.Point(160, 23)
    Me.Label18.Name = "Label18"
    Me.Label18.Size = New System.Drawing.Size(29, 13)
    Me.Label18.TabIndex = 22
    Me.Label18.Text = "Final"
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.opTpRel_001)
    Me.Frame1.Controls.Add(Me.opTpRel_000)
    Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(12, 100)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(301, 40)
    Me.Frame1.TabIndex = 16
    Me.Frame1.TabStop = False
    Me.Frame1.Text = "Relatórios"
    '
    'opTpRel_001
    '
    Me.opTpRel_001.BackColor = System.Drawing.SystemColors.Control
    Me.opTpRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.opTpRel_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.opTpRel_001.Location = New System.Drawing.Point(152, 16)
    Me.opTpRel_001.Name = "opTpRel_001"
    Me.opTpRel_001.Size = New System.Drawing.Size(140, 17)
    Me.opTpRel_001.TabIndex = 18
    Me.opTpRel_001.TabStop = True
    Me.opTpRel_001.Text = "Resumo Histórico"
    Me.opTpRel_001.UseVisualStyleBackColor = False
    '
    'opTpRel_000
    '
    Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
    Me.opTpRel_000.Checked = True
    Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.opTpRel_000.Location = New System.Drawing.Point(32, 16)
    Me.opTpRel_000.Name = "opTpRel_000"
    Me.opTpRel_000.Size = New System.Drawing.Size(88, 17)
    Me.opTpRel_000.TabIndex = 17
    Me.opTpRel_000.TabStop = True
    Me.opTpRel_000.Text = "Gráfico"
    Me.opTpRel_000.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(9, 144)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(57, 13)
    Me.Label1.TabIndex = 29
    Me.Label1.Text = "SubTítulo"
    '
    'SSTab1_TabPage1
    '
    Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmarca_004)
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdMarca_004)
    Me.SSTab1_TabPage1.Controls.Add(Me.LstFilial)
    Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
    Me.SSTab1_TabPage1.Size = New System.Drawing.Size(557, 247)
    Me.SSTab1_TabPage1.TabIndex = 1
    Me.SSTab1_TabPage1.Text = "Filiais"
    '
    'cmdDesmarca_004
    '
    Me.cmdDesmarca_004.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmarca_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmarca_004.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmarca_004.Location = New System.Drawing.Point(436, 46)
    Me.cmdDesmarca_004.Name = "cmdDesmarca_004"
    Me.cmdDesmarca_004.Size = New System.Drawing.Size(97, 22)
    Me.cmdDesmarca_004.TabIndex = 4
    Me.cmdDesmarca_004.Text = "Desmarca Todos"
    Me.cmdDesmarca_004.UseVisualStyleBackColor = False
    '
    'cmdMarca_004
    '
    Me.cmdMarca_004.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca_004.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca_004.Location = New System.Drawing.Point(436, 20)
    Me.cmdMarca_004.Name = "cmdMarca_004"
    Me.cmdMarca_004.Size = New System.Drawing.Size(97, 22)
    Me.cmdMarca_004.TabIndex = 5
    Me.cmdMarca_004.Text = "Marca Todos"
    Me.cmdMarca_004.UseVisualStyleBackColor = False
    '
    'LstFilial
    '
    Me.LstFilial.CheckOnClick = True
    Me.LstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LstFilial.Location = New System.Drawing.Point(12, 20)
    Me.LstFilial.Name = "LstFilial"
    Me.LstFilial.Size = New System.Drawing.Size(413, 214)
    Me.LstFilial.TabIndex = 6
    '
    'SSTab1_TabPage2
    '
    Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmarca_003)
    Me.SSTab1_TabPage2.Controls.Add(Me.cmdMarca_003)
    Me.SSTab1_TabPage2.Controls.Add(Me.LstLotacao)
    Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
    Me.SSTab1_TabPage2.Size = New System.Drawing.Size(557, 247)
    Me.SSTab1_TabPage2.TabIndex = 2
    Me.SSTab1_TabPage2.Text = "Lotações"
    '
    'cmdDesmarca_003
    '
    Me.cmdDesmarca_003.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmarca_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmarca_003.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmarca_003.Location = New System.Drawing.Point(436, 46)
    Me.cmdDesmarca_003.Name = "cmdDesmarca_003"
    Me.cmdDesmarca_003.Size = New System.Drawing.Size(97, 22)
    Me.cmdDesmarca_003.TabIndex = 7
    Me.cmdDesmarca_003.Text = "Desmarca Todos"
    Me.cmdDesmarca_003.UseVisualStyleBackColor = False
    '
    'cmdMarca_003
    '
    Me.cmdMarca_003.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca_003.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca_003.Location = New System.Drawing.Point(436, 20)
    Me.cmdMarca_003.Name = "cmdMarca_003"
    Me.cmdMarca_003.Size = New System.Drawing.Size(97, 22)
    Me.cmdMarca_003.TabIndex = 8
    Me.cmdMarca_003.Text = "Marca Todos"
    Me.cmdMarca_003.UseVisualStyleBackColor = False
    '
    'LstLotacao
    '
    Me.LstLotacao.CheckOnClick = True
    Me.LstLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LstLotacao.Location = New System.Drawing.Point(12, 20)
    Me.LstLotacao.Name = "LstLotacao"
    Me.LstLotacao.Size = New System.Drawing.Size(413, 214)
    Me.LstLotacao.TabIndex = 9
    '
    'SSTab1_TabPage3
    '
    Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage3.Controls.Add(Me.LstCargo)
    Me.SSTab1_TabPage3.Controls.Add(Me.cmdMarca_002)
    Me.SSTab1_TabPage3.Controls.Add(Me.cmdDesmarca_002)
    Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
    Me.SSTab1_TabPage3.Size = New System.Drawing.Size(557, 247)
    Me.SSTab1_TabPage3.TabIndex = 3
    Me.SSTab1_TabPage3.Text = "Cargos"
    '
    'LstCargo
    '
    Me.LstCargo.CheckOnClick = True
    Me.LstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LstCargo.ItemDataValues = "LstCargo\r0"
    Me.LstCargo.Location = New System.Drawing.Point(12, 20)
    Me.LstCargo.Name = "LstCargo"
    Me.LstCargo.Size = New System.Drawing.Size(413, 214)
    Me.LstCargo.TabIndex = 10
    '
    'cmdMarca_002
    '
    Me.cmdMarca_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca_002.Location = New System.Drawing.Point(436, 20)
    Me.cmdMarca_002.Name = "cmdMarca_002"
    Me.cmdMarca_002.Size = New System.Drawing.Size(97, 22)
    Me.cmdMarca_002.TabIndex = 11
    Me.cmdMarca_002.Text = "Marca Todos"
    Me.cmdMarca_002.UseVisualStyleBackColor = False
    '
    'cmdDesmarca_002
    '
    Me.cmdDesmarca_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmarca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmarca_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmarca_002.Location = New System.Drawing.Point(436, 46)
    Me.cmdDesmarca_002.Name = "cmdDesmarca_002"
    Me.cmdDesmarca_002.Size = New System.Drawing.Size(97, 22)
    Me.cmdDesmarca_002.TabIndex = 12
    Me.cmdDesmarca_002.Text = "Desmarca Todos"
    Me.cmdDesmarca_002.UseVisualStyleBackColor = False
    '
    'SSTab1_TabPage4
    '
    Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage4.Controls.Add(Me.cmdDesmarca_006)
    Me.SSTab1_TabPage4.Controls.Add(Me.cmdMarca_006)
    Me.SSTab1_TabPage4.Controls.Add(Me.LstTpPes)
    Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
    Me.SSTab1_TabPage4.Size = New System.Drawing.Size(557, 247)
    Me.SSTab1_TabPage4.TabIndex = 4
    Me.SSTab1_TabPage4.Text = "Tipos de Pessoa"
    '
    'cmdDesmarca_006
    '
    Me.cmdDesmarca_006.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmarca_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmarca_006.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmarca_006.Location = New System.Drawing.Point(320, 45)
    Me.cmdDesmarca_006.Name = "cmdDesmarca_006"
    Me.cmdDesmarca_006.Size = New System.Drawing.Size(97, 22)
    Me.cmdDesmarca_006.TabIndex = 15
    Me.cmdDesmarca_006.Text = "Desmarca Todos"
    Me.cmdDesmarca_006.UseVisualStyleBackColor = False
    '
    'cmdMarca_006
    '
    Me.cmdMarca_006.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca_006.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca_006.Location = New System.Drawing.Point(320, 19)
    Me.cmdMarca_006.Name = "cmdMarca_006"
    Me.cmdMarca_006.Size = New System.Drawing.Size(97, 22)
    Me.cmdMarca_006.TabIndex = 14
    Me.cmdMarca_006.Text = "Marca Todos"
    Me.cmdMarca_006.UseVisualStyleBackColor = False
    '
    'LstTpPes
    '
    Me.LstTpPes.CheckOnClick = True
    Me.LstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LstTpPes.ItemDataValues = "LstTpPes\r0"
    Me.LstTpPes.Location = New System.Drawing.Point(12, 20)
    Me.LstTpPes.Name = "LstTpPes"
    Me.LstTpPes.Size = New System.Drawing.Size(293, 214)
    Me.LstTpPes.TabIndex = 13
    '
    'SSTab1_TabPage5
    '
    Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage5.Controls.Add(Me.cmdMarca_007)
    Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmarca_007)
    Me.SSTab1_TabPage5.Controls.Add(Me.lstTime)
    Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
    Me.SSTab1_TabPage5.ForeColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
    Me.SSTab1_TabPage5.Size = New System.Drawing.Size(557, 247)
    Me.SSTab1_TabPage5.TabIndex = 5
    Me.SSTab1_TabPage5.Text = "Times"
    '
    'cmdMarca_007
    '
    Me.cmdMarca_007.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca_007.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca_007.Location = New System.Drawing.Point(410, 18)
    Me.cmdMarca_007.Name = "cmdMarca_007"
    Me.cmdMarca_007.Size = New System.Drawing.Size(102, 23)
    Me.cmdMarca_007.TabIndex = 32
    Me.cmdMarca_007.Text = "Marca Todos"
    Me.cmdMarca_007.UseVisualStyleBackColor = False
    '
    'cmdDesmarca_007
    '
    Me.cmdDesmarca_007.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmarca_007.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmarca_007.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmarca_007.Location = New System.Drawing.Point(411, 49)
    Me.cmdDesmarca_007.Name = "cmdDesmarca_007"
    Me.cmdDesmarca_007.Size = New System.Drawing.Size(102, 23)
    Me.cmdDesmarca_007.TabIndex = 31
    Me.cmdDesmarca_007.Text = "Desmarca Todos"
    Me.cmdDesmarca_007.UseVisualStyleBackColor = False
    '
    'lstTime
    '
    Me.lstTime.CheckOnClick = True
    Me.lstTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstTime.Location = New System.Drawing.Point(12, 20)
    Me.lstTime.Name = "lstTime"
    Me.lstTime.Size = New System.Drawing.Size(385, 214)
    Me.lstTime.TabIndex = 30
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(584, 39)
    Me.CRTBAR1.TabIndex = 32
    '
    'f77HeadCountNvHist
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
    Me.ClientSize = New System.Drawing.Size(584, 376)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.Picture1)
    Me.Controls.Add(Me.SSTab1)
    Me.HelpContextID = 30400000
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(10, 64)
    Me.MaxButton = False
    Me.MDIChild = True
    Me.MinButton = False
    Me.MinimizeBox = False
    Me.Name = "f77HeadCountNvHist"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Gráficos e Históricos TurnOver x HeadCount"
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Picture1.ResumeLayout(False)
    Me.Picture1.PerformLayout()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SSTab1.ResumeLayout(False)
    Me.SSTab1_TabPage0.ResumeLayout(False)
    Me.SSTab1_TabPage0.PerformLayout()
    Me.frQbrLT.ResumeLayout(False)
    Me.frAtivos.ResumeLayout(False)
    Me.Frame3.ResumeLayout(False)
    Me.Frame4.ResumeLayout(False)
    Me.Frame2.ResumeLayout(False)
    Me.Frame2.PerformLayout()
    Me.Frame1.ResumeLayout(False)
    Me.SSTab1_TabPage1.ResumeLayout(False)
    Me.SSTab1_TabPage2.ResumeLayout(False)
    Me.SSTab1_TabPage3.ResumeLayout(False)
    Me.SSTab1_TabPage4.ResumeLayout(False)
    Me.SSTab1_TabPage5.ResumeLayout(False)
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Public opQbrLT As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
  Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
  Public opTpRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
  Public cmdDesmarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
  Public cmdMarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
  Public WithEvents Picture1 As VBLibrary.VB6PictureBox
  Public WithEvents Label12 As VBLibrary.VB6Label
  Public WithEvents lblTitulo As VBLibrary.VB6Label
  Public WithEvents SSTab1 As VBLibrary.VB6SSTab
  Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
  Public WithEvents frAtivos As VBLibrary.VB6Frame
  Public WithEvents chkAtivos As VBLibrary.VB6CheckBox
  Public WithEvents txSubTitulo As VBLibrary.VB6TextBox
  Public WithEvents Frame3 As VBLibrary.VB6Frame
  Public WithEvents chkGeral As VBLibrary.VB6CheckBox
  Public WithEvents Frame4 As VBLibrary.VB6Frame
  Public WithEvents Label2 As VBLibrary.VB6Label
  Public WithEvents Frame2 As VBLibrary.VB6Frame
  Public WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
  Public WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
  Public WithEvents Label17 As VBLibrary.VB6Label
  Public WithEvents Label18 As VBLibrary.VB6Label
  Public WithEvents Frame1 As VBLibrary.VB6Frame
  Public WithEvents opTpRel_001 As VBLibrary.VB6OptionButton
  Public WithEvents opTpRel_000 As VBLibrary.VB6OptionButton
  Public WithEvents Label1 As VBLibrary.VB6Label
  Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
  Public WithEvents cmdDesmarca_004 As VBLibrary.VB6CommandButton
  Public WithEvents cmdMarca_004 As VBLibrary.VB6CommandButton
  Public WithEvents LstFilial As VBLibrary.VB6CheckedListBox
  Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
  Public WithEvents cmdDesmarca_003 As VBLibrary.VB6CommandButton
  Public WithEvents cmdMarca_003 As VBLibrary.VB6CommandButton
  Public WithEvents LstLotacao As VBLibrary.VB6CheckedListBox
  Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
  Public WithEvents LstCargo As VBLibrary.VB6CheckedListBox
  Public WithEvents cmdMarca_002 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmarca_002 As VBLibrary.VB6CommandButton
  Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
  Public WithEvents cmdDesmarca_006 As VBLibrary.VB6CommandButton
  Public WithEvents cmdMarca_006 As VBLibrary.VB6CommandButton
  Public WithEvents LstTpPes As VBLibrary.VB6CheckedListBox
  Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
  Public WithEvents frQbrLT As VBLibrary.VB6Frame
  Public WithEvents opQbrLT_000 As VBLibrary.VB6OptionButton
  Public WithEvents opQbrLT_001 As VBLibrary.VB6OptionButton
  Friend WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
  Public WithEvents cmdMarca_007 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmarca_007 As VBLibrary.VB6CommandButton
  Public WithEvents lstTime As VBLibrary.VB6CheckedListBox
End Class
