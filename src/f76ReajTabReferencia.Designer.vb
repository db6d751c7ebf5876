<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ReajTabReferencia
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		cmdPList = New VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)(New VBLibrary.VB6CommandButton() {cmdPList_001, cmdPList_000})
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
	Public cmdPList As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReajTabReferencia))
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label13 = New VBLibrary.VB6Label()
		Me.Label12 = New VBLibrary.VB6Label()
		Me.cmdReajusta = New VBLibrary.VB6CommandButton()
		Me.cmdEfetiva = New VBLibrary.VB6CommandButton()
		Me.txPercent = New VBLibrary.VB6TextBox()
		Me.cmdOpcArred = New VBLibrary.VB6CommandButton()
		Me.frTDest = New VBLibrary.VB6Frame()
		Me.txNTabDest = New VBLibrary.VB6TextBox()
		Me.txCTabDest = New VBLibrary.VB6TextBox()
		Me.cmdPList_001 = New VBLibrary.VB6CommandButton()
		Me.txDtVigTbDest = New VBLibrary.VB6MaskEdBox()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.Label2 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.frTOrig = New VBLibrary.VB6Frame()
		Me.txTabNome = New VBLibrary.VB6TextBox()
		Me.txTabela = New VBLibrary.VB6TextBox()
		Me.txVigTab = New VBLibrary.VB6TextBox()
		Me.cmdPList_000 = New VBLibrary.VB6CommandButton()
		Me.lblGrupoOrigem = New VBLibrary.VB6Label()
		Me.Label7 = New VBLibrary.VB6Label()
		Me.Label8 = New VBLibrary.VB6Label()
		Me.Label10 = New VBLibrary.VB6Label()
		Me.PL1 = New CRPLst80.PL()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		Me.Label4 = New VBLibrary.VB6Label()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.frTDest.SuspendLayout()
		Me.frTOrig.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbBSSolid
		Me.Picture1.Controls.Add(Me.Label13)
		Me.Picture1.Controls.Add(Me.Label12)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(499, 49)
		Me.Picture1.TabIndex = 21
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 4)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(265, 13)
		Me.Label13.TabIndex = 22
		Me.Label13.Text = "Reajuste sobre Tabela Salarial de Referência"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(24, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(387, 13)
		Me.Label12.TabIndex = 23
		Me.Label12.Text = "Rotina de reajuste de Tabela Salarial de Referência e efetivação dos resultados."
		'
		'cmdReajusta
		'
		Me.cmdReajusta.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReajusta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReajusta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReajusta.Location = New System.Drawing.Point(219, 260)
		Me.cmdReajusta.Name = "cmdReajusta"
		Me.cmdReajusta.Size = New System.Drawing.Size(76, 22)
		Me.cmdReajusta.TabIndex = 5
		Me.cmdReajusta.Text = "&Reajusta"
		Me.cmdReajusta.UseVisualStyleBackColor = False
		'
		'cmdEfetiva
		'
		Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdEfetiva.Location = New System.Drawing.Point(298, 260)
		Me.cmdEfetiva.Name = "cmdEfetiva"
		Me.cmdEfetiva.Size = New System.Drawing.Size(76, 22)
		Me.cmdEfetiva.TabIndex = 6
		Me.cmdEfetiva.Text = "&Efetiva"
		Me.cmdEfetiva.UseVisualStyleBackColor = False
		'
		'txPercent
		'
		Me.txPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txPercent.Location = New System.Drawing.Point(8, 260)
		Me.txPercent.MaxLength = 8
		Me.txPercent.Multiline = True
		Me.txPercent.Name = "txPercent"
		Me.txPercent.Size = New System.Drawing.Size(85, 19)
		Me.txPercent.TabIndex = 4
		Me.txPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'cmdOpcArred
		'
		Me.cmdOpcArred.BackColor = System.Drawing.SystemColors.Control
		Me.cmdOpcArred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOpcArred.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOpcArred.Location = New System.Drawing.Point(377, 260)
		Me.cmdOpcArred.Name = "cmdOpcArred"
		Me.cmdOpcArred.Size = New System.Drawing.Size(112, 22)
		Me.cmdOpcArred.TabIndex = 19
		Me.cmdOpcArred.Text = "&Arredondamento"
		Me.cmdOpcArred.UseVisualStyleBackColor = False
		'
		'frTDest
		'
		Me.frTDest.BackColor = System.Drawing.SystemColors.Control
		Me.frTDest.Controls.Add(Me.txNTabDest)
		Me.frTDest.Controls.Add(Me.txCTabDest)
		Me.frTDest.Controls.Add(Me.cmdPList_001)
		Me.frTDest.Controls.Add(Me.txDtVigTbDest)
		Me.frTDest.Controls.Add(Me.Label3)
		Me.frTDest.Controls.Add(Me.Label2)
		Me.frTDest.Controls.Add(Me.Label1)
		Me.frTDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frTDest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frTDest.Location = New System.Drawing.Point(8, 180)
		Me.frTDest.Name = "frTDest"
		Me.frTDest.Size = New System.Drawing.Size(481, 61)
		Me.frTDest.TabIndex = 14
		Me.frTDest.TabStop = False
		Me.frTDest.Text = "Tabela Destino (reajustada - usada para efetivação)"
		'
		'txNTabDest
		'
		Me.txNTabDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNTabDest.Location = New System.Drawing.Point(220, 32)
		Me.txNTabDest.MaxLength = 40
		Me.txNTabDest.Name = "txNTabDest"
		Me.txNTabDest.Size = New System.Drawing.Size(249, 20)
		Me.txNTabDest.TabIndex = 3
		'
		'txCTabDest
		'
		Me.txCTabDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCTabDest.Location = New System.Drawing.Point(12, 32)
		Me.txCTabDest.MaxLength = 8
		Me.txCTabDest.Name = "txCTabDest"
		Me.txCTabDest.Size = New System.Drawing.Size(73, 20)
		Me.txCTabDest.TabIndex = 1
		'
		'cmdPList_001
		'
		Me.cmdPList_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_001.DisabledPicture = CType(resources.GetObject("cmdPList_001.DisabledPicture"), System.Drawing.Image)
		Me.cmdPList_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_001.Location = New System.Drawing.Point(88, 31)
		Me.cmdPList_001.Name = "cmdPList_001"
		Me.cmdPList_001.Picture = CType(resources.GetObject("cmdPList_001.Picture"), System.Drawing.Image)
		Me.cmdPList_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_001.TabIndex = 15
		Me.cmdPList_001.Text = "..."
		Me.cmdPList_001.UseVisualStyleBackColor = False
		'
		'txDtVigTbDest
		'
		Me.txDtVigTbDest.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
		Me.txDtVigTbDest.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txDtVigTbDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDtVigTbDest.HidePromptOnLeave = True
		Me.txDtVigTbDest.Location = New System.Drawing.Point(120, 32)
		Me.txDtVigTbDest.Mask = "##/##/####"
		Me.txDtVigTbDest.Name = "txDtVigTbDest"
		Me.txDtVigTbDest.ResetOnPrompt = False
		Me.txDtVigTbDest.ResetOnSpace = False
		Me.txDtVigTbDest.Size = New System.Drawing.Size(81, 20)
		Me.txDtVigTbDest.TabIndex = 2
		Me.txDtVigTbDest.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(117, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(48, 13)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "Vigência"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(217, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(73, 13)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "Denominação"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(10, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(40, 13)
		Me.Label1.TabIndex = 16
		Me.Label1.Text = "Código"
		'
		'frTOrig
		'
		Me.frTOrig.BackColor = System.Drawing.SystemColors.Control
		Me.frTOrig.Controls.Add(Me.txTabNome)
		Me.frTOrig.Controls.Add(Me.txTabela)
		Me.frTOrig.Controls.Add(Me.txVigTab)
		Me.frTOrig.Controls.Add(Me.cmdPList_000)
		Me.frTOrig.Controls.Add(Me.lblGrupoOrigem)
		Me.frTOrig.Controls.Add(Me.Label7)
		Me.frTOrig.Controls.Add(Me.Label8)
		Me.frTOrig.Controls.Add(Me.Label10)
		Me.frTOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frTOrig.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frTOrig.Location = New System.Drawing.Point(8, 88)
		Me.frTOrig.Name = "frTOrig"
		Me.frTOrig.Size = New System.Drawing.Size(481, 85)
		Me.frTOrig.TabIndex = 7
		Me.frTOrig.TabStop = False
		Me.frTOrig.Text = "Tabela Origem (base do reajuste)"
		'
		'txTabNome
		'
		Me.txTabNome.Enabled = False
		Me.txTabNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTabNome.Location = New System.Drawing.Point(197, 32)
		Me.txTabNome.Name = "txTabNome"
		Me.txTabNome.Size = New System.Drawing.Size(273, 20)
		Me.txTabNome.TabIndex = 10
		'
		'txTabela
		'
		Me.txTabela.BackColor = System.Drawing.SystemColors.Control
		Me.txTabela.Enabled = False
		Me.txTabela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txTabela.ForeColor = System.Drawing.Color.Black
		Me.txTabela.Location = New System.Drawing.Point(12, 32)
		Me.txTabela.Name = "txTabela"
		Me.txTabela.Size = New System.Drawing.Size(73, 20)
		Me.txTabela.TabIndex = 9
		'
		'txVigTab
		'
		Me.txVigTab.BackColor = System.Drawing.Color.White
		Me.txVigTab.Enabled = False
		Me.txVigTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txVigTab.Location = New System.Drawing.Point(113, 32)
		Me.txVigTab.Name = "txVigTab"
		Me.txVigTab.Size = New System.Drawing.Size(81, 20)
		Me.txVigTab.TabIndex = 8
		'
		'cmdPList_000
		'
		Me.cmdPList_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPList_000.DisabledPicture = CType(resources.GetObject("cmdPList_000.DisabledPicture"), System.Drawing.Image)
		Me.cmdPList_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPList_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPList_000.Location = New System.Drawing.Point(87, 31)
		Me.cmdPList_000.Name = "cmdPList_000"
		Me.cmdPList_000.Picture = CType(resources.GetObject("cmdPList_000.Picture"), System.Drawing.Image)
		Me.cmdPList_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPList_000.TabIndex = 0
		Me.cmdPList_000.Text = "..."
		Me.cmdPList_000.UseVisualStyleBackColor = False
		'
		'lblGrupoOrigem
		'
		Me.lblGrupoOrigem.BackColor = System.Drawing.SystemColors.Control
		Me.lblGrupoOrigem.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.lblGrupoOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblGrupoOrigem.ForeColor = System.Drawing.Color.Blue
		Me.lblGrupoOrigem.Location = New System.Drawing.Point(12, 56)
		Me.lblGrupoOrigem.Name = "lblGrupoOrigem"
		Me.lblGrupoOrigem.Size = New System.Drawing.Size(458, 19)
		Me.lblGrupoOrigem.TabIndex = 24
		Me.lblGrupoOrigem.Text = "grupo"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(10, 16)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(40, 13)
		Me.Label7.TabIndex = 13
		Me.Label7.Text = "Código"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(110, 16)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(48, 13)
		Me.Label8.TabIndex = 12
		Me.Label8.Text = "Vigência"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(193, 16)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(73, 13)
		Me.Label10.TabIndex = 11
		Me.Label10.Text = "Denominação"
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(108, 256)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 22
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(499, 39)
		Me.CRTBAR1.TabIndex = 25
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(5, 244)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(58, 13)
		Me.Label4.TabIndex = 20
		Me.Label4.Text = "Percentual"
		'
		'f76ReajTabReferencia
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(499, 299)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.cmdReajusta)
		Me.Controls.Add(Me.cmdEfetiva)
		Me.Controls.Add(Me.txPercent)
		Me.Controls.Add(Me.cmdOpcArred)
		Me.Controls.Add(Me.frTDest)
		Me.Controls.Add(Me.frTOrig)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.Label4)
		Me.HelpContextID = 30203300
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, -3)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76ReajTabReferencia"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Reajustes"
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.frTDest.ResumeLayout(False)
		Me.frTDest.PerformLayout()
		Me.frTOrig.ResumeLayout(False)
		Me.frTOrig.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents Label13 As VBLibrary.VB6Label
	Public WithEvents cmdReajusta As VBLibrary.VB6CommandButton
	Public WithEvents cmdEfetiva As VBLibrary.VB6CommandButton
	Public WithEvents txPercent As VBLibrary.VB6TextBox
	Public WithEvents cmdOpcArred As VBLibrary.VB6CommandButton
	Public WithEvents frTDest As VBLibrary.VB6Frame
	Public WithEvents txNTabDest As VBLibrary.VB6TextBox
	Public WithEvents txCTabDest As VBLibrary.VB6TextBox
	Public WithEvents cmdPList_001 As VBLibrary.VB6CommandButton
	Public WithEvents txDtVigTbDest As VBLibrary.VB6MaskEdBox
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents frTOrig As VBLibrary.VB6Frame
	Public WithEvents txTabNome As VBLibrary.VB6TextBox
	Public WithEvents txTabela As VBLibrary.VB6TextBox
	Public WithEvents txVigTab As VBLibrary.VB6TextBox
	Public WithEvents cmdPList_000 As VBLibrary.VB6CommandButton
	Public WithEvents lblGrupoOrigem As VBLibrary.VB6Label
	Public WithEvents Label7 As VBLibrary.VB6Label
	Public WithEvents Label8 As VBLibrary.VB6Label
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Label4 As VBLibrary.VB6Label
#End Region
End Class
