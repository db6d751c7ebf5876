Option Explicit On
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76RelSalProgramado
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponents()

	End Sub

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub InitializeComponents()
		Me.ObjectIsInitializing = True
		InitializeComponent()
		opAltProc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opAltProc_002, opAltProc_001, opAltProc_000})
		opTpColab = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opTpColab_002, opTpColab_001, opTpColab_000})
		cmdPLst = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPLst_001})
		txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
		optOpcEmis = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpcEmis_000, optOpcEmis_001, optOpcEmis_002})
		optOpc = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {optOpc_000, optOpc_001, optOpc_003, optOpc_002})
		Me.ObjectIsInitializing = False
	End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing Then
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
	'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public opAltProc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opTpColab As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public cmdPLst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public optOpcEmis As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents opAltProc_002 As VBLibrary.VB6OptionButton
    Public WithEvents opAltProc_001 As VBLibrary.VB6OptionButton
    Public WithEvents opAltProc_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents opTpColab_002 As VBLibrary.VB6OptionButton
    Public WithEvents opTpColab_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpColab_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame7 As VBLibrary.VB6Frame
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents CRFILIAL1 As CRSelFilial80.CRFILIAL
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents Label96 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents chkNpag As VBLibrary.VB6CheckBox
    Public WithEvents optOpcEmis_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpcEmis_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpcEmis_002 As VBLibrary.VB6OptionButton
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents CmDialog_old As VBLibrary.VB6CommonDialog
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76RelSalProgramado))
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.opAltProc_002 = New VBLibrary.VB6OptionButton
        Me.opAltProc_001 = New VBLibrary.VB6OptionButton
        Me.opAltProc_000 = New VBLibrary.VB6OptionButton
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.opTpColab_002 = New VBLibrary.VB6OptionButton
        Me.opTpColab_001 = New VBLibrary.VB6OptionButton
        Me.opTpColab_000 = New VBLibrary.VB6OptionButton
        Me.Frame7 = New VBLibrary.VB6Frame
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton
        Me.txNomeLotacao = New VBLibrary.VB6TextBox
        Me.CRFILIAL1 = New CRSelFilial80.CRFILIAL
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Frame5 = New VBLibrary.VB6Frame
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.Label96 = New VBLibrary.VB6Label
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.chkNpag = New VBLibrary.VB6CheckBox
        Me.optOpcEmis_000 = New VBLibrary.VB6OptionButton
        Me.optOpcEmis_001 = New VBLibrary.VB6OptionButton
        Me.optOpcEmis_002 = New VBLibrary.VB6OptionButton
        Me.PL1 = New CRPLst80.PL
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optOpc_000 = New VBLibrary.VB6OptionButton
        Me.optOpc_001 = New VBLibrary.VB6OptionButton
        Me.optOpc_003 = New VBLibrary.VB6OptionButton
        Me.optOpc_002 = New VBLibrary.VB6OptionButton
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.CmDialog_old = New VBLibrary.VB6CommonDialog
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        CType(Me.CRFILIAL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.opAltProc_002)
        Me.Frame4.Controls.Add(Me.opAltProc_001)
        Me.Frame4.Controls.Add(Me.opAltProc_000)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(502, 180)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(162, 103)
        Me.Frame4.TabIndex = 28
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Alterações Programadas"
        '
        'opAltProc_002
        '
        Me.opAltProc_002.BackColor = System.Drawing.SystemColors.Control
        Me.opAltProc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAltProc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAltProc_002.Location = New System.Drawing.Point(8, 76)
        Me.opAltProc_002.Name = "opAltProc_002"
        Me.opAltProc_002.Size = New System.Drawing.Size(149, 19)
        Me.opAltProc_002.TabIndex = 31
        Me.opAltProc_002.TabStop = True
        Me.opAltProc_002.Text = "Pendentes e Executadas"
        Me.opAltProc_002.UseVisualStyleBackColor = False
        '
        'opAltProc_001
        '
        Me.opAltProc_001.BackColor = System.Drawing.SystemColors.Control
        Me.opAltProc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAltProc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAltProc_001.Location = New System.Drawing.Point(8, 52)
        Me.opAltProc_001.Name = "opAltProc_001"
        Me.opAltProc_001.Size = New System.Drawing.Size(93, 17)
        Me.opAltProc_001.TabIndex = 30
        Me.opAltProc_001.TabStop = True
        Me.opAltProc_001.Text = "Executadas"
        Me.opAltProc_001.UseVisualStyleBackColor = False
        '
        'opAltProc_000
        '
        Me.opAltProc_000.BackColor = System.Drawing.SystemColors.Control
        Me.opAltProc_000.Checked = True
        Me.opAltProc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opAltProc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opAltProc_000.Location = New System.Drawing.Point(8, 28)
        Me.opAltProc_000.Name = "opAltProc_000"
        Me.opAltProc_000.Size = New System.Drawing.Size(85, 17)
        Me.opAltProc_000.TabIndex = 29
        Me.opAltProc_000.TabStop = True
        Me.opAltProc_000.Text = "Pendentes"
        Me.opAltProc_000.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opTpColab_002)
        Me.Frame3.Controls.Add(Me.opTpColab_001)
        Me.Frame3.Controls.Add(Me.opTpColab_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(337, 180)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(150, 103)
        Me.Frame3.TabIndex = 22
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Colaboradores"
        '
        'opTpColab_002
        '
        Me.opTpColab_002.BackColor = System.Drawing.SystemColors.Control
        Me.opTpColab_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpColab_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpColab_002.Location = New System.Drawing.Point(10, 76)
        Me.opTpColab_002.Name = "opTpColab_002"
        Me.opTpColab_002.Size = New System.Drawing.Size(132, 17)
        Me.opTpColab_002.TabIndex = 25
        Me.opTpColab_002.TabStop = True
        Me.opTpColab_002.Text = "Ativos e Desligados"
        Me.opTpColab_002.UseVisualStyleBackColor = False
        '
        'opTpColab_001
        '
        Me.opTpColab_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpColab_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpColab_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpColab_001.Location = New System.Drawing.Point(10, 52)
        Me.opTpColab_001.Name = "opTpColab_001"
        Me.opTpColab_001.Size = New System.Drawing.Size(136, 17)
        Me.opTpColab_001.TabIndex = 24
        Me.opTpColab_001.TabStop = True
        Me.opTpColab_001.Text = "Somente Desligados"
        Me.opTpColab_001.UseVisualStyleBackColor = False
        '
        'opTpColab_000
        '
        Me.opTpColab_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpColab_000.Checked = True
        Me.opTpColab_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpColab_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpColab_000.Location = New System.Drawing.Point(10, 28)
        Me.opTpColab_000.Name = "opTpColab_000"
        Me.opTpColab_000.Size = New System.Drawing.Size(120, 17)
        Me.opTpColab_000.TabIndex = 23
        Me.opTpColab_000.TabStop = True
        Me.opTpColab_000.Text = "Somente Ativos"
        Me.opTpColab_000.UseVisualStyleBackColor = False
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cmdPLst_001)
        Me.Frame7.Controls.Add(Me.txNomeLotacao)
        Me.Frame7.Controls.Add(Me.CRFILIAL1)
        Me.Frame7.Controls.Add(Me.Label1)
        Me.Frame7.Controls.Add(Me.Label3)
        Me.Frame7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(4, 92)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Size = New System.Drawing.Size(437, 81)
        Me.Frame7.TabIndex = 14
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Opções Específicas"
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.DisabledPicture = CType(resources.GetObject("cmdPLst_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(401, 51)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 17
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(60, 52)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(335, 20)
        Me.txNomeLotacao.TabIndex = 16
        '
        'CRFILIAL1
        '
        Me.CRFILIAL1.BackColor = System.Drawing.SystemColors.Control
        Me.CRFILIAL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRFILIAL1.Location = New System.Drawing.Point(60, 20)
        Me.CRFILIAL1.MinimumSize = New System.Drawing.Size(150, 23)
        Me.CRFILIAL1.Name = "CRFILIAL1"
        Me.CRFILIAL1.Size = New System.Drawing.Size(365, 24)
        Me.CRFILIAL1.TabIndex = 15
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(11, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Lotação"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(30, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Filial"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.txeCompet_000)
        Me.Frame5.Controls.Add(Me.txeCompet_001)
        Me.Frame5.Controls.Add(Me.Label7)
        Me.Frame5.Controls.Add(Me.Label8)
        Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(447, 92)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Size = New System.Drawing.Size(217, 81)
        Me.Frame5.TabIndex = 11
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Período do Relatório"
        '
        'txeCompet_000
        '
        Me.txeCompet_000.AllowPromptAsInput = False
        Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_000.HidePromptOnLeave = True
        Me.txeCompet_000.Location = New System.Drawing.Point(116, 20)
        Me.txeCompet_000.Name = "txeCompet_000"
        Me.txeCompet_000.ResetOnPrompt = False
        Me.txeCompet_000.ResetOnSpace = False
        Me.txeCompet_000.Size = New System.Drawing.Size(77, 20)
        Me.txeCompet_000.TabIndex = 26
        Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_001
        '
        Me.txeCompet_001.AllowPromptAsInput = False
        Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_001.HidePromptOnLeave = True
        Me.txeCompet_001.Location = New System.Drawing.Point(116, 52)
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(77, 20)
        Me.txeCompet_001.TabIndex = 27
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Competência Inicial"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Competência Final"
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label96)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(704, 49)
        Me.Picture1.TabIndex = 7
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(8, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
        Me.lblTitulo.TabIndex = 9
        Me.lblTitulo.Text = "Impressão"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label96.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label96.Location = New System.Drawing.Point(28, 24)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(289, 13)
        Me.Label96.TabIndex = 8
        Me.Label96.Text = "Emissão das alterações de cargo e/ou salário programadas."
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.chkNpag)
        Me.Frame2.Controls.Add(Me.optOpcEmis_000)
        Me.Frame2.Controls.Add(Me.optOpcEmis_001)
        Me.Frame2.Controls.Add(Me.optOpcEmis_002)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(169, 180)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(150, 103)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Opções de Quebra"
        '
        'chkNpag
        '
        Me.chkNpag.BackColor = System.Drawing.SystemColors.Control
        Me.chkNpag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNpag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkNpag.Location = New System.Drawing.Point(5, 79)
        Me.chkNpag.Name = "chkNpag"
        Me.chkNpag.Size = New System.Drawing.Size(106, 17)
        Me.chkNpag.TabIndex = 32
        Me.chkNpag.Text = "Quebra Página"
        Me.chkNpag.UseVisualStyleBackColor = False
        '
        'optOpcEmis_000
        '
        Me.optOpcEmis_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpcEmis_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpcEmis_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpcEmis_000.Location = New System.Drawing.Point(5, 20)
        Me.optOpcEmis_000.Name = "optOpcEmis_000"
        Me.optOpcEmis_000.Size = New System.Drawing.Size(85, 17)
        Me.optOpcEmis_000.TabIndex = 2
        Me.optOpcEmis_000.TabStop = True
        Me.optOpcEmis_000.Text = "Empresa"
        Me.optOpcEmis_000.UseVisualStyleBackColor = False
        '
        'optOpcEmis_001
        '
        Me.optOpcEmis_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpcEmis_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpcEmis_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpcEmis_001.Location = New System.Drawing.Point(5, 40)
        Me.optOpcEmis_001.Name = "optOpcEmis_001"
        Me.optOpcEmis_001.Size = New System.Drawing.Size(73, 17)
        Me.optOpcEmis_001.TabIndex = 3
        Me.optOpcEmis_001.TabStop = True
        Me.optOpcEmis_001.Text = "Filial"
        Me.optOpcEmis_001.UseVisualStyleBackColor = False
        '
        'optOpcEmis_002
        '
        Me.optOpcEmis_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpcEmis_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpcEmis_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpcEmis_002.Location = New System.Drawing.Point(5, 60)
        Me.optOpcEmis_002.Name = "optOpcEmis_002"
        Me.optOpcEmis_002.Size = New System.Drawing.Size(89, 17)
        Me.optOpcEmis_002.TabIndex = 4
        Me.optOpcEmis_002.TabStop = True
        Me.optOpcEmis_002.Text = "Lotação"
        Me.optOpcEmis_002.UseVisualStyleBackColor = False
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(68, 279)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 29
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optOpc_000)
        Me.Frame1.Controls.Add(Me.optOpc_001)
        Me.Frame1.Controls.Add(Me.optOpc_003)
        Me.Frame1.Controls.Add(Me.optOpc_002)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 180)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(150, 103)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Relatório"
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(9, 20)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(68, 17)
        Me.optOpc_000.TabIndex = 21
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Geral"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(9, 40)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(124, 17)
        Me.optOpc_001.TabIndex = 20
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Empresa Corrente"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(9, 80)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(128, 17)
        Me.optOpc_003.TabIndex = 1
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Lotação Específica"
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(9, 60)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(116, 17)
        Me.optOpc_002.TabIndex = 0
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Filial Específica"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(704, 39)
        Me.CRTBAR1.TabIndex = 10
        '
        'CmDialog_old
        '
        Me.CmDialog_old.ColorDialog = Nothing
        Me.CmDialog_old.FontDialog = Nothing
        Me.CmDialog_old.FontSize = 8.0!
        Me.CmDialog_old.Name = "CmDialog"
        Me.CmDialog_old.Name6 = "CmDialog"
        Me.CmDialog_old.OpenFileDialog = Nothing
        Me.CmDialog_old.ParentForm = Me
        Me.CmDialog_old.PrintDialog = Nothing
        Me.CmDialog_old.SaveFileDialog = Nothing
        '
        'f76RelSalProgramado
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(704, 295)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(113, 96)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76RelSalProgramado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Alterações de Cargo/Salário Programadas"
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        CType(Me.CRFILIAL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
