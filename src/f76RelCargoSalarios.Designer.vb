<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RelCargoSalarios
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
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelCargoSalarios))
    Me.Picture1 = New VBLibrary.VB6PictureBox()
    Me.lblTitulo = New VBLibrary.VB6Label()
    Me.Label12 = New VBLibrary.VB6Label()
    Me.CRTBAR1 = New CRToolBar80.CRTBAR()
    Me.CD1_old = New VBLibrary.VB6CommonDialog()
    Me.PL1 = New CRPLst80.PL()
    Me.SSTab1 = New VBLibrary.VB6SSTab()
    Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
    Me.Frame3 = New VBLibrary.VB6Frame()
    Me.lstTpPes = New VBLibrary.VB6ListBox()
    Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
    Me.cmdDesmTodos = New VBLibrary.VB6CommandButton()
    Me.chkEmissaoGeral = New VBLibrary.VB6CheckBox()
    Me.cbFilial = New VBLibrary.VB6ComboBox()
    Me.Frame1 = New VBLibrary.VB6Frame()
    Me.frQbrLT = New VBLibrary.VB6Frame()
    Me.opQbrLT_000 = New VBLibrary.VB6OptionButton()
    Me.opQbrLT_001 = New VBLibrary.VB6OptionButton()
    Me.opLot_000 = New VBLibrary.VB6OptionButton()
    Me.opLot_001 = New VBLibrary.VB6OptionButton()
    Me.txNomeLotacao = New VBLibrary.VB6TextBox()
    Me.cmdPList = New VBLibrary.VB6CommandButton()
    Me.chkQbrLot = New VBLibrary.VB6CheckBox()
    Me.chkQbrFil = New VBLibrary.VB6CheckBox()
    Me.Label1 = New VBLibrary.VB6Label()
    Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
    Me.LstCargo = New VBLibrary.VB6CheckedListBox()
    Me.cmdMarca_002 = New VBLibrary.VB6CommandButton()
    Me.cmdDesmarca_002 = New VBLibrary.VB6CommandButton()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Picture1.SuspendLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1.SuspendLayout()
    Me.SSTab1_TabPage0.SuspendLayout()
    Me.Frame3.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.frQbrLT.SuspendLayout()
    Me.SSTab1_TabPage1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Picture1
    '
    Me.Picture1.BackColor = System.Drawing.Color.White
    Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
    Me.Picture1.Controls.Add(Me.lblTitulo)
    Me.Picture1.Controls.Add(Me.Label12)
    Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Picture1.Location = New System.Drawing.Point(0, 0)
    Me.Picture1.Margin = New System.Windows.Forms.Padding(4)
    Me.Picture1.Name = "Picture1"
    Me.Picture1.Size = New System.Drawing.Size(447, 66)
    Me.Picture1.TabIndex = 0
    '
    'lblTitulo
    '
    Me.lblTitulo.AutoSize = True
    Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
    Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
    Me.lblTitulo.Location = New System.Drawing.Point(18, 6)
    Me.lblTitulo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.lblTitulo.Name = "lblTitulo"
    Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
    Me.lblTitulo.TabIndex = 1
    Me.lblTitulo.Text = "Impressão"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.BackColor = System.Drawing.SystemColors.Control
    Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label12.Location = New System.Drawing.Point(36, 30)
    Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(207, 13)
    Me.Label12.TabIndex = 2
    Me.Label12.Text = "Emissão da Relação de Cargos e Salários."
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 66)
    Me.CRTBAR1.Margin = New System.Windows.Forms.Padding(4)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(447, 39)
    Me.CRTBAR1.TabIndex = 3
    '
    'CD1_old
    '
    Me.CD1_old.CancelError = True
    Me.CD1_old.ColorDialog = Nothing
    Me.CD1_old.FontDialog = Nothing
    Me.CD1_old.FontSize = 8.0!
    Me.CD1_old.Name = "CD1"
    Me.CD1_old.Name6 = "CD1"
    Me.CD1_old.OpenFileDialog = Nothing
    Me.CD1_old.ParentForm = Me
    Me.CD1_old.PrintDialog = Nothing
    Me.CD1_old.SaveFileDialog = Nothing
    '
    'PL1
    '
    Me.PL1.BackColor = System.Drawing.SystemColors.Control
    Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PL1.InvisibleAtRuntime = True
    Me.PL1.KeyPreview = True
    Me.PL1.Location = New System.Drawing.Point(322, 39)
    Me.PL1.Margin = New System.Windows.Forms.Padding(4)
    Me.PL1.Name = "PL1"
    Me.PL1.Size = New System.Drawing.Size(22, 22)
    Me.PL1.TabIndex = 5
    '
    'SSTab1
    '
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
    Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
    Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
    Me.SSTab1.Location = New System.Drawing.Point(12, 112)
    Me.SSTab1.Multiline = True
    Me.SSTab1.Name = "SSTab1"
    Me.SSTab1.SelectedIndex = 0
    Me.SSTab1.ShowToolTips = True
    Me.SSTab1.Size = New System.Drawing.Size(437, 353)
    Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
    Me.SSTab1.Tab = 0
    Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
    Me.SSTab1.TabIndex = 6
    Me.SSTab1.TabMaxWidth = 0.0!
    '
    'SSTab1_TabPage0
    '
    Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage0.Controls.Add(Me.Frame3)
    Me.SSTab1_TabPage0.Controls.Add(Me.chkEmissaoGeral)
    Me.SSTab1_TabPage0.Controls.Add(Me.cbFilial)
    Me.SSTab1_TabPage0.Controls.Add(Me.Frame1)
    Me.SSTab1_TabPage0.Controls.Add(Me.chkQbrLot)
    Me.SSTab1_TabPage0.Controls.Add(Me.chkQbrFil)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label1)
    Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
    Me.SSTab1_TabPage0.Size = New System.Drawing.Size(429, 325)
    Me.SSTab1_TabPage0.TabIndex = 0
    Me.SSTab1_TabPage0.Text = "Geral"
    '
    'Frame3
    '
    Me.Frame3.BackColor = System.Drawing.SystemColors.Control
    Me.Frame3.Controls.Add(Me.lstTpPes)
    Me.Frame3.Controls.Add(Me.cmdSelTodos)
    Me.Frame3.Controls.Add(Me.cmdDesmTodos)
    Me.Frame3.Controls.Add(Me.PL1)
    Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame3.Location = New System.Drawing.Point(12, 44)
    Me.Frame3.Name = "Frame3"
    Me.Frame3.Size = New System.Drawing.Size(409, 125)
    Me.Frame3.TabIndex = 19
    Me.Frame3.TabStop = False
    Me.Frame3.Text = "Seleção de Tipos de Pessoa"
    '
    'lstTpPes
    '
    Me.lstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstTpPes.Location = New System.Drawing.Point(12, 20)
    Me.lstTpPes.Name = "lstTpPes"
    Me.lstTpPes.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
    Me.lstTpPes.Size = New System.Drawing.Size(277, 95)
    Me.lstTpPes.Sorted = True
    Me.lstTpPes.TabIndex = 22
    '
    'cmdSelTodos
    '
    Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos.Location = New System.Drawing.Point(295, 68)
    Me.cmdSelTodos.Name = "cmdSelTodos"
    Me.cmdSelTodos.Size = New System.Drawing.Size(108, 22)
    Me.cmdSelTodos.TabIndex = 21
    Me.cmdSelTodos.Text = "&Seleciona Todos"
    Me.cmdSelTodos.UseVisualStyleBackColor = False
    '
    'cmdDesmTodos
    '
    Me.cmdDesmTodos.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos.Location = New System.Drawing.Point(295, 92)
    Me.cmdDesmTodos.Name = "cmdDesmTodos"
    Me.cmdDesmTodos.Size = New System.Drawing.Size(108, 22)
    Me.cmdDesmTodos.TabIndex = 20
    Me.cmdDesmTodos.Text = "&Desmarca Todos"
    Me.cmdDesmTodos.UseVisualStyleBackColor = False
    '
    'chkEmissaoGeral
    '
    Me.chkEmissaoGeral.BackColor = System.Drawing.SystemColors.Control
    Me.chkEmissaoGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkEmissaoGeral.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkEmissaoGeral.Location = New System.Drawing.Point(13, 276)
    Me.chkEmissaoGeral.Name = "chkEmissaoGeral"
    Me.chkEmissaoGeral.Size = New System.Drawing.Size(98, 17)
    Me.chkEmissaoGeral.TabIndex = 18
    Me.chkEmissaoGeral.Text = "Emissão Geral"
    Me.chkEmissaoGeral.UseVisualStyleBackColor = False
    '
    'cbFilial
    '
    Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbFilial.Location = New System.Drawing.Point(48, 12)
    Me.cbFilial.Name = "cbFilial"
    Me.cbFilial.Size = New System.Drawing.Size(105, 21)
    Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
    Me.cbFilial.TabIndex = 16
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.frQbrLT)
    Me.Frame1.Controls.Add(Me.opLot_000)
    Me.Frame1.Controls.Add(Me.opLot_001)
    Me.Frame1.Controls.Add(Me.txNomeLotacao)
    Me.Frame1.Controls.Add(Me.cmdPList)
    Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(12, 176)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.Size = New System.Drawing.Size(409, 93)
    Me.Frame1.TabIndex = 11
    Me.Frame1.TabStop = False
    Me.Frame1.Text = "Lotações"
    '
    'frQbrLT
    '
    Me.frQbrLT.BackColor = System.Drawing.SystemColors.Control
    Me.frQbrLT.Controls.Add(Me.opQbrLT_000)
    Me.frQbrLT.Controls.Add(Me.opQbrLT_001)
    Me.frQbrLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frQbrLT.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frQbrLT.Location = New System.Drawing.Point(272, 8)
    Me.frQbrLT.Name = "frQbrLT"
    Me.frQbrLT.Size = New System.Drawing.Size(128, 37)
    Me.frQbrLT.TabIndex = 490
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
    'opLot_000
    '
    Me.opLot_000.BackColor = System.Drawing.SystemColors.Control
    Me.opLot_000.Checked = True
    Me.opLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.opLot_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.opLot_000.Location = New System.Drawing.Point(16, 16)
    Me.opLot_000.Name = "opLot_000"
    Me.opLot_000.Size = New System.Drawing.Size(121, 16)
    Me.opLot_000.TabIndex = 15
    Me.opLot_000.TabStop = True
    Me.opLot_000.Text = "Lotações em Geral"
    Me.opLot_000.UseVisualStyleBackColor = False
    '
    'opLot_001
    '
    Me.opLot_001.BackColor = System.Drawing.SystemColors.Control
    Me.opLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.opLot_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.opLot_001.Location = New System.Drawing.Point(16, 36)
    Me.opLot_001.Name = "opLot_001"
    Me.opLot_001.Size = New System.Drawing.Size(81, 16)
    Me.opLot_001.TabIndex = 14
    Me.opLot_001.TabStop = True
    Me.opLot_001.Text = "Específica"
    Me.opLot_001.UseVisualStyleBackColor = False
    '
    'txNomeLotacao
    '
    Me.txNomeLotacao.Enabled = False
    Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txNomeLotacao.Location = New System.Drawing.Point(24, 56)
    Me.txNomeLotacao.Name = "txNomeLotacao"
    Me.txNomeLotacao.Size = New System.Drawing.Size(337, 20)
    Me.txNomeLotacao.TabIndex = 13
    '
    'cmdPList
    '
    Me.cmdPList.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPList.DisabledPicture = CType(resources.GetObject("cmdPList.DisabledPicture"), System.Drawing.Image)
    Me.cmdPList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPList.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPList.Location = New System.Drawing.Point(364, 55)
    Me.cmdPList.Name = "cmdPList"
    Me.cmdPList.Picture = CType(resources.GetObject("cmdPList.Picture"), System.Drawing.Image)
    Me.cmdPList.Size = New System.Drawing.Size(24, 22)
    Me.cmdPList.TabIndex = 12
    Me.cmdPList.Text = "..."
    Me.cmdPList.UseVisualStyleBackColor = False
    '
    'chkQbrLot
    '
    Me.chkQbrLot.BackColor = System.Drawing.SystemColors.Control
    Me.chkQbrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkQbrLot.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkQbrLot.Location = New System.Drawing.Point(117, 300)
    Me.chkQbrLot.Name = "chkQbrLot"
    Me.chkQbrLot.Size = New System.Drawing.Size(122, 17)
    Me.chkQbrLot.TabIndex = 10
    Me.chkQbrLot.Text = "Quebra por Lotação"
    Me.chkQbrLot.UseVisualStyleBackColor = False
    '
    'chkQbrFil
    '
    Me.chkQbrFil.BackColor = System.Drawing.SystemColors.Control
    Me.chkQbrFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.chkQbrFil.ForeColor = System.Drawing.SystemColors.ControlText
    Me.chkQbrFil.Location = New System.Drawing.Point(13, 300)
    Me.chkQbrFil.Name = "chkQbrFil"
    Me.chkQbrFil.Size = New System.Drawing.Size(114, 17)
    Me.chkQbrFil.TabIndex = 9
    Me.chkQbrFil.Text = "Quebra por Filial"
    Me.chkQbrFil.UseVisualStyleBackColor = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(13, 15)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(32, 13)
    Me.Label1.TabIndex = 17
    Me.Label1.Text = "Filiais"
    '
    'SSTab1_TabPage1
    '
    Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage1.Controls.Add(Me.LstCargo)
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdMarca_002)
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmarca_002)
    Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
    Me.SSTab1_TabPage1.Size = New System.Drawing.Size(429, 325)
    Me.SSTab1_TabPage1.TabIndex = 1
    Me.SSTab1_TabPage1.Text = "Cargos"
    '
    'LstCargo
    '
    Me.LstCargo.CheckOnClick = True
    Me.LstCargo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LstCargo.ItemDataValues = "LstCargo\r0"
    Me.LstCargo.Location = New System.Drawing.Point(12, 16)
    Me.LstCargo.Name = "LstCargo"
    Me.LstCargo.Size = New System.Drawing.Size(409, 274)
    Me.LstCargo.TabIndex = 6
    '
    'cmdMarca_002
    '
    Me.cmdMarca_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdMarca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdMarca_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdMarca_002.Location = New System.Drawing.Point(205, 300)
    Me.cmdMarca_002.Name = "cmdMarca_002"
    Me.cmdMarca_002.Size = New System.Drawing.Size(107, 22)
    Me.cmdMarca_002.TabIndex = 7
    Me.cmdMarca_002.Text = "Seleciona Todos"
    Me.cmdMarca_002.UseVisualStyleBackColor = False
    '
    'cmdDesmarca_002
    '
    Me.cmdDesmarca_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmarca_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmarca_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmarca_002.Location = New System.Drawing.Point(316, 300)
    Me.cmdDesmarca_002.Name = "cmdDesmarca_002"
    Me.cmdDesmarca_002.Size = New System.Drawing.Size(107, 22)
    Me.cmdDesmarca_002.TabIndex = 8
    Me.cmdDesmarca_002.Text = "Desmarca Todos"
    Me.cmdDesmarca_002.UseVisualStyleBackColor = False
    '
    'f76RelCargoSalarios
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
    Me.ClientSize = New System.Drawing.Size(447, 469)
    Me.Controls.Add(Me.SSTab1)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.Picture1)
    Me.HelpContextID = 30400000
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(128, 92)
    Me.Margin = New System.Windows.Forms.Padding(4)
    Me.MaxButton = False
    Me.MDIChild = True
    Me.MinButton = False
    Me.MinimizeBox = False
    Me.Name = "f76RelCargoSalarios"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Relação de Cargos e Salários"
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Picture1.ResumeLayout(False)
    Me.Picture1.PerformLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SSTab1.ResumeLayout(False)
    Me.SSTab1_TabPage0.ResumeLayout(False)
    Me.SSTab1_TabPage0.PerformLayout()
    Me.Frame3.ResumeLayout(False)
    Me.Frame1.ResumeLayout(False)
    Me.Frame1.PerformLayout()
    Me.frQbrLT.ResumeLayout(False)
    Me.SSTab1_TabPage1.ResumeLayout(False)
    Me.ResumeLayout(False)

  End Sub
  Public WithEvents Picture1 As VBLibrary.VB6PictureBox
  Public WithEvents Label12 As VBLibrary.VB6Label
  Public WithEvents lblTitulo As VBLibrary.VB6Label
  Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
  Public WithEvents CD1_old As VBLibrary.VB6CommonDialog
  Public WithEvents PL1 As CRPLst80.PL
  Public WithEvents SSTab1 As VBLibrary.VB6SSTab
  Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
  Public WithEvents Frame3 As VBLibrary.VB6Frame
  Public WithEvents lstTpPes As VBLibrary.VB6ListBox
  Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmTodos As VBLibrary.VB6CommandButton
  Public WithEvents chkEmissaoGeral As VBLibrary.VB6CheckBox
  Public WithEvents cbFilial As VBLibrary.VB6ComboBox
  Public WithEvents Frame1 As VBLibrary.VB6Frame
  Public WithEvents opLot_000 As VBLibrary.VB6OptionButton
  Public WithEvents opLot_001 As VBLibrary.VB6OptionButton
  Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
  Public WithEvents cmdPList As VBLibrary.VB6CommandButton
  Public WithEvents chkQbrLot As VBLibrary.VB6CheckBox
  Public WithEvents chkQbrFil As VBLibrary.VB6CheckBox
  Public WithEvents Label1 As VBLibrary.VB6Label
  Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
  Public WithEvents LstCargo As VBLibrary.VB6CheckedListBox
  Public WithEvents cmdMarca_002 As VBLibrary.VB6CommandButton
  Public cmdMarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
  Public WithEvents cmdDesmarca_002 As VBLibrary.VB6CommandButton
  Public cmdDesmarca As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
  Public WithEvents frQbrLT As VBLibrary.VB6Frame
  Public WithEvents opQbrLT_000 As VBLibrary.VB6OptionButton
  Public WithEvents opQbrLT_001 As VBLibrary.VB6OptionButton
  Public opQbrLT As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
  Public opLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
End Class
