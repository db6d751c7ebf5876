<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class f76ResumoCargoSalario
    Inherits VBLibrary.VB6Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        Try
            If Disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(Disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer
    Public opTpRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents chkEmissaoGeral As VBLibrary.VB6CheckBox
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents opTpRel_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpRel_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents txPercEstag As VBLibrary.VB6TextBox
    Public WithEvents txPercTemp As VBLibrary.VB6TextBox
    Public WithEvents txPercEfetivos As VBLibrary.VB6TextBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents LstTpPessEstag As VBLibrary.VB6CheckedListBox
    Public WithEvents LstTpPessTemp As VBLibrary.VB6CheckedListBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents opEstrLot_002 As VBLibrary.VB6OptionButton
    Public WithEvents cmdPLst As VBLibrary.VB6CommandButton
    Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
    Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
    Public WithEvents chkSubDivisao As VBLibrary.VB6CheckBox
    Public WithEvents chkAgrupLotac As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents LstTpPessEfet As VBLibrary.VB6CheckedListBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ResumoCargoSalario))
        Me.Frame4 = New VBLibrary.VB6Frame
        Me.chkEmissaoGeral = New VBLibrary.VB6CheckBox
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.opTpRel_001 = New VBLibrary.VB6OptionButton
        Me.opTpRel_000 = New VBLibrary.VB6OptionButton
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.txPercEstag = New VBLibrary.VB6TextBox
        Me.txPercTemp = New VBLibrary.VB6TextBox
        Me.txPercEfetivos = New VBLibrary.VB6TextBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.LstTpPessEstag = New VBLibrary.VB6CheckedListBox
        Me.LstTpPessTemp = New VBLibrary.VB6CheckedListBox
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.opEstrLot_002 = New VBLibrary.VB6OptionButton
        Me.cmdPLst = New VBLibrary.VB6CommandButton
        Me.txSubDvLot = New VBLibrary.VB6TextBox
        Me.opEstrLot_001 = New VBLibrary.VB6OptionButton
        Me.chkSubDivisao = New VBLibrary.VB6CheckBox
        Me.chkAgrupLotac = New VBLibrary.VB6CheckBox
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.lblTitulo = New VBLibrary.VB6Label
        Me.Label12 = New VBLibrary.VB6Label
        Me.LstTpPessEfet = New VBLibrary.VB6CheckedListBox
        Me.PL1 = New CRPLst80.PL
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.chkEmissaoGeral)
        Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(8, 420)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Size = New System.Drawing.Size(133, 37)
        Me.Frame4.TabIndex = 27
        Me.Frame4.TabStop = False
        '
        'chkEmissaoGeral
        '
        Me.chkEmissaoGeral.BackColor = System.Drawing.SystemColors.Control
        Me.chkEmissaoGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEmissaoGeral.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkEmissaoGeral.Location = New System.Drawing.Point(16, 14)
        Me.chkEmissaoGeral.Name = "chkEmissaoGeral"
        Me.chkEmissaoGeral.Size = New System.Drawing.Size(101, 16)
        Me.chkEmissaoGeral.TabIndex = 28
        Me.chkEmissaoGeral.Text = "Emissão Geral"
        Me.chkEmissaoGeral.UseVisualStyleBackColor = False
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.opTpRel_001)
        Me.Frame3.Controls.Add(Me.opTpRel_000)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(152, 420)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(239, 37)
        Me.Frame3.TabIndex = 23
        Me.Frame3.TabStop = False
        '
        'opTpRel_001
        '
        Me.opTpRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_001.Location = New System.Drawing.Point(140, 12)
        Me.opTpRel_001.Name = "opTpRel_001"
        Me.opTpRel_001.Size = New System.Drawing.Size(74, 17)
        Me.opTpRel_001.TabIndex = 25
        Me.opTpRel_001.TabStop = True
        Me.opTpRel_001.Text = "Sintético"
        Me.opTpRel_001.UseVisualStyleBackColor = False
        '
        'opTpRel_000
        '
        Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opTpRel_000.Checked = True
        Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opTpRel_000.Location = New System.Drawing.Point(28, 12)
        Me.opTpRel_000.Name = "opTpRel_000"
        Me.opTpRel_000.Size = New System.Drawing.Size(74, 16)
        Me.opTpRel_000.TabIndex = 24
        Me.opTpRel_000.TabStop = True
        Me.opTpRel_000.Text = "Analítico"
        Me.opTpRel_000.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txPercEstag)
        Me.Frame2.Controls.Add(Me.txPercTemp)
        Me.Frame2.Controls.Add(Me.txPercEfetivos)
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(199, 201)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(192, 112)
        Me.Frame2.TabIndex = 16
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Percentual Encargos"
        '
        'txPercEstag
        '
        Me.txPercEstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPercEstag.Location = New System.Drawing.Point(76, 76)
        Me.txPercEstag.MaxLength = 12
        Me.txPercEstag.Multiline = True
        Me.txPercEstag.Name = "txPercEstag"
        Me.txPercEstag.Size = New System.Drawing.Size(97, 19)
        Me.txPercEstag.TabIndex = 21
        Me.txPercEstag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txPercTemp
        '
        Me.txPercTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPercTemp.Location = New System.Drawing.Point(76, 52)
        Me.txPercTemp.MaxLength = 12
        Me.txPercTemp.Multiline = True
        Me.txPercTemp.Name = "txPercTemp"
        Me.txPercTemp.Size = New System.Drawing.Size(97, 19)
        Me.txPercTemp.TabIndex = 19
        Me.txPercTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txPercEfetivos
        '
        Me.txPercEfetivos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPercEfetivos.Location = New System.Drawing.Point(76, 28)
        Me.txPercEfetivos.MaxLength = 12
        Me.txPercEfetivos.Multiline = True
        Me.txPercEfetivos.Name = "txPercEfetivos"
        Me.txPercEfetivos.Size = New System.Drawing.Size(97, 19)
        Me.txPercEfetivos.TabIndex = 17
        Me.txPercEfetivos.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(15, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Estagiários"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(8, 55)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Temporários"
        '
        'Label8
        '
        Me.Label8.Appearance = VBLibrary.VB6AppearanceConstants.vb6FlatAppearance
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Window
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label8.Location = New System.Drawing.Point(28, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(45, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Efetivos"
        '
        'LstTpPessEstag
        '
        Me.LstTpPessEstag.CheckOnClick = True
        Me.LstTpPessEstag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstTpPessEstag.Location = New System.Drawing.Point(8, 217)
        Me.LstTpPessEstag.Name = "LstTpPessEstag"
        Me.LstTpPessEstag.Size = New System.Drawing.Size(181, 94)
        Me.LstTpPessEstag.TabIndex = 14
        '
        'LstTpPessTemp
        '
        Me.LstTpPessTemp.CheckOnClick = True
        Me.LstTpPessTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstTpPessTemp.Location = New System.Drawing.Point(198, 101)
        Me.LstTpPessTemp.Name = "LstTpPessTemp"
        Me.LstTpPessTemp.Size = New System.Drawing.Size(193, 94)
        Me.LstTpPessTemp.TabIndex = 12
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.opEstrLot_002)
        Me.Frame1.Controls.Add(Me.cmdPLst)
        Me.Frame1.Controls.Add(Me.txSubDvLot)
        Me.Frame1.Controls.Add(Me.opEstrLot_001)
        Me.Frame1.Controls.Add(Me.chkSubDivisao)
        Me.Frame1.Controls.Add(Me.chkAgrupLotac)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 320)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(383, 97)
        Me.Frame1.TabIndex = 5
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções de Emissão"
        '
        'opEstrLot_002
        '
        Me.opEstrLot_002.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_002.Location = New System.Drawing.Point(13, 39)
        Me.opEstrLot_002.Name = "opEstrLot_002"
        Me.opEstrLot_002.Size = New System.Drawing.Size(90, 16)
        Me.opEstrLot_002.TabIndex = 11
        Me.opEstrLot_002.TabStop = True
        Me.opEstrLot_002.Text = "Lotação"
        Me.opEstrLot_002.UseVisualStyleBackColor = False
        '
        'cmdPLst
        '
        Me.cmdPLst.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst.Location = New System.Drawing.Point(342, 53)
        Me.cmdPLst.Name = "cmdPLst"
        Me.cmdPLst.Picture = CType(resources.GetObject("cmdPLst.Picture"), System.Drawing.Image)
        Me.cmdPLst.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst.TabIndex = 10
        Me.cmdPLst.Text = "..."
        Me.cmdPLst.UseVisualStyleBackColor = False
        '
        'txSubDvLot
        '
        Me.txSubDvLot.Enabled = False
        Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txSubDvLot.Location = New System.Drawing.Point(118, 54)
        Me.txSubDvLot.Name = "txSubDvLot"
        Me.txSubDvLot.Size = New System.Drawing.Size(221, 20)
        Me.txSubDvLot.TabIndex = 9
        '
        'opEstrLot_001
        '
        Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
        Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opEstrLot_001.Location = New System.Drawing.Point(12, 20)
        Me.opEstrLot_001.Name = "opEstrLot_001"
        Me.opEstrLot_001.Size = New System.Drawing.Size(52, 16)
        Me.opEstrLot_001.TabIndex = 8
        Me.opEstrLot_001.TabStop = True
        Me.opEstrLot_001.Text = "Filial"
        Me.opEstrLot_001.UseVisualStyleBackColor = False
        '
        'chkSubDivisao
        '
        Me.chkSubDivisao.BackColor = System.Drawing.SystemColors.Control
        Me.chkSubDivisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSubDivisao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSubDivisao.Location = New System.Drawing.Point(28, 56)
        Me.chkSubDivisao.Name = "chkSubDivisao"
        Me.chkSubDivisao.Size = New System.Drawing.Size(88, 16)
        Me.chkSubDivisao.TabIndex = 7
        Me.chkSubDivisao.Text = "Sub-divisão"
        Me.chkSubDivisao.UseVisualStyleBackColor = False
        '
        'chkAgrupLotac
        '
        Me.chkAgrupLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkAgrupLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAgrupLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAgrupLotac.Location = New System.Drawing.Point(28, 76)
        Me.chkAgrupLotac.Name = "chkAgrupLotac"
        Me.chkAgrupLotac.Size = New System.Drawing.Size(316, 16)
        Me.chkAgrupLotac.TabIndex = 6
        Me.chkAgrupLotac.Text = "Agrupa lotações de mesmo código de filiais diferentes."
        Me.chkAgrupLotac.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.Color.White
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vb6FixedSingle
        Me.Picture1.Controls.Add(Me.lblTitulo)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(399, 45)
        Me.Picture1.TabIndex = 2
        '
        'lblTitulo
        '
        Me.lblTitulo.AutoSize = True
        Me.lblTitulo.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitulo.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitulo.Location = New System.Drawing.Point(12, 4)
        Me.lblTitulo.Name = "lblTitulo"
        Me.lblTitulo.Size = New System.Drawing.Size(64, 13)
        Me.lblTitulo.TabIndex = 3
        Me.lblTitulo.Text = "Impressão"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(16, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(206, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Emissão de resumos de Cargos e Salários."
        '
        'LstTpPessEfet
        '
        Me.LstTpPessEfet.CheckOnClick = True
        Me.LstTpPessEfet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstTpPessEfet.Location = New System.Drawing.Point(7, 100)
        Me.LstTpPessEfet.Name = "LstTpPessEfet"
        Me.LstTpPessEfet.Size = New System.Drawing.Size(181, 94)
        Me.LstTpPessEfet.TabIndex = 1
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(236, 432)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 28
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(399, 39)
        Me.CRTBAR1.TabIndex = 26
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 200)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(192, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Selecione os colaboradores Estagiários"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(193, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(199, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Selecione os colaboradores Temporários"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vb6Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(179, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Selecione os colaboradores Efetivos"
        '
        'f76ResumoCargoSalario
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(399, 465)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.LstTpPessEstag)
        Me.Controls.Add(Me.LstTpPessTemp)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.LstTpPessEfet)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.HelpContextID = 30400000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, -3)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ResumoCargoSalario"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Resumos Cargos e Salários"
        Me.Frame4.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
