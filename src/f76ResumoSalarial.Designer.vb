<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ResumoSalarial
	Inherits VBLibrary.VB6Form

#Region " Windows Form Designer generated code "
	Public opQbrLT As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpRel As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opEstrLot As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)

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

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ResumoSalarial))
		Me.Frame2 = New VBLibrary.VB6Frame
		Me.chkGeral = New VBLibrary.VB6CheckBox
		Me.Frame3 = New VBLibrary.VB6Frame
		Me.opTpRel_000 = New VBLibrary.VB6OptionButton
		Me.opTpRel_001 = New VBLibrary.VB6OptionButton
		Me.lstAltSalarial = New VBLibrary.VB6CheckedListBox
		Me.lstPromocoes = New VBLibrary.VB6CheckedListBox
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.lblTitulo = New VBLibrary.VB6Label
		Me.Label12 = New VBLibrary.VB6Label
		Me.LstFolhas = New VBLibrary.VB6CheckedListBox
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.frQbrLT = New VBLibrary.VB6Frame
		Me.opQbrLT_000 = New VBLibrary.VB6OptionButton
		Me.opQbrLT_001 = New VBLibrary.VB6OptionButton
		Me.chkAgrupLotac = New VBLibrary.VB6CheckBox
		Me.chkSubDivisao = New VBLibrary.VB6CheckBox
		Me.opEstrLot_001 = New VBLibrary.VB6OptionButton
		Me.txSubDvLot = New VBLibrary.VB6TextBox
		Me.cmdPLst = New VBLibrary.VB6CommandButton
		Me.opEstrLot_002 = New VBLibrary.VB6OptionButton
		Me.opEstrLot_000 = New VBLibrary.VB6OptionButton
		Me.mskCompet = New VBLibrary.VB6MaskEdBox
		Me.PL1 = New CRPLst80.PL
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.Label4 = New VBLibrary.VB6Label
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.frQbrLT.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.chkGeral)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(12, 468)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(178, 33)
		Me.Frame2.TabIndex = 23
		Me.Frame2.TabStop = False
		'
		'chkGeral
		'
		Me.chkGeral.BackColor = System.Drawing.SystemColors.Control
		Me.chkGeral.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGeral.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGeral.Location = New System.Drawing.Point(12, 12)
		Me.chkGeral.Name = "chkGeral"
		Me.chkGeral.Size = New System.Drawing.Size(111, 17)
		Me.chkGeral.TabIndex = 24
		Me.chkGeral.Text = "Emissão Geral"
		Me.chkGeral.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.opTpRel_000)
		Me.Frame3.Controls.Add(Me.opTpRel_001)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(196, 468)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(181, 33)
		Me.Frame3.TabIndex = 19
		Me.Frame3.TabStop = False
		'
		'opTpRel_000
		'
		Me.opTpRel_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTpRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpRel_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpRel_000.Location = New System.Drawing.Point(97, 12)
		Me.opTpRel_000.Name = "opTpRel_000"
		Me.opTpRel_000.Size = New System.Drawing.Size(74, 16)
		Me.opTpRel_000.TabIndex = 21
		Me.opTpRel_000.TabStop = True
		Me.opTpRel_000.Text = "Analítico"
		Me.opTpRel_000.UseVisualStyleBackColor = False
		'
		'opTpRel_001
		'
		Me.opTpRel_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTpRel_001.Checked = True
		Me.opTpRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpRel_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpRel_001.Location = New System.Drawing.Point(13, 12)
		Me.opTpRel_001.Name = "opTpRel_001"
		Me.opTpRel_001.Size = New System.Drawing.Size(74, 16)
		Me.opTpRel_001.TabIndex = 20
		Me.opTpRel_001.TabStop = True
		Me.opTpRel_001.Text = "Sintético"
		Me.opTpRel_001.UseVisualStyleBackColor = False
		'
		'lstAltSalarial
		'
		Me.lstAltSalarial.CheckOnClick = True
		Me.lstAltSalarial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstAltSalarial.Location = New System.Drawing.Point(200, 264)
		Me.lstAltSalarial.Name = "lstAltSalarial"
		Me.lstAltSalarial.Size = New System.Drawing.Size(177, 79)
		Me.lstAltSalarial.TabIndex = 13
		'
		'lstPromocoes
		'
		Me.lstPromocoes.CheckOnClick = True
		Me.lstPromocoes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstPromocoes.Location = New System.Drawing.Point(12, 264)
		Me.lstPromocoes.Name = "lstPromocoes"
		Me.lstPromocoes.Size = New System.Drawing.Size(173, 79)
		Me.lstPromocoes.TabIndex = 12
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
		Me.Picture1.Size = New System.Drawing.Size(388, 45)
		Me.Picture1.TabIndex = 9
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
		Me.lblTitulo.TabIndex = 11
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
		Me.Label12.Size = New System.Drawing.Size(242, 13)
		Me.Label12.TabIndex = 10
		Me.Label12.Text = "Emissão do resumo da massa salarial da empresa."
		'
		'LstFolhas
		'
		Me.LstFolhas.CheckOnClick = True
		Me.LstFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstFolhas.Location = New System.Drawing.Point(11, 143)
		Me.LstFolhas.Name = "LstFolhas"
		Me.LstFolhas.Size = New System.Drawing.Size(366, 94)
		Me.LstFolhas.TabIndex = 5
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.frQbrLT)
		Me.Frame1.Controls.Add(Me.chkAgrupLotac)
		Me.Frame1.Controls.Add(Me.chkSubDivisao)
		Me.Frame1.Controls.Add(Me.opEstrLot_001)
		Me.Frame1.Controls.Add(Me.txSubDvLot)
		Me.Frame1.Controls.Add(Me.cmdPLst)
		Me.Frame1.Controls.Add(Me.opEstrLot_002)
		Me.Frame1.Controls.Add(Me.opEstrLot_000)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(12, 348)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(365, 117)
		Me.Frame1.TabIndex = 2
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
		Me.frQbrLT.Location = New System.Drawing.Point(227, 11)
		Me.frQbrLT.Name = "frQbrLT"
		Me.frQbrLT.Size = New System.Drawing.Size(128, 37)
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
		'chkAgrupLotac
		'
		Me.chkAgrupLotac.BackColor = System.Drawing.SystemColors.Control
		Me.chkAgrupLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAgrupLotac.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAgrupLotac.Location = New System.Drawing.Point(28, 96)
		Me.chkAgrupLotac.Name = "chkAgrupLotac"
		Me.chkAgrupLotac.Size = New System.Drawing.Size(316, 16)
		Me.chkAgrupLotac.TabIndex = 18
		Me.chkAgrupLotac.Text = "Agrupa lotações de mesmo código de filiais diferentes."
		Me.chkAgrupLotac.UseVisualStyleBackColor = False
		'
		'chkSubDivisao
		'
		Me.chkSubDivisao.BackColor = System.Drawing.SystemColors.Control
		Me.chkSubDivisao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSubDivisao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSubDivisao.Location = New System.Drawing.Point(28, 77)
		Me.chkSubDivisao.Name = "chkSubDivisao"
		Me.chkSubDivisao.Size = New System.Drawing.Size(88, 16)
		Me.chkSubDivisao.TabIndex = 17
		Me.chkSubDivisao.Text = "Sub-divisão"
		Me.chkSubDivisao.UseVisualStyleBackColor = False
		'
		'opEstrLot_001
		'
		Me.opEstrLot_001.BackColor = System.Drawing.SystemColors.Control
		Me.opEstrLot_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEstrLot_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEstrLot_001.Location = New System.Drawing.Point(13, 40)
		Me.opEstrLot_001.Name = "opEstrLot_001"
		Me.opEstrLot_001.Size = New System.Drawing.Size(76, 16)
		Me.opEstrLot_001.TabIndex = 16
		Me.opEstrLot_001.TabStop = True
		Me.opEstrLot_001.Text = "Filial"
		Me.opEstrLot_001.UseVisualStyleBackColor = False
		'
		'txSubDvLot
		'
		Me.txSubDvLot.Enabled = False
		Me.txSubDvLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txSubDvLot.Location = New System.Drawing.Point(118, 74)
		Me.txSubDvLot.Name = "txSubDvLot"
		Me.txSubDvLot.Size = New System.Drawing.Size(213, 20)
		Me.txSubDvLot.TabIndex = 8
		'
		'cmdPLst
		'
		Me.cmdPLst.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPLst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPLst.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPLst.Location = New System.Drawing.Point(334, 73)
		Me.cmdPLst.Name = "cmdPLst"
		Me.cmdPLst.Picture = CType(resources.GetObject("cmdPLst.Picture"), System.Drawing.Image)
		Me.cmdPLst.Size = New System.Drawing.Size(24, 22)
		Me.cmdPLst.TabIndex = 7
		Me.cmdPLst.Text = "..."
		Me.cmdPLst.UseVisualStyleBackColor = False
		'
		'opEstrLot_002
		'
		Me.opEstrLot_002.BackColor = System.Drawing.SystemColors.Control
		Me.opEstrLot_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEstrLot_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEstrLot_002.Location = New System.Drawing.Point(13, 59)
		Me.opEstrLot_002.Name = "opEstrLot_002"
		Me.opEstrLot_002.Size = New System.Drawing.Size(94, 16)
		Me.opEstrLot_002.TabIndex = 6
		Me.opEstrLot_002.TabStop = True
		Me.opEstrLot_002.Text = "Lotação"
		Me.opEstrLot_002.UseVisualStyleBackColor = False
		'
		'opEstrLot_000
		'
		Me.opEstrLot_000.BackColor = System.Drawing.SystemColors.Control
		Me.opEstrLot_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opEstrLot_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opEstrLot_000.Location = New System.Drawing.Point(13, 18)
		Me.opEstrLot_000.Name = "opEstrLot_000"
		Me.opEstrLot_000.Size = New System.Drawing.Size(101, 21)
		Me.opEstrLot_000.TabIndex = 3
		Me.opEstrLot_000.TabStop = True
		Me.opEstrLot_000.Text = "Empresa"
		Me.opEstrLot_000.UseVisualStyleBackColor = False
		'
		'mskCompet
		'
		Me.mskCompet.AllowPromptAsInput = False
		Me.mskCompet.AutoTab = True
		Me.mskCompet.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.mskCompet.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.mskCompet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.mskCompet.HidePromptOnLeave = True
		Me.mskCompet.Location = New System.Drawing.Point(11, 101)
		Me.mskCompet.Name = "mskCompet"
		Me.mskCompet.ResetOnPrompt = False
		Me.mskCompet.ResetOnSpace = False
		Me.mskCompet.Size = New System.Drawing.Size(75, 20)
		Me.mskCompet.TabIndex = 0
		Me.mskCompet.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(152, 244)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 24
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(388, 39)
		Me.CRTBAR1.TabIndex = 22
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(196, 248)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(163, 13)
		Me.Label4.TabIndex = 15
		Me.Label4.Text = "Selecione as Alterações Salariais"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(9, 248)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(124, 13)
		Me.Label3.TabIndex = 14
		Me.Label3.Text = "Selecione as Promoções"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 126)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(230, 13)
		Me.Label2.TabIndex = 4
		Me.Label2.Text = "Lista de Folhas (Selecione uma ou mais folhas)."
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 84)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(76, 20)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Competência"
		'
		'f76ResumoSalarial
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.FixedSingle
		Me.ClientSize = New System.Drawing.Size(388, 509)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.lstAltSalarial)
		Me.Controls.Add(Me.lstPromocoes)
		Me.Controls.Add(Me.LstFolhas)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.mskCompet)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.HelpContextID = 30400000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, -3)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76ResumoSalarial"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Resumo Salarial"
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.frQbrLT.ResumeLayout(False)
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents chkGeral As VBLibrary.VB6CheckBox
	Public WithEvents Frame3 As VBLibrary.VB6Frame
	Public WithEvents opTpRel_000 As VBLibrary.VB6OptionButton
	Public WithEvents opTpRel_001 As VBLibrary.VB6OptionButton
	Public WithEvents lstAltSalarial As VBLibrary.VB6CheckedListBox
	Public WithEvents lstPromocoes As VBLibrary.VB6CheckedListBox
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents lblTitulo As VBLibrary.VB6Label
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents LstFolhas As VBLibrary.VB6CheckedListBox
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents chkAgrupLotac As VBLibrary.VB6CheckBox
	Public WithEvents chkSubDivisao As VBLibrary.VB6CheckBox
	Public WithEvents opEstrLot_001 As VBLibrary.VB6OptionButton
	Public WithEvents txSubDvLot As VBLibrary.VB6TextBox
	Public WithEvents cmdPLst As VBLibrary.VB6CommandButton
	Public WithEvents opEstrLot_002 As VBLibrary.VB6OptionButton
	Public WithEvents opEstrLot_000 As VBLibrary.VB6OptionButton
	Public WithEvents mskCompet As VBLibrary.VB6MaskEdBox
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents frQbrLT As VBLibrary.VB6Frame
	Public WithEvents opQbrLT_000 As VBLibrary.VB6OptionButton
	Public WithEvents opQbrLT_001 As VBLibrary.VB6OptionButton
#End Region
End Class
