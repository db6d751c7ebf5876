<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77HeadcountNv
    Inherits VBLibrary.VB6Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
        Me.ObjectIsInitializing = True
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        opSelPeriodo = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSelPeriodo_001, opSelPeriodo_000})
        txeCompet = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)(New VBLibrary.VB6MaskEdBox() {txeCompet_000, txeCompet_001})
        opSintetico = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opSintetico_001, opSintetico_000})
        opEstrLot = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opEstrLot_000, opEstrLot_002, opEstrLot_001})
        opQbrLT = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)(New VBLibrary.VB6OptionButton() {opQbrLT_000, opQbrLT_001})
        Me.ObjectIsInitializing = False
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public opQbrLT As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opSelPeriodo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public txeCompet As VBLibrary.VB6ControlArray(Of VBLibrary.VB6MaskEdBox)
    Public opSintetico As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77HeadcountNv))
        Me.cmdGrafico = New VBLibrary.VB6CommandButton()
        Me.Frame4 = New VBLibrary.VB6Frame()
        Me.lblPmFinal = New VBLibrary.VB6Label()
        Me.mskCompetFinal = New VBLibrary.VB6MaskEdBox()
        Me.opSelPeriodo_001 = New VBLibrary.VB6OptionButton()
        Me.opSelPeriodo_000 = New VBLibrary.VB6OptionButton()
        Me.mskCompet = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet_000 = New VBLibrary.VB6MaskEdBox()
        Me.txeCompet_001 = New VBLibrary.VB6MaskEdBox()
        Me.Label18 = New VBLibrary.VB6Label()
        Me.Label17 = New VBLibrary.VB6Label()
        Me.lblPMInicial = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.chkGeral = New VBLibrary.VB6CheckBox()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.opSintetico_001 = New VBLibrary.VB6OptionButton()
        Me.opSintetico_000 = New VBLibrary.VB6OptionButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.frQbrLT = New VBLibrary.VB6Frame()
        Me.opQbrLT_000 = New VBLibrary.VB6OptionButton()
        Me.opQbrLT_001 = New VBLibrary.VB6OptionButton()
        Me.opEstrLot_000 = New VBLibrary.VB6OptionButton()
        Me.opEstrLot_002 = New VBLibrary.VB6OptionButton()
        Me.cmdPLst = New VBLibrary.VB6CommandButton()
        Me.txSubDvLot = New VBLibrary.VB6TextBox()
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton()
        Me.chkSubDivisao = New VBLibrary.VB6CheckBox()
        Me.chkAgrupLotac = New VBLibrary.VB6CheckBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.cmdDesTodos = New VBLibrary.VB6CommandButton()
        Me.cmdSelTodos = New VBLibrary.VB6CommandButton()
        Me.LstTpPess = New VBLibrary.VB6CheckedListBox()
        Me.PL1 = New CRPLst80.PL()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.frGeraArquivo = New VBLibrary.VB6Frame()
        Me.chkGerArquivo = New VBLibrary.VB6CheckBox()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.frQbrLT.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frGeraArquivo.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdGrafico
        '
        Me.cmdGrafico.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGrafico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGrafico.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGrafico.Location = New System.Drawing.Point(232, 473)
        Me.cmdGrafico.Name = "cmdGrafico"
        Me.cmdGrafico.Size = New System.Drawing.Size(150, 22)
        Me.cmdGrafico.TabIndex = 29
        Me.cmdGrafico.Text = "&Gráficos e Históricos"
        Me.cmdGrafico.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.lblPmFinal)
        Me.Frame4.Controls.Add(Me.mskCompetFinal)
        Me.Frame4.Controls.Add(Me.opSelPeriodo_001)
        Me.Frame4.Controls.Add(Me.opSelPeriodo_000)
        Me.Frame4.Controls.Add(Me.mskCompet)
        Me.Frame4.Controls.Add(Me.txeCompet_000)
        Me.Frame4.Controls.Add(Me.txeCompet_001)
        Me.Frame4.Controls.Add(Me.Label18)
        Me.Frame4.Controls.Add(Me.Label17)
        Me.Frame4.Controls.Add(Me.lblPMInicial)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 82)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(373, 101)
        Me.Frame4.TabIndex = 20
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Relatório"
        '
        'lblPmFinal
        '
        Me.lblPmFinal.AutoSize = True
        Me.lblPmFinal.BackColor = System.Drawing.SystemColors.Control
        Me.lblPmFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPmFinal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPmFinal.Location = New System.Drawing.Point(208, 39)
        Me.lblPmFinal.Name = "lblPmFinal"
        Me.lblPmFinal.Size = New System.Drawing.Size(29, 13)
        Me.lblPmFinal.TabIndex = 30
        Me.lblPmFinal.Text = "Final"
        '
        'mskCompetFinal
        '
        Me.mskCompetFinal.AllowPromptAsInput = False
        Me.mskCompetFinal.AutoTab = True
        Me.mskCompetFinal.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompetFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompetFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompetFinal.HidePromptOnLeave = True
        Me.mskCompetFinal.Location = New System.Drawing.Point(240, 36)
        Me.mskCompetFinal.Name = "mskCompetFinal"
        Me.mskCompetFinal.ResetOnPrompt = False
        Me.mskCompetFinal.ResetOnSpace = False
        Me.mskCompetFinal.Size = New System.Drawing.Size(75, 20)
        Me.mskCompetFinal.TabIndex = 29
        Me.mskCompetFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'opSelPeriodo_001
        '
        Me.opSelPeriodo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSelPeriodo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelPeriodo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelPeriodo_001.Location = New System.Drawing.Point(16, 56)
        Me.opSelPeriodo_001.Name = "opSelPeriodo_001"
        Me.opSelPeriodo_001.Size = New System.Drawing.Size(161, 17)
        Me.opSelPeriodo_001.TabIndex = 22
        Me.opSelPeriodo_001.TabStop = True
        Me.opSelPeriodo_001.Text = "Posição Acumulada"
        Me.opSelPeriodo_001.UseVisualStyleBackColor = False
        '
        'opSelPeriodo_000
        '
        Me.opSelPeriodo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSelPeriodo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSelPeriodo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSelPeriodo_000.Location = New System.Drawing.Point(16, 18)
        Me.opSelPeriodo_000.Name = "opSelPeriodo_000"
        Me.opSelPeriodo_000.Size = New System.Drawing.Size(125, 17)
        Me.opSelPeriodo_000.TabIndex = 21
        Me.opSelPeriodo_000.TabStop = True
        Me.opSelPeriodo_000.Text = "Posição Mensal"
        Me.opSelPeriodo_000.UseVisualStyleBackColor = False
        '
        'mskCompet
        '
        Me.mskCompet.AllowPromptAsInput = False
        Me.mskCompet.AutoTab = True
        Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskCompet.HidePromptOnLeave = True
        Me.mskCompet.Location = New System.Drawing.Point(116, 36)
        Me.mskCompet.Name = "mskCompet"
        Me.mskCompet.ResetOnPrompt = False
        Me.mskCompet.ResetOnSpace = False
        Me.mskCompet.Size = New System.Drawing.Size(75, 20)
        Me.mskCompet.TabIndex = 23
        Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_000
        '
        Me.txeCompet_000.AllowPromptAsInput = False
        Me.txeCompet_000.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_000.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_000.HidePromptOnLeave = True
        Me.txeCompet_000.Location = New System.Drawing.Point(116, 74)
        Me.txeCompet_000.Name = "txeCompet_000"
        Me.txeCompet_000.ResetOnPrompt = False
        Me.txeCompet_000.ResetOnSpace = False
        Me.txeCompet_000.Size = New System.Drawing.Size(75, 20)
        Me.txeCompet_000.TabIndex = 25
        Me.txeCompet_000.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'txeCompet_001
        '
        Me.txeCompet_001.AllowPromptAsInput = False
        Me.txeCompet_001.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeCompet_001.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeCompet_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeCompet_001.HidePromptOnLeave = True
        Me.txeCompet_001.Location = New System.Drawing.Point(240, 74)
        Me.txeCompet_001.Name = "txeCompet_001"
        Me.txeCompet_001.ResetOnPrompt = False
        Me.txeCompet_001.ResetOnSpace = False
        Me.txeCompet_001.Size = New System.Drawing.Size(75, 20)
        Me.txeCompet_001.TabIndex = 26
        Me.txeCompet_001.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(208, 77)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(29, 13)
        Me.Label18.TabIndex = 28
        Me.Label18.Text = "Final"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(79, 77)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Inicial"
        '
        'lblPMInicial
        '
        Me.lblPMInicial.BackColor = System.Drawing.SystemColors.Control
        Me.lblPMInicial.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblPMInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPMInicial.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPMInicial.Location = New System.Drawing.Point(42, 38)
        Me.lblPMInicial.Name = "lblPMInicial"
        Me.lblPMInicial.Size = New System.Drawing.Size(73, 13)
        Me.lblPMInicial.TabIndex = 24
        Me.lblPMInicial.Text = "Competência"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkGeral)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(164, 428)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(218, 33)
        Me.Frame3.TabIndex = 18
        Me.Frame3.TabStop = False
        '
        'chkGeral
        '
        Me.chkGeral.BackColor = System.Drawing.SystemColors.Control
        Me.chkGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGeral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGeral.Location = New System.Drawing.Point(4, 12)
        Me.chkGeral.Name = "chkGeral"
        Me.chkGeral.Size = New System.Drawing.Size(208, 16)
        Me.chkGeral.TabIndex = 19
        Me.chkGeral.Text = "Processa todas as empresas da base"
        Me.chkGeral.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opSintetico_001)
        Me.Frame2.Controls.Add(Me.opSintetico_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 428)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(149, 33)
        Me.Frame2.TabIndex = 15
        Me.Frame2.TabStop = False
        '
        'opSintetico_001
        '
        Me.opSintetico_001.BackColor = System.Drawing.SystemColors.Control
        Me.opSintetico_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSintetico_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSintetico_001.Location = New System.Drawing.Point(5, 10)
        Me.opSintetico_001.Name = "opSintetico_001"
        Me.opSintetico_001.Size = New System.Drawing.Size(70, 17)
        Me.opSintetico_001.TabIndex = 17
        Me.opSintetico_001.TabStop = True
        Me.opSintetico_001.Text = "Analítico"
        Me.opSintetico_001.UseVisualStyleBackColor = False
        '
        'opSintetico_000
        '
        Me.opSintetico_000.BackColor = System.Drawing.SystemColors.Control
        Me.opSintetico_000.Checked = True
        Me.opSintetico_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opSintetico_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opSintetico_000.Location = New System.Drawing.Point(77, 10)
        Me.opSintetico_000.Name = "opSintetico_000"
        Me.opSintetico_000.Size = New System.Drawing.Size(69, 17)
        Me.opSintetico_000.TabIndex = 16
        Me.opSintetico_000.TabStop = True
        Me.opSintetico_000.Text = "Sintético"
        Me.opSintetico_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.frQbrLT)
        Me.Frame1.Controls.Add(Me.opEstrLot_000)
        Me.Frame1.Controls.Add(Me.opEstrLot_002)
        Me.Frame1.Controls.Add(Me.cmdPLst)
        Me.Frame1.Controls.Add(Me.txSubDvLot)
        Me.Frame1.Controls.Add(Me.opEstrLot_001)
        Me.Frame1.Controls.Add(Me.chkSubDivisao)
        Me.Frame1.Controls.Add(Me.chkAgrupLotac)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 304)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(373, 121)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções de Emissão"
        '
        'frQbrLT
        '
        Me.frQbrLT.BackColor = System.Drawing.SystemColors.Control
        Me.frQbrLT.Controls.Add(Me.opQbrLT_000)
        Me.frQbrLT.Controls.Add(Me.opQbrLT_001)
        Me.frQbrLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frQbrLT.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frQbrLT.Location = New System.Drawing.Point(237, 11)
        Me.frQbrLT.Name = "frQbrLT"
        Me.frQbrLT.Size = New System.Drawing.Size(128, 37)
        Me.frQbrLT.TabIndex = 492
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
        'opEstrLot_000
        '
        Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_000.Location = New System.Drawing.Point(13, 20)
        Me.opEstrLot_000.Name = "opEstrLot_000"
        Me.opEstrLot_000.Size = New System.Drawing.Size(101, 21)
        Me.opEstrLot_000.TabIndex = 14
        Me.opEstrLot_000.TabStop = True
        Me.opEstrLot_000.Text = "Empresa"
        Me.opEstrLot_000.UseVisualStyleBackColor = False
        '
        'opEstrLot_002
        '
        Me.opEstrLot_002.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_002.Location = New System.Drawing.Point(13, 60)
        Me.opEstrLot_002.Name = "opEstrLot_002"
        Me.opEstrLot_002.Size = New System.Drawing.Size(76, 16)
        Me.opEstrLot_002.TabIndex = 13
        Me.opEstrLot_002.TabStop = True
        Me.opEstrLot_002.Text = "Lotação"
        Me.opEstrLot_002.UseVisualStyleBackColor = False
        '
        'cmdPLst
        '
        Me.cmdPLst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst.Location = New System.Drawing.Point(338, 77)
        Me.cmdPLst.Name = "cmdPLst"
        Me.cmdPLst.Picture = CType(resources.GetObject("cmdPLst.Picture"), System.Drawing.Image)
        Me.cmdPLst.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst.TabIndex = 12
        Me.cmdPLst.Text = "..."
        Me.cmdPLst.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(118, 78)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(217, 20)
        Me.txSubDvLot.TabIndex = 11
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(13, 41)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(48, 15)
        Me.opEstrLot_001.TabIndex = 10
        Me.opEstrLot_001.TabStop = True
        Me.opEstrLot_001.Text = "Filial"
        Me.opEstrLot_001.UseVisualStyleBackColor = False
        '
        'chkSubDivisao
        '
        Me.chkSubDivisao.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubDivisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubDivisao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubDivisao.Location = New System.Drawing.Point(32, 80)
        Me.chkSubDivisao.Name = "chkSubDivisao"
        Me.chkSubDivisao.Size = New System.Drawing.Size(81, 17)
        Me.chkSubDivisao.TabIndex = 9
        Me.chkSubDivisao.Text = "Sub-divisão"
        Me.chkSubDivisao.UseVisualStyleBackColor = False
        '
        'chkAgrupLotac
        '
        Me.chkAgrupLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkAgrupLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgrupLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgrupLotac.Location = New System.Drawing.Point(32, 100)
        Me.chkAgrupLotac.Name = "chkAgrupLotac"
        Me.chkAgrupLotac.Size = New System.Drawing.Size(309, 17)
        Me.chkAgrupLotac.TabIndex = 8
        Me.chkAgrupLotac.Text = "Agrupa lotações de mesmo código de filiais diferentes."
        Me.chkAgrupLotac.UseVisualStyleBackColor = False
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
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(390, 45)
        Me.Picture1.TabIndex = 4
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
        Me.lblTitulo.TabIndex = 5
        Me.lblTitulo.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(24, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(214, 13)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Emissão do resumo HeadCount x TurnOver."
        '
        'cmdDesTodos
        '
        Me.cmdDesTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDesTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDesTodos.Location = New System.Drawing.Point(280, 275)
        Me.cmdDesTodos.Name = "cmdDesTodos"
        Me.cmdDesTodos.Size = New System.Drawing.Size(102, 22)
        Me.cmdDesTodos.TabIndex = 3
        Me.cmdDesTodos.Text = "&Desmarca Todos"
        Me.cmdDesTodos.UseVisualStyleBackColor = False
        '
        'cmdSelTodos
        '
        Me.cmdSelTodos.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSelTodos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSelTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSelTodos.Location = New System.Drawing.Point(280, 249)
        Me.cmdSelTodos.Name = "cmdSelTodos"
        Me.cmdSelTodos.Size = New System.Drawing.Size(102, 22)
        Me.cmdSelTodos.TabIndex = 2
        Me.cmdSelTodos.Text = "&Seleciona Todos"
        Me.cmdSelTodos.UseVisualStyleBackColor = False
        '
        'LstTpPess
        '
        Me.LstTpPess.CheckOnClick = True
        Me.LstTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstTpPess.Location = New System.Drawing.Point(11, 202)
        Me.LstTpPess.Name = "LstTpPess"
        Me.LstTpPess.Size = New System.Drawing.Size(261, 94)
        Me.LstTpPess.TabIndex = 1
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(328, 208)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 30
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(390, 39)
        Me.CRTBAR1.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 187)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tipos de Pessoas"
        '
        'frGeraArquivo
        '
        Me.frGeraArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.frGeraArquivo.Controls.Add(Me.chkGerArquivo)
        Me.frGeraArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frGeraArquivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frGeraArquivo.Location = New System.Drawing.Point(8, 462)
        Me.frGeraArquivo.Name = "frGeraArquivo"
        Me.frGeraArquivo.Size = New System.Drawing.Size(149, 33)
        Me.frGeraArquivo.TabIndex = 31
        Me.frGeraArquivo.TabStop = False
        '
        'chkGerArquivo
        '
        Me.chkGerArquivo.BackColor = System.Drawing.SystemColors.Control
        Me.chkGerArquivo.Enabled = False
        Me.chkGerArquivo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGerArquivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkGerArquivo.Location = New System.Drawing.Point(5, 11)
        Me.chkGerArquivo.Name = "chkGerArquivo"
        Me.chkGerArquivo.Size = New System.Drawing.Size(140, 17)
        Me.chkGerArquivo.TabIndex = 19
        Me.chkGerArquivo.Text = "Exporta  para Arquivo"
        Me.chkGerArquivo.UseVisualStyleBackColor = False
        '
        'f77HeadcountNv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(390, 503)
        Me.Controls.Add(Me.frGeraArquivo)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.cmdGrafico)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdDesTodos)
        Me.Controls.Add(Me.cmdSelTodos)
        Me.Controls.Add(Me.LstTpPess)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label2)
        Me.HelpContextID = 30400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77HeadcountNv"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "HeadCount x TurnOver"
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.frQbrLT.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frGeraArquivo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdGrafico As VBLibrary.VB6CommandButton
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents opSelPeriodo_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSelPeriodo_000 As VBLibrary.VB6OptionButton
    Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet_000 As VBLibrary.VB6MaskEdBox
    Public WithEvents txeCompet_001 As VBLibrary.VB6MaskEdBox
    Public WithEvents Label18 As VBLibrary.VB6Label
    Public WithEvents Label17 As VBLibrary.VB6Label
    Public WithEvents lblPMInicial As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents chkGeral As VBLibrary.VB6CheckBox
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents opSintetico_001 As VBLibrary.VB6OptionButton
    Public WithEvents opSintetico_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
    Public WithEvents opEstrLot_002 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst As VBLibrary.VB6CommandButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents chkSubDivisao As VBLibrary.VB6CheckBox
    Public WithEvents chkAgrupLotac As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents cmdDesTodos As VBLibrary.VB6CommandButton
    Public WithEvents cmdSelTodos As VBLibrary.VB6CommandButton
    Public WithEvents LstTpPess As VBLibrary.VB6CheckedListBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents frQbrLT As VBLibrary.VB6Frame
    Public WithEvents opQbrLT_000 As VBLibrary.VB6OptionButton
    Public WithEvents opQbrLT_001 As VBLibrary.VB6OptionButton
    Public WithEvents lblPmFinal As VBLibrary.VB6Label
    Public WithEvents mskCompetFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents frGeraArquivo As VBLibrary.VB6Frame
    Public WithEvents chkGerArquivo As VBLibrary.VB6CheckBox
#End Region
End Class
