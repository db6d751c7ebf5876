<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class f76ReajTabSalarial
    Inherits VBLibrary.VB6Form

    'Form esta substituindo o m?todo Dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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

    'OBSERVA??O: o procedimento a seguir ? exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'O uso do editor de c?digo n?o ? poss?vel.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReajTabSalarial))
        Me.Command1 = New VBLibrary.VB6CommandButton()
        Me.Frame1 = New VBLibrary.VB6Frame()
        Me.txCdIdent = New VBLibrary.VB6TextBox()
        Me.cmdPlist_004 = New VBLibrary.VB6CommandButton()
        Me.txDescr = New VBLibrary.VB6TextBox()
        Me.Label16 = New VBLibrary.VB6Label()
        Me.Label15 = New VBLibrary.VB6Label()
        Me.Label11 = New VBLibrary.VB6Label()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label13 = New VBLibrary.VB6Label()
        Me.Label12 = New VBLibrary.VB6Label()
        Me.PL1 = New CRPLst80.PL()
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton()
        Me.frTAtu = New VBLibrary.VB6Frame()
        Me.cmdPlist_003 = New VBLibrary.VB6CommandButton()
        Me.txVigTabAtual = New VBLibrary.VB6TextBox()
        Me.txNomeTabAtual = New VBLibrary.VB6TextBox()
        Me.txCodTabAtual = New VBLibrary.VB6TextBox()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.optFormaReaj_001 = New VBLibrary.VB6OptionButton()
        Me.optFormaReaj_000 = New VBLibrary.VB6OptionButton()
        Me.chkDissProp = New VBLibrary.VB6CheckBox()
        Me.frTDest = New VBLibrary.VB6Frame()
        Me.cmdPlist_002 = New VBLibrary.VB6CommandButton()
        Me.txCodTabDest = New VBLibrary.VB6TextBox()
        Me.txNomeTabDest = New VBLibrary.VB6TextBox()
        Me.txeVigTabDest = New VBLibrary.VB6MaskEdBox()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.frTOrig = New VBLibrary.VB6Frame()
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton()
        Me.txVigTabOrig = New VBLibrary.VB6TextBox()
        Me.txCodTabOrig = New VBLibrary.VB6TextBox()
        Me.txNomeTabOrig = New VBLibrary.VB6TextBox()
        Me.lblAtiva = New VBLibrary.VB6Label()
        Me.lblBase = New VBLibrary.VB6Label()
        Me.Label14 = New VBLibrary.VB6Label()
        Me.lblGrupoOrigem = New VBLibrary.VB6Label()
        Me.Label10 = New VBLibrary.VB6Label()
        Me.Label8 = New VBLibrary.VB6Label()
        Me.Label7 = New VBLibrary.VB6Label()
        Me.chkDissidio = New VBLibrary.VB6CheckBox()
        Me.txCodSind = New VBLibrary.VB6TextBox()
        Me.cmdOpcArred = New VBLibrary.VB6CommandButton()
        Me.cmdVisualiza = New VBLibrary.VB6CommandButton()
        Me.cmdTabFx = New VBLibrary.VB6CommandButton()
        Me.cmdEfetiva = New VBLibrary.VB6CommandButton()
        Me.cmdReajusta = New VBLibrary.VB6CommandButton()
        Me.txPercent = New VBLibrary.VB6TextBox()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.pnlParam4 = New VBLibrary.VB6Label()
        Me.lblSindicato = New VBLibrary.VB6Label()
        Me.Label9 = New VBLibrary.VB6Label()
        Me.Frame1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frTAtu.SuspendLayout()
        Me.frTDest.SuspendLayout()
        Me.frTOrig.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(337, 388)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(153, 22)
        Me.Command1.TabIndex = 53
        Me.Command1.Text = "Exclui Cálculos de Reajuste"
        Me.ToolTip1.SetToolTip(Me.Command1, "Todos os cálculos de reajuste serão excluídos.")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txCdIdent)
        Me.Frame1.Controls.Add(Me.cmdPlist_004)
        Me.Frame1.Controls.Add(Me.txDescr)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(4, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(485, 69)
        Me.Frame1.TabIndex = 46
        Me.Frame1.TabStop = False
        '
        'txCdIdent
        '
        Me.txCdIdent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCdIdent.Location = New System.Drawing.Point(8, 28)
        Me.txCdIdent.MaxLength = 10
        Me.txCdIdent.Name = "txCdIdent"
        Me.txCdIdent.Size = New System.Drawing.Size(81, 20)
        Me.txCdIdent.TabIndex = 49
        '
        'cmdPlist_004
        '
        Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_004.Location = New System.Drawing.Point(91, 27)
        Me.cmdPlist_004.Name = "cmdPlist_004"
        Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
        Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_004.TabIndex = 48
        Me.cmdPlist_004.Text = "..."
        Me.cmdPlist_004.UseVisualStyleBackColor = False
        '
        'txDescr
        '
        Me.txDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescr.Location = New System.Drawing.Point(116, 28)
        Me.txDescr.MaxLength = 50
        Me.txDescr.Name = "txDescr"
        Me.txDescr.Size = New System.Drawing.Size(361, 20)
        Me.txDescr.TabIndex = 47
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(5, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(68, 13)
        Me.Label16.TabIndex = 52
        Me.Label16.Text = "Identificação"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(113, 12)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(55, 13)
        Me.Label15.TabIndex = 51
        Me.Label15.Text = "Descrição"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(8, 52)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(445, 13)
        Me.Label11.TabIndex = 50
        Me.Label11.Text = "Informe uma identificação para o reajuste ou busque uma  para a visualização ou e" &
    "fetivação."
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label13)
        Me.Picture1.Controls.Add(Me.Label12)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(498, 49)
        Me.Picture1.TabIndex = 38
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(8, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(181, 13)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Reajuste sobre Tabela Salarial"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(24, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(317, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "Rotina de reajuste de Tabela Salarial e efetivação dos resultados."
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(32, 512)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 54
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(112, 183)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 2
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'frTAtu
        '
        Me.frTAtu.BackColor = System.Drawing.SystemColors.Control
        Me.frTAtu.Controls.Add(Me.cmdPlist_003)
        Me.frTAtu.Controls.Add(Me.txVigTabAtual)
        Me.frTAtu.Controls.Add(Me.txNomeTabAtual)
        Me.frTAtu.Controls.Add(Me.txCodTabAtual)
        Me.frTAtu.Controls.Add(Me.Label4)
        Me.frTAtu.Controls.Add(Me.Label5)
        Me.frTAtu.Controls.Add(Me.Label6)
        Me.frTAtu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTAtu.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTAtu.Location = New System.Drawing.Point(8, 444)
        Me.frTAtu.Name = "frTAtu"
        Me.frTAtu.Size = New System.Drawing.Size(481, 61)
        Me.frTAtu.TabIndex = 31
        Me.frTAtu.TabStop = False
        Me.frTAtu.Text = "Tabela Atual (não sofre reajuste)"
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.DisabledPicture = CType(resources.GetObject("cmdPlist_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(88, 31)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 11
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'txVigTabAtual
        '
        Me.txVigTabAtual.Enabled = False
        Me.txVigTabAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVigTabAtual.Location = New System.Drawing.Point(120, 32)
        Me.txVigTabAtual.Name = "txVigTabAtual"
        Me.txVigTabAtual.Size = New System.Drawing.Size(81, 20)
        Me.txVigTabAtual.TabIndex = 34
        '
        'txNomeTabAtual
        '
        Me.txNomeTabAtual.Enabled = False
        Me.txNomeTabAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeTabAtual.Location = New System.Drawing.Point(220, 32)
        Me.txNomeTabAtual.Name = "txNomeTabAtual"
        Me.txNomeTabAtual.Size = New System.Drawing.Size(249, 20)
        Me.txNomeTabAtual.TabIndex = 33
        '
        'txCodTabAtual
        '
        Me.txCodTabAtual.Enabled = False
        Me.txCodTabAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTabAtual.Location = New System.Drawing.Point(12, 32)
        Me.txCodTabAtual.Name = "txCodTabAtual"
        Me.txCodTabAtual.Size = New System.Drawing.Size(73, 20)
        Me.txCodTabAtual.TabIndex = 32
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(118, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Vigência"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(217, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 36
        Me.Label5.Text = "Denominação"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(9, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(40, 13)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Código"
        '
        'optFormaReaj_001
        '
        Me.optFormaReaj_001.BackColor = System.Drawing.SystemColors.Control
        Me.optFormaReaj_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormaReaj_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormaReaj_001.Location = New System.Drawing.Point(12, 420)
        Me.optFormaReaj_001.Name = "optFormaReaj_001"
        Me.optFormaReaj_001.Size = New System.Drawing.Size(128, 17)
        Me.optFormaReaj_001.TabIndex = 16
        Me.optFormaReaj_001.TabStop = True
        Me.optFormaReaj_001.Text = "Por faixa de valores"
        Me.optFormaReaj_001.UseVisualStyleBackColor = False
        '
        'optFormaReaj_000
        '
        Me.optFormaReaj_000.BackColor = System.Drawing.SystemColors.Control
        Me.optFormaReaj_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormaReaj_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormaReaj_000.Location = New System.Drawing.Point(12, 392)
        Me.optFormaReaj_000.Name = "optFormaReaj_000"
        Me.optFormaReaj_000.Size = New System.Drawing.Size(124, 17)
        Me.optFormaReaj_000.TabIndex = 15
        Me.optFormaReaj_000.TabStop = True
        Me.optFormaReaj_000.Text = "Percentual único"
        Me.optFormaReaj_000.UseVisualStyleBackColor = False
        '
        'chkDissProp
        '
        Me.chkDissProp.BackColor = System.Drawing.SystemColors.Control
        Me.chkDissProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDissProp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDissProp.Location = New System.Drawing.Point(88, 164)
        Me.chkDissProp.Name = "chkDissProp"
        Me.chkDissProp.Size = New System.Drawing.Size(165, 17)
        Me.chkDissProp.TabIndex = 1
        Me.chkDissProp.Text = "Efetua cálculo proporcional"
        Me.chkDissProp.UseVisualStyleBackColor = False
        '
        'frTDest
        '
        Me.frTDest.BackColor = System.Drawing.SystemColors.Control
        Me.frTDest.Controls.Add(Me.cmdPlist_002)
        Me.frTDest.Controls.Add(Me.txCodTabDest)
        Me.frTDest.Controls.Add(Me.txNomeTabDest)
        Me.frTDest.Controls.Add(Me.txeVigTabDest)
        Me.frTDest.Controls.Add(Me.Label1)
        Me.frTDest.Controls.Add(Me.Label2)
        Me.frTDest.Controls.Add(Me.Label3)
        Me.frTDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTDest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTDest.Location = New System.Drawing.Point(8, 324)
        Me.frTDest.Name = "frTDest"
        Me.frTDest.Size = New System.Drawing.Size(481, 59)
        Me.frTDest.TabIndex = 27
        Me.frTDest.TabStop = False
        Me.frTDest.Text = "Tabela Destino (reajustada - usada para efetivação)"
        '
        'cmdPlist_002
        '
        Me.cmdPlist_002.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_002.DisabledPicture = CType(resources.GetObject("cmdPlist_002.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_002.Location = New System.Drawing.Point(88, 31)
        Me.cmdPlist_002.Name = "cmdPlist_002"
        Me.cmdPlist_002.Picture = CType(resources.GetObject("cmdPlist_002.Picture"), System.Drawing.Image)
        Me.cmdPlist_002.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_002.TabIndex = 5
        Me.cmdPlist_002.Text = "..."
        Me.cmdPlist_002.UseVisualStyleBackColor = False
        '
        'txCodTabDest
        '
        Me.txCodTabDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTabDest.Location = New System.Drawing.Point(12, 32)
        Me.txCodTabDest.MaxLength = 8
        Me.txCodTabDest.Name = "txCodTabDest"
        Me.txCodTabDest.Size = New System.Drawing.Size(73, 20)
        Me.txCodTabDest.TabIndex = 4
        '
        'txNomeTabDest
        '
        Me.txNomeTabDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeTabDest.Location = New System.Drawing.Point(220, 32)
        Me.txNomeTabDest.Name = "txNomeTabDest"
        Me.txNomeTabDest.Size = New System.Drawing.Size(249, 20)
        Me.txNomeTabDest.TabIndex = 7
        '
        'txeVigTabDest
        '
        Me.txeVigTabDest.ClipMode = VBLibrary.MSMask.ClipModeConstants.ExcludeLiterals
        Me.txeVigTabDest.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeVigTabDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeVigTabDest.HidePromptOnLeave = True
        Me.txeVigTabDest.Location = New System.Drawing.Point(120, 32)
        Me.txeVigTabDest.Mask = "##/##/####"
        Me.txeVigTabDest.Name = "txeVigTabDest"
        Me.txeVigTabDest.ResetOnPrompt = False
        Me.txeVigTabDest.ResetOnSpace = False
        Me.txeVigTabDest.Size = New System.Drawing.Size(81, 20)
        Me.txeVigTabDest.TabIndex = 6
        Me.txeVigTabDest.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(10, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 30
        Me.Label1.Text = "Código"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(217, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Denominação"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(117, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(48, 13)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Vigência"
        '
        'frTOrig
        '
        Me.frTOrig.BackColor = System.Drawing.SystemColors.Control
        Me.frTOrig.Controls.Add(Me.cmdPlist_001)
        Me.frTOrig.Controls.Add(Me.txVigTabOrig)
        Me.frTOrig.Controls.Add(Me.txCodTabOrig)
        Me.frTOrig.Controls.Add(Me.txNomeTabOrig)
        Me.frTOrig.Controls.Add(Me.lblAtiva)
        Me.frTOrig.Controls.Add(Me.lblBase)
        Me.frTOrig.Controls.Add(Me.Label14)
        Me.frTOrig.Controls.Add(Me.lblGrupoOrigem)
        Me.frTOrig.Controls.Add(Me.Label10)
        Me.frTOrig.Controls.Add(Me.Label8)
        Me.frTOrig.Controls.Add(Me.Label7)
        Me.frTOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTOrig.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTOrig.Location = New System.Drawing.Point(8, 208)
        Me.frTOrig.Name = "frTOrig"
        Me.frTOrig.Size = New System.Drawing.Size(481, 109)
        Me.frTOrig.TabIndex = 20
        Me.frTOrig.TabStop = False
        Me.frTOrig.Text = "Tabela Origem (base do reajuste)"
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.DisabledPicture = CType(resources.GetObject("cmdPlist_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(88, 31)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 3
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'txVigTabOrig
        '
        Me.txVigTabOrig.BackColor = System.Drawing.Color.White
        Me.txVigTabOrig.Enabled = False
        Me.txVigTabOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVigTabOrig.Location = New System.Drawing.Point(120, 32)
        Me.txVigTabOrig.Name = "txVigTabOrig"
        Me.txVigTabOrig.Size = New System.Drawing.Size(81, 20)
        Me.txVigTabOrig.TabIndex = 23
        '
        'txCodTabOrig
        '
        Me.txCodTabOrig.BackColor = System.Drawing.Color.White
        Me.txCodTabOrig.Enabled = False
        Me.txCodTabOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTabOrig.ForeColor = System.Drawing.Color.Black
        Me.txCodTabOrig.Location = New System.Drawing.Point(12, 32)
        Me.txCodTabOrig.Name = "txCodTabOrig"
        Me.txCodTabOrig.Size = New System.Drawing.Size(73, 20)
        Me.txCodTabOrig.TabIndex = 22
        '
        'txNomeTabOrig
        '
        Me.txNomeTabOrig.Enabled = False
        Me.txNomeTabOrig.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNomeTabOrig.Location = New System.Drawing.Point(220, 32)
        Me.txNomeTabOrig.Name = "txNomeTabOrig"
        Me.txNomeTabOrig.Size = New System.Drawing.Size(249, 20)
        Me.txNomeTabOrig.TabIndex = 21
        '
        'lblAtiva
        '
        Me.lblAtiva.BackColor = System.Drawing.SystemColors.Control
        Me.lblAtiva.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblAtiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAtiva.ForeColor = System.Drawing.Color.Red
        Me.lblAtiva.Location = New System.Drawing.Point(388, 84)
        Me.lblAtiva.Name = "lblAtiva"
        Me.lblAtiva.Size = New System.Drawing.Size(81, 17)
        Me.lblAtiva.TabIndex = 45
        Me.lblAtiva.Text = "Tabela ATIVA"
        '
        'lblBase
        '
        Me.lblBase.BackColor = System.Drawing.SystemColors.Control
        Me.lblBase.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBase.ForeColor = System.Drawing.Color.Blue
        Me.lblBase.Location = New System.Drawing.Point(100, 84)
        Me.lblBase.Name = "lblBase"
        Me.lblBase.Size = New System.Drawing.Size(101, 19)
        Me.lblBase.TabIndex = 43
        Me.lblBase.Text = "Base"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 86)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Base dos Valores"
        '
        'lblGrupoOrigem
        '
        Me.lblGrupoOrigem.BackColor = System.Drawing.SystemColors.Control
        Me.lblGrupoOrigem.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.lblGrupoOrigem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGrupoOrigem.ForeColor = System.Drawing.Color.Blue
        Me.lblGrupoOrigem.Location = New System.Drawing.Point(12, 60)
        Me.lblGrupoOrigem.Name = "lblGrupoOrigem"
        Me.lblGrupoOrigem.Size = New System.Drawing.Size(457, 19)
        Me.lblGrupoOrigem.TabIndex = 41
        Me.lblGrupoOrigem.Text = "grupo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(217, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Denominação"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(118, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Vigência"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(9, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Código"
        '
        'chkDissidio
        '
        Me.chkDissidio.BackColor = System.Drawing.SystemColors.Control
        Me.chkDissidio.Checked = True
        Me.chkDissidio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDissidio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDissidio.Location = New System.Drawing.Point(8, 164)
        Me.chkDissidio.Name = "chkDissidio"
        Me.chkDissidio.Size = New System.Drawing.Size(65, 16)
        Me.chkDissidio.TabIndex = 0
        Me.chkDissidio.Text = "Dissídio"
        Me.chkDissidio.UseVisualStyleBackColor = False
        '
        'txCodSind
        '
        Me.txCodSind.Enabled = False
        Me.txCodSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodSind.Location = New System.Drawing.Point(72, 184)
        Me.txCodSind.Name = "txCodSind"
        Me.txCodSind.Size = New System.Drawing.Size(37, 20)
        Me.txCodSind.TabIndex = 19
        '
        'cmdOpcArred
        '
        Me.cmdOpcArred.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpcArred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpcArred.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpcArred.Location = New System.Drawing.Point(380, 416)
        Me.cmdOpcArred.Name = "cmdOpcArred"
        Me.cmdOpcArred.Size = New System.Drawing.Size(110, 22)
        Me.cmdOpcArred.TabIndex = 10
        Me.cmdOpcArred.Text = "&Arredondamento"
        Me.cmdOpcArred.UseVisualStyleBackColor = False
        '
        'cmdVisualiza
        '
        Me.cmdVisualiza.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVisualiza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVisualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVisualiza.Location = New System.Drawing.Point(340, 516)
        Me.cmdVisualiza.Name = "cmdVisualiza"
        Me.cmdVisualiza.Size = New System.Drawing.Size(73, 22)
        Me.cmdVisualiza.TabIndex = 13
        Me.cmdVisualiza.Text = "&Visualiza"
        Me.cmdVisualiza.UseVisualStyleBackColor = False
        '
        'cmdTabFx
        '
        Me.cmdTabFx.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTabFx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTabFx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTabFx.Location = New System.Drawing.Point(144, 419)
        Me.cmdTabFx.Name = "cmdTabFx"
        Me.cmdTabFx.Size = New System.Drawing.Size(85, 22)
        Me.cmdTabFx.TabIndex = 9
        Me.cmdTabFx.Text = "Faixas"
        Me.cmdTabFx.UseVisualStyleBackColor = False
        '
        'cmdEfetiva
        '
        Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEfetiva.Location = New System.Drawing.Point(416, 516)
        Me.cmdEfetiva.Name = "cmdEfetiva"
        Me.cmdEfetiva.Size = New System.Drawing.Size(73, 22)
        Me.cmdEfetiva.TabIndex = 14
        Me.cmdEfetiva.Text = "&Efetiva"
        Me.cmdEfetiva.UseVisualStyleBackColor = False
        '
        'cmdReajusta
        '
        Me.cmdReajusta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReajusta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReajusta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReajusta.Location = New System.Drawing.Point(264, 516)
        Me.cmdReajusta.Name = "cmdReajusta"
        Me.cmdReajusta.Size = New System.Drawing.Size(73, 22)
        Me.cmdReajusta.TabIndex = 12
        Me.cmdReajusta.Text = "&Reajusta"
        Me.cmdReajusta.UseVisualStyleBackColor = False
        '
        'txPercent
        '
        Me.txPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPercent.Location = New System.Drawing.Point(144, 392)
        Me.txPercent.MaxLength = 8
        Me.txPercent.Multiline = True
        Me.txPercent.Name = "txPercent"
        Me.txPercent.Size = New System.Drawing.Size(85, 19)
        Me.txPercent.TabIndex = 8
        Me.txPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(498, 39)
        Me.CRTBAR1.TabIndex = 54
        '
        'pnlParam4
        '
        Me.pnlParam4.BackColor = System.Drawing.SystemColors.Control
        Me.pnlParam4.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.pnlParam4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlParam4.ForeColor = System.Drawing.Color.Blue
        Me.pnlParam4.Location = New System.Drawing.Point(276, 164)
        Me.pnlParam4.Name = "pnlParam4"
        Me.pnlParam4.Size = New System.Drawing.Size(213, 17)
        Me.pnlParam4.TabIndex = 44
        '
        'lblSindicato
        '
        Me.lblSindicato.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.lblSindicato.AutoSize = True
        Me.lblSindicato.BackColor = System.Drawing.SystemColors.Window
        Me.lblSindicato.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblSindicato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSindicato.ForeColor = System.Drawing.Color.Blue
        Me.lblSindicato.Location = New System.Drawing.Point(140, 188)
        Me.lblSindicato.Name = "lblSindicato"
        Me.lblSindicato.Size = New System.Drawing.Size(51, 13)
        Me.lblSindicato.TabIndex = 17
        Me.lblSindicato.Text = "Sindicato"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(18, 187)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(51, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Sindicato"
        '
        'f76ReajTabSalarial
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(498, 550)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdPlist_000)
        Me.Controls.Add(Me.frTAtu)
        Me.Controls.Add(Me.optFormaReaj_001)
        Me.Controls.Add(Me.optFormaReaj_000)
        Me.Controls.Add(Me.chkDissProp)
        Me.Controls.Add(Me.frTDest)
        Me.Controls.Add(Me.frTOrig)
        Me.Controls.Add(Me.chkDissidio)
        Me.Controls.Add(Me.txCodSind)
        Me.Controls.Add(Me.cmdOpcArred)
        Me.Controls.Add(Me.cmdVisualiza)
        Me.Controls.Add(Me.cmdTabFx)
        Me.Controls.Add(Me.cmdEfetiva)
        Me.Controls.Add(Me.cmdReajusta)
        Me.Controls.Add(Me.txPercent)
        Me.Controls.Add(Me.pnlParam4)
        Me.Controls.Add(Me.lblSindicato)
        Me.Controls.Add(Me.Label9)
        Me.HelpContextID = 30203200
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(85, 65)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ReajTabSalarial"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reajustes"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frTAtu.ResumeLayout(False)
        Me.frTAtu.PerformLayout()
        Me.frTDest.ResumeLayout(False)
        Me.frTDest.PerformLayout()
        Me.frTOrig.ResumeLayout(False)
        Me.frTOrig.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txCdIdent As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_004 As VBLibrary.VB6CommandButton
    Public WithEvents txDescr As VBLibrary.VB6TextBox
    Public WithEvents Label16 As VBLibrary.VB6Label
    Public WithEvents Label15 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents frTAtu As VBLibrary.VB6Frame
    Public WithEvents cmdPlist_003 As VBLibrary.VB6CommandButton
    Public WithEvents txVigTabAtual As VBLibrary.VB6TextBox
    Public WithEvents txNomeTabAtual As VBLibrary.VB6TextBox
    Public WithEvents txCodTabAtual As VBLibrary.VB6TextBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents optFormaReaj_001 As VBLibrary.VB6OptionButton
    Public WithEvents optFormaReaj_000 As VBLibrary.VB6OptionButton
    Public WithEvents chkDissProp As VBLibrary.VB6CheckBox
    Public WithEvents frTDest As VBLibrary.VB6Frame
    Public WithEvents cmdPlist_002 As VBLibrary.VB6CommandButton
    Public WithEvents txCodTabDest As VBLibrary.VB6TextBox
    Public WithEvents txNomeTabDest As VBLibrary.VB6TextBox
    Public WithEvents txeVigTabDest As VBLibrary.VB6MaskEdBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents frTOrig As VBLibrary.VB6Frame
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents txVigTabOrig As VBLibrary.VB6TextBox
    Public WithEvents txCodTabOrig As VBLibrary.VB6TextBox
    Public WithEvents txNomeTabOrig As VBLibrary.VB6TextBox
    Public WithEvents lblAtiva As VBLibrary.VB6Label
    Public WithEvents lblBase As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents lblGrupoOrigem As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents chkDissidio As VBLibrary.VB6CheckBox
    Public WithEvents txCodSind As VBLibrary.VB6TextBox
    Public WithEvents cmdOpcArred As VBLibrary.VB6CommandButton
    Public WithEvents cmdVisualiza As VBLibrary.VB6CommandButton
    Public WithEvents cmdTabFx As VBLibrary.VB6CommandButton
    Public WithEvents cmdEfetiva As VBLibrary.VB6CommandButton
    Public WithEvents cmdReajusta As VBLibrary.VB6CommandButton
    Public WithEvents txPercent As VBLibrary.VB6TextBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents pnlParam4 As VBLibrary.VB6Label
    Public WithEvents lblSindicato As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
End Class
