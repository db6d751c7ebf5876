<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77HistoricoSalImprime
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77HistoricoSalImprime))
        Me.chkQbrFil = New VBLibrary.VB6CheckBox()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.optOpc_000 = New VBLibrary.VB6OptionButton()
        Me.optOpc_001 = New VBLibrary.VB6OptionButton()
        Me.optOpc_002 = New VBLibrary.VB6OptionButton()
        Me.optOpc_003 = New VBLibrary.VB6OptionButton()
        Me.txNomeLotacao = New VBLibrary.VB6TextBox()
        Me.cmdPLst_004 = New VBLibrary.VB6CommandButton()
        Me.optOpc_004 = New VBLibrary.VB6OptionButton()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.PL1 = New CRPLst80.PL()
        Me.Frame2 = New VBLibrary.VB6Frame()
        Me.txeDtDoc = New VBLibrary.VB6MaskEdBox()
        Me.txeDtDocF = New VBLibrary.VB6MaskEdBox()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.chkQbrLot = New VBLibrary.VB6CheckBox()
        Me.Check1 = New VBLibrary.VB6CheckBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.lblTitulo = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.Frame3 = New VBLibrary.VB6Frame()
        Me.txDenomGrupoAdc3 = New VBLibrary.VB6TextBox()
        Me.txDenomGrupoAdc2 = New VBLibrary.VB6TextBox()
        Me.txDenomGrupoAdc1 = New VBLibrary.VB6TextBox()
        Me.txDenomGrupo = New VBLibrary.VB6TextBox()
        Me.lstAltSalarial = New VBLibrary.VB6CheckedListBox()
        Me.cmdPLst_003 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_002 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_001 = New VBLibrary.VB6CommandButton()
        Me.cmdPLst_000 = New VBLibrary.VB6CommandButton()
        Me.opRel_001 = New VBLibrary.VB6OptionButton()
        Me.opRel_000 = New VBLibrary.VB6OptionButton()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkQbrFil
        '
        Me.chkQbrFil.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrFil.Location = New System.Drawing.Point(8, 582)
        Me.chkQbrFil.Name = "chkQbrFil"
        Me.chkQbrFil.Size = New System.Drawing.Size(116, 17)
        Me.chkQbrFil.TabIndex = 36
        Me.chkQbrFil.Text = "Quebra por Filial"
        Me.chkQbrFil.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optOpc_000)
        Me.Frame1.Controls.Add(Me.optOpc_001)
        Me.Frame1.Controls.Add(Me.optOpc_002)
        Me.Frame1.Controls.Add(Me.optOpc_003)
        Me.Frame1.Controls.Add(Me.txNomeLotacao)
        Me.Frame1.Controls.Add(Me.cmdPLst_004)
        Me.Frame1.Controls.Add(Me.optOpc_004)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 464)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(305, 96)
        Me.Frame1.TabIndex = 26
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Opções"
        '
        'optOpc_000
        '
        Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_000.Location = New System.Drawing.Point(95, 18)
        Me.optOpc_000.Name = "optOpc_000"
        Me.optOpc_000.Size = New System.Drawing.Size(84, 17)
        Me.optOpc_000.TabIndex = 33
        Me.optOpc_000.TabStop = True
        Me.optOpc_000.Text = "Empresa"
        Me.optOpc_000.UseVisualStyleBackColor = False
        '
        'optOpc_001
        '
        Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_001.Checked = True
        Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_001.Location = New System.Drawing.Point(184, 18)
        Me.optOpc_001.Name = "optOpc_001"
        Me.optOpc_001.Size = New System.Drawing.Size(107, 17)
        Me.optOpc_001.TabIndex = 32
        Me.optOpc_001.TabStop = True
        Me.optOpc_001.Text = "Filial Corrente"
        Me.optOpc_001.UseVisualStyleBackColor = False
        '
        'optOpc_002
        '
        Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_002.Location = New System.Drawing.Point(12, 75)
        Me.optOpc_002.Name = "optOpc_002"
        Me.optOpc_002.Size = New System.Drawing.Size(144, 17)
        Me.optOpc_002.TabIndex = 31
        Me.optOpc_002.TabStop = True
        Me.optOpc_002.Text = "Colaborador Corrente"
        Me.optOpc_002.UseVisualStyleBackColor = False
        '
        'optOpc_003
        '
        Me.optOpc_003.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_003.Location = New System.Drawing.Point(12, 18)
        Me.optOpc_003.Name = "optOpc_003"
        Me.optOpc_003.Size = New System.Drawing.Size(71, 17)
        Me.optOpc_003.TabIndex = 30
        Me.optOpc_003.TabStop = True
        Me.optOpc_003.Text = "Geral"
        Me.ToolTip1.SetToolTip(Me.optOpc_003, " Busca todas as empresas.")
        Me.optOpc_003.UseVisualStyleBackColor = False
        '
        'txNomeLotacao
        '
        Me.txNomeLotacao.Enabled = False
        Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeLotacao.Location = New System.Drawing.Point(28, 53)
        Me.txNomeLotacao.Name = "txNomeLotacao"
        Me.txNomeLotacao.Size = New System.Drawing.Size(245, 20)
        Me.txNomeLotacao.TabIndex = 29
        '
        'cmdPLst_004
        '
        Me.cmdPLst_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_004.DisabledPicture = CType(resources.GetObject("cmdPLst_004.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_004.Location = New System.Drawing.Point(276, 52)
        Me.cmdPLst_004.Name = "cmdPLst_004"
        Me.cmdPLst_004.Picture = CType(resources.GetObject("cmdPLst_004.Picture"), System.Drawing.Image)
        Me.cmdPLst_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_004.TabIndex = 28
        Me.cmdPLst_004.Text = "..."
        Me.cmdPLst_004.UseVisualStyleBackColor = False
        '
        'optOpc_004
        '
        Me.optOpc_004.BackColor = System.Drawing.SystemColors.Control
        Me.optOpc_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOpc_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOpc_004.Location = New System.Drawing.Point(12, 35)
        Me.optOpc_004.Name = "optOpc_004"
        Me.optOpc_004.Size = New System.Drawing.Size(144, 17)
        Me.optOpc_004.TabIndex = 27
        Me.optOpc_004.TabStop = True
        Me.optOpc_004.Text = "Lotação Específica"
        Me.ToolTip1.SetToolTip(Me.optOpc_004, "Imprime para a filial e lotação selecionados.")
        Me.optOpc_004.UseVisualStyleBackColor = False
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 45)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(321, 39)
        Me.CRTBAR1.TabIndex = 25
        '
        'PL1
        '
        Me.PL1.AutoRedraw = True
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(291, 563)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 37
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txeDtDoc)
        Me.Frame2.Controls.Add(Me.txeDtDocF)
        Me.Frame2.Controls.Add(Me.Label2)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(8, 416)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(305, 45)
        Me.Frame2.TabIndex = 11
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Abrangência do Relatório (Opcional)"
        '
        'txeDtDoc
        '
        Me.txeDtDoc.AllowPromptAsInput = False
        Me.txeDtDoc.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtDoc.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtDoc.HidePromptOnLeave = True
        Me.txeDtDoc.Location = New System.Drawing.Point(56, 20)
        Me.txeDtDoc.Mask = "##/##/####"
        Me.txeDtDoc.Name = "txeDtDoc"
        Me.txeDtDoc.ResetOnPrompt = False
        Me.txeDtDoc.ResetOnSpace = False
        Me.txeDtDoc.Size = New System.Drawing.Size(85, 20)
        Me.txeDtDoc.TabIndex = 12
        Me.txeDtDoc.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txeDtDocF
        '
        Me.txeDtDocF.AllowPromptAsInput = False
        Me.txeDtDocF.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtDocF.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtDocF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtDocF.HidePromptOnLeave = True
        Me.txeDtDocF.Location = New System.Drawing.Point(208, 20)
        Me.txeDtDocF.Mask = "##/##/####"
        Me.txeDtDocF.Name = "txeDtDocF"
        Me.txeDtDocF.ResetOnPrompt = False
        Me.txeDtDocF.ResetOnSpace = False
        Me.txeDtDocF.Size = New System.Drawing.Size(85, 20)
        Me.txeDtDocF.TabIndex = 14
        Me.txeDtDocF.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(176, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Final"
        '
        'Label6
        '
        Me.Label6.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Window
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label6.Location = New System.Drawing.Point(19, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Início"
        '
        'chkQbrLot
        '
        Me.chkQbrLot.BackColor = System.Drawing.SystemColors.Control
        Me.chkQbrLot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQbrLot.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQbrLot.Location = New System.Drawing.Point(140, 583)
        Me.chkQbrLot.Name = "chkQbrLot"
        Me.chkQbrLot.Size = New System.Drawing.Size(130, 17)
        Me.chkQbrLot.TabIndex = 10
        Me.chkQbrLot.Text = "Quebra por Lotação"
        Me.chkQbrLot.UseVisualStyleBackColor = False
        '
        'Check1
        '
        Me.Check1.BackColor = System.Drawing.SystemColors.Control
        Me.Check1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Check1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Check1.Location = New System.Drawing.Point(8, 564)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(202, 17)
        Me.Check1.TabIndex = 6
        Me.Check1.Text = "Inclusão de colaboradores rescindidos"
        Me.Check1.UseVisualStyleBackColor = False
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
        Me.Picture1.Size = New System.Drawing.Size(321, 45)
        Me.Picture1.TabIndex = 3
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
        Me.lblTitulo.TabIndex = 4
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
        Me.Label12.Size = New System.Drawing.Size(148, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Relatório do Histórico Salarial."
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txDenomGrupoAdc3)
        Me.Frame3.Controls.Add(Me.txDenomGrupoAdc2)
        Me.Frame3.Controls.Add(Me.txDenomGrupoAdc1)
        Me.Frame3.Controls.Add(Me.txDenomGrupo)
        Me.Frame3.Controls.Add(Me.lstAltSalarial)
        Me.Frame3.Controls.Add(Me.cmdPLst_003)
        Me.Frame3.Controls.Add(Me.cmdPLst_002)
        Me.Frame3.Controls.Add(Me.cmdPLst_001)
        Me.Frame3.Controls.Add(Me.cmdPLst_000)
        Me.Frame3.Controls.Add(Me.opRel_001)
        Me.Frame3.Controls.Add(Me.opRel_000)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Controls.Add(Me.Label4)
        Me.Frame3.Controls.Add(Me.Label3)
        Me.Frame3.Controls.Add(Me.Label13)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(8, 84)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(305, 329)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Relatórios"
        '
        'txDenomGrupoAdc3
        '
        Me.txDenomGrupoAdc3.Enabled = False
        Me.txDenomGrupoAdc3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupoAdc3.Location = New System.Drawing.Point(40, 300)
        Me.txDenomGrupoAdc3.MaxLength = 50
        Me.txDenomGrupoAdc3.Name = "txDenomGrupoAdc3"
        Me.txDenomGrupoAdc3.Size = New System.Drawing.Size(233, 20)
        Me.txDenomGrupoAdc3.TabIndex = 22
        Me.txDenomGrupoAdc3.TabStop = False
        Me.txDenomGrupoAdc3.Text = " "
        '
        'txDenomGrupoAdc2
        '
        Me.txDenomGrupoAdc2.Enabled = False
        Me.txDenomGrupoAdc2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupoAdc2.Location = New System.Drawing.Point(40, 260)
        Me.txDenomGrupoAdc2.MaxLength = 50
        Me.txDenomGrupoAdc2.Name = "txDenomGrupoAdc2"
        Me.txDenomGrupoAdc2.Size = New System.Drawing.Size(233, 20)
        Me.txDenomGrupoAdc2.TabIndex = 19
        Me.txDenomGrupoAdc2.TabStop = False
        Me.txDenomGrupoAdc2.Text = " "
        '
        'txDenomGrupoAdc1
        '
        Me.txDenomGrupoAdc1.Enabled = False
        Me.txDenomGrupoAdc1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupoAdc1.Location = New System.Drawing.Point(40, 220)
        Me.txDenomGrupoAdc1.MaxLength = 50
        Me.txDenomGrupoAdc1.Name = "txDenomGrupoAdc1"
        Me.txDenomGrupoAdc1.Size = New System.Drawing.Size(233, 20)
        Me.txDenomGrupoAdc1.TabIndex = 16
        Me.txDenomGrupoAdc1.TabStop = False
        Me.txDenomGrupoAdc1.Text = " "
        '
        'txDenomGrupo
        '
        Me.txDenomGrupo.Enabled = False
        Me.txDenomGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenomGrupo.Location = New System.Drawing.Point(40, 180)
        Me.txDenomGrupo.MaxLength = 50
        Me.txDenomGrupo.Name = "txDenomGrupo"
        Me.txDenomGrupo.Size = New System.Drawing.Size(233, 20)
        Me.txDenomGrupo.TabIndex = 8
        Me.txDenomGrupo.TabStop = False
        Me.txDenomGrupo.Text = " "
        '
        'lstAltSalarial
        '
        Me.lstAltSalarial.CheckOnClick = True
        Me.lstAltSalarial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAltSalarial.Location = New System.Drawing.Point(40, 50)
        Me.lstAltSalarial.Name = "lstAltSalarial"
        Me.lstAltSalarial.Size = New System.Drawing.Size(253, 94)
        Me.lstAltSalarial.TabIndex = 34
        '
        'cmdPLst_003
        '
        Me.cmdPLst_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_003.DisabledPicture = CType(resources.GetObject("cmdPLst_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_003.Location = New System.Drawing.Point(276, 299)
        Me.cmdPLst_003.Name = "cmdPLst_003"
        Me.cmdPLst_003.Picture = CType(resources.GetObject("cmdPLst_003.Picture"), System.Drawing.Image)
        Me.cmdPLst_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_003.TabIndex = 23
        Me.cmdPLst_003.Text = "..."
        Me.cmdPLst_003.UseVisualStyleBackColor = False
        '
        'cmdPLst_002
        '
        Me.cmdPLst_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_002.DisabledPicture = CType(resources.GetObject("cmdPLst_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_002.Location = New System.Drawing.Point(276, 259)
        Me.cmdPLst_002.Name = "cmdPLst_002"
        Me.cmdPLst_002.Picture = CType(resources.GetObject("cmdPLst_002.Picture"), System.Drawing.Image)
        Me.cmdPLst_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_002.TabIndex = 20
        Me.cmdPLst_002.Text = "..."
        Me.cmdPLst_002.UseVisualStyleBackColor = False
        '
        'cmdPLst_001
        '
        Me.cmdPLst_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_001.DisabledPicture = CType(resources.GetObject("cmdPLst_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_001.Location = New System.Drawing.Point(276, 219)
        Me.cmdPLst_001.Name = "cmdPLst_001"
        Me.cmdPLst_001.Picture = CType(resources.GetObject("cmdPLst_001.Picture"), System.Drawing.Image)
        Me.cmdPLst_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_001.TabIndex = 17
        Me.cmdPLst_001.Text = "..."
        Me.cmdPLst_001.UseVisualStyleBackColor = False
        '
        'cmdPLst_000
        '
        Me.cmdPLst_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPLst_000.DisabledPicture = CType(resources.GetObject("cmdPLst_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPLst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPLst_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPLst_000.Location = New System.Drawing.Point(276, 179)
        Me.cmdPLst_000.Name = "cmdPLst_000"
        Me.cmdPLst_000.Picture = CType(resources.GetObject("cmdPLst_000.Picture"), System.Drawing.Image)
        Me.cmdPLst_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPLst_000.TabIndex = 7
        Me.cmdPLst_000.Text = "..."
        Me.cmdPLst_000.UseVisualStyleBackColor = False
        '
        'opRel_001
        '
        Me.opRel_001.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_001.Location = New System.Drawing.Point(12, 147)
        Me.opRel_001.Name = "opRel_001"
        Me.opRel_001.Size = New System.Drawing.Size(213, 16)
        Me.opRel_001.TabIndex = 2
        Me.opRel_001.TabStop = True
        Me.opRel_001.Text = "Ficha de Anotações/Atualizações CTPS"
        Me.opRel_001.UseVisualStyleBackColor = False
        '
        'opRel_000
        '
        Me.opRel_000.BackColor = System.Drawing.SystemColors.Control
        Me.opRel_000.Checked = True
        Me.opRel_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opRel_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opRel_000.Location = New System.Drawing.Point(12, 16)
        Me.opRel_000.Name = "opRel_000"
        Me.opRel_000.Size = New System.Drawing.Size(173, 17)
        Me.opRel_000.TabIndex = 1
        Me.opRel_000.TabStop = True
        Me.opRel_000.Text = "Histórico Salarial/Gratificações"
        Me.opRel_000.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(37, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(237, 13)
        Me.Label1.TabIndex = 35
        Me.Label1.Text = "Selecione Opcionalmente as Alterações Salariais"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(38, 284)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(202, 13)
        Me.Label5.TabIndex = 24
        Me.Label5.Text = "Grupo de Rubricas Adicional 3 (Opcional)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(38, 244)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(202, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Grupo de Rubricas Adicional 2 (Opcional)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(38, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(202, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Grupo de Rubricas Adicional 1 (Opcional)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(38, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(198, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Grupo de Rubricas Contribuição Sindical"
        '
        'f77HistoricoSalImprime
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(321, 602)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkQbrFil)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.chkQbrLot)
        Me.Controls.Add(Me.Check1)
        Me.Controls.Add(Me.Frame3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(152, 142)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f77HistoricoSalImprime"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Histórico Salarial"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents chkQbrFil As VBLibrary.VB6CheckBox
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_003 As VBLibrary.VB6OptionButton
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_004 As VBLibrary.VB6CommandButton
    Public WithEvents optOpc_004 As VBLibrary.VB6OptionButton
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents txeDtDoc As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDtDocF As VBLibrary.VB6MaskEdBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents chkQbrLot As VBLibrary.VB6CheckBox
    Public WithEvents Check1 As VBLibrary.VB6CheckBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents lblTitulo As VBLibrary.VB6Label
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents lstAltSalarial As VBLibrary.VB6CheckedListBox
    Public WithEvents cmdPLst_003 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomGrupoAdc3 As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_002 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomGrupoAdc2 As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txDenomGrupoAdc1 As VBLibrary.VB6TextBox
    Public WithEvents txDenomGrupo As VBLibrary.VB6TextBox
    Public WithEvents cmdPLst_000 As VBLibrary.VB6CommandButton
    Public WithEvents opRel_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRel_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
End Class
