<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77EnquadramentoSalarial

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()
    InitializeComponents()
  End Sub

  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub InitializeComponents()
    Me.ObjectIsInitializing = True
    InitializeComponent()
    Me.ObjectIsInitializing = False
  End Sub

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

  Public cmdSelTodos As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public cmdDesmTodos As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	'OBSERVAÇÃO: O procedimento a seguir é exigido pelo Windows Form Designer
	'Pode ser modificado usando o Windows Form Designer.
	'Não o modifique usando o editor de códigos.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77EnquadramentoSalarial))
    Me.frSindicato = New VBLibrary.VB6Frame
    Me.cmdPList = New VBLibrary.VB6CommandButton
    Me.txCodSind = New VBLibrary.VB6TextBox
    Me.Label2 = New VBLibrary.VB6Label
    Me.lblSindicato = New VBLibrary.VB6Label
    Me.Label1 = New VBLibrary.VB6Label
    Me.cbGrupos = New VBLibrary.VB6ComboBox
    Me.Picture1 = New VBLibrary.VB6PictureBox
    Me.Label5 = New VBLibrary.VB6Label
    Me.Label6 = New VBLibrary.VB6Label
    Me.CRTBAR1 = New CRToolBar80.CRTBAR
    Me.PL1 = New CRPLst80.PL
    Me.pnlParam4 = New VBLibrary.VB6Label
    Me.SSTab1 = New VBLibrary.VB6SSTab
    Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
    Me.cmdDesmTodos_000 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_000 = New VBLibrary.VB6CommandButton
    Me.lstEmpresa = New VBLibrary.VB6CheckedListBox
    Me.Label77 = New VBLibrary.VB6Label
    Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
    Me.cmdDesmTodos_001 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_001 = New VBLibrary.VB6CommandButton
    Me.lstFilial = New VBLibrary.VB6CheckedListBox
    Me.Label15_000 = New VBLibrary.VB6Label
    Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
    Me.cmdDesmTodos_002 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_002 = New VBLibrary.VB6CommandButton
    Me.lstLotac = New VBLibrary.VB6CheckedListBox
    Me.LblLotacao = New VBLibrary.VB6Label
    Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
    Me.cmdDesmTodos_003 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_003 = New VBLibrary.VB6CommandButton
    Me.lstCargo = New VBLibrary.VB6CheckedListBox
    Me.LblCargos = New VBLibrary.VB6Label
    Me.SSTab1_TabPage4 = New System.Windows.Forms.TabPage
    Me.cmdDesmTodos_004 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_004 = New VBLibrary.VB6CommandButton
    Me.lstGPS = New VBLibrary.VB6CheckedListBox
    Me.VB6Label1 = New VBLibrary.VB6Label
    Me.SSTab1_TabPage5 = New System.Windows.Forms.TabPage
    Me.cmdDesmTodos_005 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_005 = New VBLibrary.VB6CommandButton
    Me.lstTpPess = New VBLibrary.VB6CheckedListBox
    Me.Label9 = New VBLibrary.VB6Label
    Me.SSTab1_TabPage6 = New System.Windows.Forms.TabPage
    Me.cmdEnquadrarTabela = New VBLibrary.VB6CommandButton
    Me.grGrade = New VBLibrary.VB6MSFlexGrid
    Me.lblTipoStep = New VBLibrary.VB6Label
    Me.VB6Label3 = New VBLibrary.VB6Label
    Me.cmdDesmTodos_006 = New VBLibrary.VB6CommandButton
    Me.cmdSelTodos_006 = New VBLibrary.VB6CommandButton
    Me.VB6Label2 = New VBLibrary.VB6Label
    Me.picOk = New VBLibrary.VB6PictureBox
    Me.frSindicato.SuspendLayout()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Picture1.SuspendLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SSTab1.SuspendLayout()
    Me.SSTab1_TabPage0.SuspendLayout()
    Me.SSTab1_TabPage1.SuspendLayout()
    Me.SSTab1_TabPage2.SuspendLayout()
    Me.SSTab1_TabPage3.SuspendLayout()
    Me.SSTab1_TabPage4.SuspendLayout()
    Me.SSTab1_TabPage5.SuspendLayout()
    Me.SSTab1_TabPage6.SuspendLayout()
    CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'frSindicato
    '
    Me.frSindicato.BackColor = System.Drawing.SystemColors.Control
    Me.frSindicato.Controls.Add(Me.cmdPList)
    Me.frSindicato.Controls.Add(Me.txCodSind)
    Me.frSindicato.Controls.Add(Me.Label2)
    Me.frSindicato.Controls.Add(Me.lblSindicato)
    Me.frSindicato.Controls.Add(Me.Label1)
    Me.frSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.frSindicato.ForeColor = System.Drawing.SystemColors.ControlText
    Me.frSindicato.Location = New System.Drawing.Point(8, 116)
    Me.frSindicato.Name = "frSindicato"
    Me.frSindicato.Size = New System.Drawing.Size(609, 45)
    Me.frSindicato.TabIndex = 7
    Me.frSindicato.TabStop = False
    Me.frSindicato.Text = "Sindicato"
    '
    'cmdPList
    '
    Me.cmdPList.BackColor = System.Drawing.SystemColors.Control
    Me.cmdPList.DisabledPicture = CType(resources.GetObject("cmdPList.DisabledPicture"), System.Drawing.Image)
    Me.cmdPList.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdPList.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdPList.Location = New System.Drawing.Point(100, 15)
    Me.cmdPList.Name = "cmdPList"
    Me.cmdPList.Picture = CType(resources.GetObject("cmdPList.Picture"), System.Drawing.Image)
    Me.cmdPList.Size = New System.Drawing.Size(24, 22)
    Me.cmdPList.TabIndex = 9
    Me.cmdPList.Text = "..."
    Me.cmdPList.UseVisualStyleBackColor = False
    '
    'txCodSind
    '
    Me.txCodSind.Enabled = False
    Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.txCodSind.Location = New System.Drawing.Point(52, 16)
    Me.txCodSind.Name = "txCodSind"
    Me.txCodSind.Size = New System.Drawing.Size(45, 20)
    Me.txCodSind.TabIndex = 8
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Blue
    Me.Label2.Location = New System.Drawing.Point(401, 12)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(202, 29)
    Me.Label2.TabIndex = 12
    Me.Label2.Text = "(Só informado quando as tabelas salariais são vinculadas a sindicatos.)"
    '
    'lblSindicato
    '
    Me.lblSindicato.BackColor = System.Drawing.SystemColors.Control
    Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblSindicato.ForeColor = System.Drawing.Color.Blue
    Me.lblSindicato.Location = New System.Drawing.Point(128, 20)
    Me.lblSindicato.Name = "lblSindicato"
    Me.lblSindicato.Size = New System.Drawing.Size(265, 13)
    Me.lblSindicato.TabIndex = 11
    Me.lblSindicato.Text = "Sindicato"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(8, 19)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(40, 13)
    Me.Label1.TabIndex = 10
    Me.Label1.Text = "Código"
    '
    'cbGrupos
    '
    Me.cbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.cbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cbGrupos.Location = New System.Drawing.Point(8, 92)
    Me.cbGrupos.Name = "cbGrupos"
    Me.cbGrupos.Size = New System.Drawing.Size(398, 21)
    Me.cbGrupos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
    Me.cbGrupos.TabIndex = 3
    '
    'Picture1
    '
    Me.Picture1.AutoRedraw = True
    Me.Picture1.AutoSize = True
    Me.Picture1.BackColor = System.Drawing.SystemColors.Window
    Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
    Me.Picture1.Controls.Add(Me.Label5)
    Me.Picture1.Controls.Add(Me.Label6)
    Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
    Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Picture1.Location = New System.Drawing.Point(0, 0)
    Me.Picture1.Name = "Picture1"
    Me.Picture1.Size = New System.Drawing.Size(627, 49)
    Me.Picture1.TabIndex = 0
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(12, 4)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(293, 13)
    Me.Label5.TabIndex = 1
    Me.Label5.Text = "Enquadramento de salário com as tabelas salariais"
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(24, 24)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(442, 13)
    Me.Label6.TabIndex = 2
    Me.Label6.Text = "Permite enquadrar o salário dos colaboradores selecionados conforme o grupo de ati" & _
        "vidades"
    '
    'CRTBAR1
    '
    Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
    Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
    Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
    Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
    Me.CRTBAR1.Name = "CRTBAR1"
    Me.CRTBAR1.Size = New System.Drawing.Size(627, 39)
    Me.CRTBAR1.TabIndex = 4
    '
    'PL1
    '
    Me.PL1.BackColor = System.Drawing.SystemColors.Control
    Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.PL1.InvisibleAtRuntime = True
    Me.PL1.KeyPreview = True
    Me.PL1.Location = New System.Drawing.Point(411, 91)
    Me.PL1.Name = "PL1"
    Me.PL1.Size = New System.Drawing.Size(22, 22)
    Me.PL1.TabIndex = 8
    '
    'pnlParam4
    '
    Me.pnlParam4.BackColor = System.Drawing.SystemColors.Control
    Me.pnlParam4.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
    Me.pnlParam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.pnlParam4.ForeColor = System.Drawing.Color.Blue
    Me.pnlParam4.Location = New System.Drawing.Point(416, 92)
    Me.pnlParam4.Name = "pnlParam4"
    Me.pnlParam4.Size = New System.Drawing.Size(201, 20)
    Me.pnlParam4.TabIndex = 6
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
    Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
    Me.SSTab1.Location = New System.Drawing.Point(8, 167)
    Me.SSTab1.Multiline = True
    Me.SSTab1.Name = "SSTab1"
    Me.SSTab1.SelectedIndex = 0
    Me.SSTab1.ShowToolTips = True
    Me.SSTab1.Size = New System.Drawing.Size(613, 353)
    Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
    Me.SSTab1.Tab = 0
    Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
    Me.SSTab1.TabIndex = 9
    Me.SSTab1.TabMaxWidth = 0
    '
    'SSTab1_TabPage0
    '
    Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdDesmTodos_000)
    Me.SSTab1_TabPage0.Controls.Add(Me.cmdSelTodos_000)
    Me.SSTab1_TabPage0.Controls.Add(Me.lstEmpresa)
    Me.SSTab1_TabPage0.Controls.Add(Me.Label77)
    Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
    Me.SSTab1_TabPage0.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage0.TabIndex = 0
    Me.SSTab1_TabPage0.Text = "Empresa"
    '
    'cmdDesmTodos_000
    '
    Me.cmdDesmTodos_000.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_000.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_000.Name = "cmdDesmTodos_000"
    Me.cmdDesmTodos_000.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_000.TabIndex = 20
    Me.cmdDesmTodos_000.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_000.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_000
    '
    Me.cmdSelTodos_000.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_000.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_000.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_000.Name = "cmdSelTodos_000"
    Me.cmdSelTodos_000.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_000.TabIndex = 19
    Me.cmdSelTodos_000.Text = "&Seleciona Todos"
    Me.cmdSelTodos_000.UseVisualStyleBackColor = False
    '
    'lstEmpresa
    '
    Me.lstEmpresa.CheckOnClick = True
    Me.lstEmpresa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstEmpresa.Location = New System.Drawing.Point(16, 28)
    Me.lstEmpresa.Name = "lstEmpresa"
    Me.lstEmpresa.Size = New System.Drawing.Size(579, 244)
    Me.lstEmpresa.TabIndex = 8
    '
    'Label77
    '
    Me.Label77.BackColor = System.Drawing.SystemColors.Control
    Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label77.ForeColor = System.Drawing.Color.Blue
    Me.Label77.Location = New System.Drawing.Point(13, 11)
    Me.Label77.Name = "Label77"
    Me.Label77.Size = New System.Drawing.Size(185, 17)
    Me.Label77.TabIndex = 6
    Me.Label77.Text = "Código - Descrição"
    '
    'SSTab1_TabPage1
    '
    Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdDesmTodos_001)
    Me.SSTab1_TabPage1.Controls.Add(Me.cmdSelTodos_001)
    Me.SSTab1_TabPage1.Controls.Add(Me.lstFilial)
    Me.SSTab1_TabPage1.Controls.Add(Me.Label15_000)
    Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
    Me.SSTab1_TabPage1.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage1.TabIndex = 1
    Me.SSTab1_TabPage1.Text = "Filial"
    '
    'cmdDesmTodos_001
    '
    Me.cmdDesmTodos_001.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_001.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_001.Name = "cmdDesmTodos_001"
    Me.cmdDesmTodos_001.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_001.TabIndex = 22
    Me.cmdDesmTodos_001.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_001.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_001
    '
    Me.cmdSelTodos_001.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_001.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_001.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_001.Name = "cmdSelTodos_001"
    Me.cmdSelTodos_001.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_001.TabIndex = 21
    Me.cmdSelTodos_001.Text = "&Seleciona Todos"
    Me.cmdSelTodos_001.UseVisualStyleBackColor = False
    '
    'lstFilial
    '
    Me.lstFilial.CheckOnClick = True
    Me.lstFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstFilial.Location = New System.Drawing.Point(16, 28)
    Me.lstFilial.Name = "lstFilial"
    Me.lstFilial.Size = New System.Drawing.Size(579, 244)
    Me.lstFilial.TabIndex = 9
    '
    'Label15_000
    '
    Me.Label15_000.BackColor = System.Drawing.SystemColors.Control
    Me.Label15_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label15_000.ForeColor = System.Drawing.Color.Blue
    Me.Label15_000.Location = New System.Drawing.Point(13, 11)
    Me.Label15_000.Name = "Label15_000"
    Me.Label15_000.Size = New System.Drawing.Size(185, 17)
    Me.Label15_000.TabIndex = 10
    Me.Label15_000.Text = "Empresa - Código - Descrição"
    '
    'SSTab1_TabPage2
    '
    Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage2.Controls.Add(Me.cmdDesmTodos_002)
    Me.SSTab1_TabPage2.Controls.Add(Me.cmdSelTodos_002)
    Me.SSTab1_TabPage2.Controls.Add(Me.lstLotac)
    Me.SSTab1_TabPage2.Controls.Add(Me.LblLotacao)
    Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
    Me.SSTab1_TabPage2.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage2.TabIndex = 2
    Me.SSTab1_TabPage2.Text = "Lotação"
    '
    'cmdDesmTodos_002
    '
    Me.cmdDesmTodos_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_002.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_002.Name = "cmdDesmTodos_002"
    Me.cmdDesmTodos_002.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_002.TabIndex = 22
    Me.cmdDesmTodos_002.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_002.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_002
    '
    Me.cmdSelTodos_002.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_002.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_002.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_002.Name = "cmdSelTodos_002"
    Me.cmdSelTodos_002.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_002.TabIndex = 21
    Me.cmdSelTodos_002.Text = "&Seleciona Todos"
    Me.cmdSelTodos_002.UseVisualStyleBackColor = False
    '
    'lstLotac
    '
    Me.lstLotac.CheckOnClick = True
    Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstLotac.Location = New System.Drawing.Point(16, 28)
    Me.lstLotac.Name = "lstLotac"
    Me.lstLotac.Size = New System.Drawing.Size(579, 244)
    Me.lstLotac.TabIndex = 11
    '
    'LblLotacao
    '
    Me.LblLotacao.AutoSize = True
    Me.LblLotacao.BackColor = System.Drawing.SystemColors.Control
    Me.LblLotacao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.LblLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblLotacao.ForeColor = System.Drawing.Color.Blue
    Me.LblLotacao.Location = New System.Drawing.Point(13, 11)
    Me.LblLotacao.Name = "LblLotacao"
    Me.LblLotacao.Size = New System.Drawing.Size(147, 13)
    Me.LblLotacao.TabIndex = 19
    Me.LblLotacao.Text = "Empresa - Código - Descrição"
    '
    'SSTab1_TabPage3
    '
    Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage3.Controls.Add(Me.cmdDesmTodos_003)
    Me.SSTab1_TabPage3.Controls.Add(Me.cmdSelTodos_003)
    Me.SSTab1_TabPage3.Controls.Add(Me.lstCargo)
    Me.SSTab1_TabPage3.Controls.Add(Me.LblCargos)
    Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
    Me.SSTab1_TabPage3.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage3.TabIndex = 3
    Me.SSTab1_TabPage3.Text = "Cargo"
    '
    'cmdDesmTodos_003
    '
    Me.cmdDesmTodos_003.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_003.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_003.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_003.Name = "cmdDesmTodos_003"
    Me.cmdDesmTodos_003.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_003.TabIndex = 22
    Me.cmdDesmTodos_003.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_003.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_003
    '
    Me.cmdSelTodos_003.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_003.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_003.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_003.Name = "cmdSelTodos_003"
    Me.cmdSelTodos_003.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_003.TabIndex = 21
    Me.cmdSelTodos_003.Text = "&Seleciona Todos"
    Me.cmdSelTodos_003.UseVisualStyleBackColor = False
    '
    'lstCargo
    '
    Me.lstCargo.CheckOnClick = True
    Me.lstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstCargo.Location = New System.Drawing.Point(16, 28)
    Me.lstCargo.Name = "lstCargo"
    Me.lstCargo.Size = New System.Drawing.Size(579, 244)
    Me.lstCargo.TabIndex = 12
    '
    'LblCargos
    '
    Me.LblCargos.AutoSize = True
    Me.LblCargos.BackColor = System.Drawing.SystemColors.Control
    Me.LblCargos.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.LblCargos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.LblCargos.ForeColor = System.Drawing.Color.Blue
    Me.LblCargos.Location = New System.Drawing.Point(13, 11)
    Me.LblCargos.Name = "LblCargos"
    Me.LblCargos.Size = New System.Drawing.Size(147, 13)
    Me.LblCargos.TabIndex = 20
    Me.LblCargos.Text = "Empresa - Código - Descrição"
    '
    'SSTab1_TabPage4
    '
    Me.SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage4.Controls.Add(Me.cmdDesmTodos_004)
    Me.SSTab1_TabPage4.Controls.Add(Me.cmdSelTodos_004)
    Me.SSTab1_TabPage4.Controls.Add(Me.lstGPS)
    Me.SSTab1_TabPage4.Controls.Add(Me.VB6Label1)
    Me.SSTab1_TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage4.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage4.Name = "SSTab1_TabPage4"
    Me.SSTab1_TabPage4.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage4.TabIndex = 4
    Me.SSTab1_TabPage4.Text = "GPS"
    '
    'cmdDesmTodos_004
    '
    Me.cmdDesmTodos_004.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_004.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_004.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_004.Name = "cmdDesmTodos_004"
    Me.cmdDesmTodos_004.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_004.TabIndex = 23
    Me.cmdDesmTodos_004.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_004.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_004
    '
    Me.cmdSelTodos_004.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_004.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_004.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_004.Name = "cmdSelTodos_004"
    Me.cmdSelTodos_004.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_004.TabIndex = 22
    Me.cmdSelTodos_004.Text = "&Seleciona Todos"
    Me.cmdSelTodos_004.UseVisualStyleBackColor = False
    '
    'lstGPS
    '
    Me.lstGPS.CheckOnClick = True
    Me.lstGPS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstGPS.Location = New System.Drawing.Point(16, 28)
    Me.lstGPS.Name = "lstGPS"
    Me.lstGPS.Size = New System.Drawing.Size(579, 244)
    Me.lstGPS.TabIndex = 13
    '
    'VB6Label1
    '
    Me.VB6Label1.AutoSize = True
    Me.VB6Label1.BackColor = System.Drawing.SystemColors.Control
    Me.VB6Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
    Me.VB6Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.VB6Label1.ForeColor = System.Drawing.Color.Blue
    Me.VB6Label1.Location = New System.Drawing.Point(13, 11)
    Me.VB6Label1.Name = "VB6Label1"
    Me.VB6Label1.Size = New System.Drawing.Size(147, 13)
    Me.VB6Label1.TabIndex = 21
    Me.VB6Label1.Text = "Empresa - Código - Descrição"
    '
    'SSTab1_TabPage5
    '
    Me.SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage5.Controls.Add(Me.cmdDesmTodos_005)
    Me.SSTab1_TabPage5.Controls.Add(Me.cmdSelTodos_005)
    Me.SSTab1_TabPage5.Controls.Add(Me.lstTpPess)
    Me.SSTab1_TabPage5.Controls.Add(Me.Label9)
    Me.SSTab1_TabPage5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage5.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage5.Name = "SSTab1_TabPage5"
    Me.SSTab1_TabPage5.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage5.TabIndex = 5
    Me.SSTab1_TabPage5.Text = "Tipo Pessoa"
    '
    'cmdDesmTodos_005
    '
    Me.cmdDesmTodos_005.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_005.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_005.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_005.Name = "cmdDesmTodos_005"
    Me.cmdDesmTodos_005.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_005.TabIndex = 22
    Me.cmdDesmTodos_005.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_005.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_005
    '
    Me.cmdSelTodos_005.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_005.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_005.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_005.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_005.Name = "cmdSelTodos_005"
    Me.cmdSelTodos_005.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_005.TabIndex = 21
    Me.cmdSelTodos_005.Text = "&Seleciona Todos"
    Me.cmdSelTodos_005.UseVisualStyleBackColor = False
    '
    'lstTpPess
    '
    Me.lstTpPess.CheckOnClick = True
    Me.lstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lstTpPess.Location = New System.Drawing.Point(16, 28)
    Me.lstTpPess.Name = "lstTpPess"
    Me.lstTpPess.Size = New System.Drawing.Size(579, 244)
    Me.lstTpPess.TabIndex = 14
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.ForeColor = System.Drawing.Color.Blue
    Me.Label9.Location = New System.Drawing.Point(13, 10)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(185, 16)
    Me.Label9.TabIndex = 5
    Me.Label9.Text = "Código - Descrição"
    '
    'SSTab1_TabPage6
    '
    Me.SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
    Me.SSTab1_TabPage6.Controls.Add(Me.cmdEnquadrarTabela)
    Me.SSTab1_TabPage6.Controls.Add(Me.grGrade)
    Me.SSTab1_TabPage6.Controls.Add(Me.lblTipoStep)
    Me.SSTab1_TabPage6.Controls.Add(Me.VB6Label3)
    Me.SSTab1_TabPage6.Controls.Add(Me.cmdDesmTodos_006)
    Me.SSTab1_TabPage6.Controls.Add(Me.cmdSelTodos_006)
    Me.SSTab1_TabPage6.Controls.Add(Me.VB6Label2)
    Me.SSTab1_TabPage6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.SSTab1_TabPage6.Location = New System.Drawing.Point(4, 24)
    Me.SSTab1_TabPage6.Name = "SSTab1_TabPage6"
    Me.SSTab1_TabPage6.Size = New System.Drawing.Size(605, 325)
    Me.SSTab1_TabPage6.TabIndex = 5
    Me.SSTab1_TabPage6.Text = "Colaboradores"
    '
    'cmdEnquadrarTabela
    '
    Me.cmdEnquadrarTabela.BackColor = System.Drawing.SystemColors.Control
    Me.cmdEnquadrarTabela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdEnquadrarTabela.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdEnquadrarTabela.Location = New System.Drawing.Point(386, 301)
    Me.cmdEnquadrarTabela.Name = "cmdEnquadrarTabela"
    Me.cmdEnquadrarTabela.Size = New System.Drawing.Size(210, 21)
    Me.cmdEnquadrarTabela.TabIndex = 25
    Me.cmdEnquadrarTabela.Text = "&Enquadrar Níveis"
    Me.cmdEnquadrarTabela.UseVisualStyleBackColor = False
    '
    'grGrade
    '
    Me.grGrade.AllowBigSelection = False
    Me.grGrade.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
    Me.grGrade.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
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
    Me.grGrade.GridLineWidth = CType(0, Short)
    Me.grGrade.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
    Me.grGrade.Location = New System.Drawing.Point(16, 28)
    Me.grGrade.Name = "grGrade"
    Me.grGrade.Redraw = False
    Me.grGrade.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollVertical
    Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
    Me.grGrade.Size = New System.Drawing.Size(579, 244)
    Me.grGrade.TabIndex = 5
    '
    'lblTipoStep
    '
    Me.lblTipoStep.BackColor = System.Drawing.SystemColors.Control
    Me.lblTipoStep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTipoStep.ForeColor = System.Drawing.Color.Blue
    Me.lblTipoStep.Location = New System.Drawing.Point(14, 275)
    Me.lblTipoStep.Name = "lblTipoStep"
    Me.lblTipoStep.Size = New System.Drawing.Size(148, 15)
    Me.lblTipoStep.TabIndex = 24
    Me.lblTipoStep.Text = "Tipo de Step: Variável"
    '
    'VB6Label3
    '
    Me.VB6Label3.BackColor = System.Drawing.SystemColors.Control
    Me.VB6Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.VB6Label3.ForeColor = System.Drawing.Color.Blue
    Me.VB6Label3.Location = New System.Drawing.Point(14, 290)
    Me.VB6Label3.Name = "VB6Label3"
    Me.VB6Label3.Size = New System.Drawing.Size(321, 15)
    Me.VB6Label3.TabIndex = 23
    Me.VB6Label3.Text = "Somente exibe colaboradores ativos e sem níveis vinculados."
    '
    'cmdDesmTodos_006
    '
    Me.cmdDesmTodos_006.BackColor = System.Drawing.SystemColors.Control
    Me.cmdDesmTodos_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdDesmTodos_006.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdDesmTodos_006.Location = New System.Drawing.Point(495, 278)
    Me.cmdDesmTodos_006.Name = "cmdDesmTodos_006"
    Me.cmdDesmTodos_006.Size = New System.Drawing.Size(101, 21)
    Me.cmdDesmTodos_006.TabIndex = 22
    Me.cmdDesmTodos_006.Text = "&Desmarca Todos"
    Me.cmdDesmTodos_006.UseVisualStyleBackColor = False
    '
    'cmdSelTodos_006
    '
    Me.cmdSelTodos_006.BackColor = System.Drawing.SystemColors.Control
    Me.cmdSelTodos_006.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmdSelTodos_006.ForeColor = System.Drawing.SystemColors.ControlText
    Me.cmdSelTodos_006.Location = New System.Drawing.Point(387, 278)
    Me.cmdSelTodos_006.Name = "cmdSelTodos_006"
    Me.cmdSelTodos_006.Size = New System.Drawing.Size(101, 21)
    Me.cmdSelTodos_006.TabIndex = 21
    Me.cmdSelTodos_006.Text = "&Seleciona Todos"
    Me.cmdSelTodos_006.UseVisualStyleBackColor = False
    '
    'VB6Label2
    '
    Me.VB6Label2.BackColor = System.Drawing.SystemColors.Control
    Me.VB6Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.VB6Label2.ForeColor = System.Drawing.Color.Blue
    Me.VB6Label2.Location = New System.Drawing.Point(13, 10)
    Me.VB6Label2.Name = "VB6Label2"
    Me.VB6Label2.Size = New System.Drawing.Size(303, 16)
    Me.VB6Label2.TabIndex = 7
    Me.VB6Label2.Text = "Empresa - Filial - Tipo Pessoa - Matrícula - Nome"
    '
    'picOk
    '
    Me.picOk.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
    Me.picOk.BackColor = System.Drawing.SystemColors.Window
    Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
    Me.picOk.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
    Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
    Me.picOk.Location = New System.Drawing.Point(592, 161)
    Me.picOk.Name = "picOk"
    Me.picOk.Size = New System.Drawing.Size(32, 17)
    Me.picOk.TabIndex = 34
    Me.picOk.Visible = False
    '
    'f77EnquadramentoSalarial
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.AutoSize = True
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.ClientSize = New System.Drawing.Size(627, 527)
    Me.Controls.Add(Me.picOk)
    Me.Controls.Add(Me.SSTab1)
    Me.Controls.Add(Me.CRTBAR1)
    Me.Controls.Add(Me.Picture1)
    Me.Controls.Add(Me.frSindicato)
    Me.Controls.Add(Me.cbGrupos)
    Me.Controls.Add(Me.PL1)
    Me.Controls.Add(Me.pnlParam4)
    Me.HelpContextID = 30201000
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.Location = New System.Drawing.Point(-4, 0)
    Me.MDIChild = True
    Me.Name = "f77EnquadramentoSalarial"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
    Me.Text = "Salários"
    Me.frSindicato.ResumeLayout(False)
    Me.frSindicato.PerformLayout()
    CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Picture1.ResumeLayout(False)
    Me.Picture1.PerformLayout()
    CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.SSTab1.ResumeLayout(False)
    Me.SSTab1_TabPage0.ResumeLayout(False)
    Me.SSTab1_TabPage1.ResumeLayout(False)
    Me.SSTab1_TabPage2.ResumeLayout(False)
    Me.SSTab1_TabPage2.PerformLayout()
    Me.SSTab1_TabPage3.ResumeLayout(False)
    Me.SSTab1_TabPage3.PerformLayout()
    Me.SSTab1_TabPage4.ResumeLayout(False)
    Me.SSTab1_TabPage4.PerformLayout()
    Me.SSTab1_TabPage5.ResumeLayout(False)
    Me.SSTab1_TabPage6.ResumeLayout(False)
    CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
	Public WithEvents frSindicato As VBLibrary.VB6Frame
  Public WithEvents cmdPList As VBLibrary.VB6CommandButton
  Public WithEvents txCodSind As VBLibrary.VB6TextBox
  Public WithEvents Label2 As VBLibrary.VB6Label
  Public WithEvents lblSindicato As VBLibrary.VB6Label
  Public WithEvents Label1 As VBLibrary.VB6Label
  Public WithEvents cbGrupos As VBLibrary.VB6ComboBox
  Public WithEvents Picture1 As VBLibrary.VB6PictureBox
  Public WithEvents Label6 As VBLibrary.VB6Label
  Public WithEvents Label5 As VBLibrary.VB6Label
  Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
  Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents pnlParam4 As VBLibrary.VB6Label
  Public WithEvents SSTab1 As VBLibrary.VB6SSTab
	Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents lstEmpresa As VBLibrary.VB6CheckedListBox
	Public WithEvents Label77 As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents lstFilial As VBLibrary.VB6CheckedListBox
	Public WithEvents Label15_000 As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents lstLotac As VBLibrary.VB6CheckedListBox
	Public WithEvents LblLotacao As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents lstCargo As VBLibrary.VB6CheckedListBox
	Public WithEvents LblCargos As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents lstGPS As VBLibrary.VB6CheckedListBox
	Public WithEvents VB6Label1 As VBLibrary.VB6Label
	Public WithEvents SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1_TabPage6 As System.Windows.Forms.TabPage
	Public WithEvents lstTpPess As VBLibrary.VB6CheckedListBox
	Public WithEvents Label9 As VBLibrary.VB6Label
  Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
  Public WithEvents cmdDesmTodos_000 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_000 As VBLibrary.VB6CommandButton
	Public WithEvents VB6Label2 As VBLibrary.VB6Label
  Public WithEvents cmdDesmTodos_001 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_001 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmTodos_002 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_002 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmTodos_003 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_003 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmTodos_004 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_004 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmTodos_005 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_005 As VBLibrary.VB6CommandButton
  Public WithEvents cmdDesmTodos_006 As VBLibrary.VB6CommandButton
  Public WithEvents cmdSelTodos_006 As VBLibrary.VB6CommandButton
  Public WithEvents picOk As VBLibrary.VB6PictureBox
  Public WithEvents VB6Label3 As VBLibrary.VB6Label
  Public WithEvents lblTipoStep As VBLibrary.VB6Label
  Public WithEvents cmdEnquadrarTabela As VBLibrary.VB6CommandButton
End Class
