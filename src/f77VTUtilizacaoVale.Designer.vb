<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77VTUtilizacaoVale
    Inherits VBLibrary.VB6Form

    'Descartar substituições de formulário para limpar a lista de componentes.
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

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' OBSERVAÇÃO: o procedimento a seguir é exigido pelo Windows Form Designer
    ' Pode ser modificado usando o Windows Form Designer.  
    ' Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77VTUtilizacaoVale))
		Me.picOk = New VBLibrary.VB6PictureBox
		Me.frFolhaBenef = New VBLibrary.VB6Frame
		Me.grCot = New VBLibrary.VB6MSFlexGrid
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label13 = New VBLibrary.VB6Label
		Me.Label12 = New VBLibrary.VB6Label
		Me.chkSetIndiv = New VBLibrary.VB6CheckBox
		Me.Frame4 = New VBLibrary.VB6Frame
		Me.txPrestF = New VBLibrary.VB6TextBox
		Me.cmdPlst_001 = New VBLibrary.VB6CommandButton
		Me.txPrestI = New VBLibrary.VB6TextBox
		Me.cmdPlst_000 = New VBLibrary.VB6CommandButton
		Me.Label9 = New VBLibrary.VB6Label
		Me.Label11 = New VBLibrary.VB6Label
		Me.Frame6 = New VBLibrary.VB6Frame
		Me.cmdPlst_003 = New VBLibrary.VB6CommandButton
		Me.txNomeLotacaoF = New VBLibrary.VB6TextBox
		Me.txNomeLotacao = New VBLibrary.VB6TextBox
		Me.cmdPlst_002 = New VBLibrary.VB6CommandButton
		Me.Label10 = New VBLibrary.VB6Label
		Me.Label8 = New VBLibrary.VB6Label
		Me.Frame5 = New VBLibrary.VB6Frame
		Me.cbTpPess = New VBLibrary.VB6ComboBox
		Me.cbFilial = New VBLibrary.VB6ComboBox
		Me.Label6 = New VBLibrary.VB6Label
		Me.Label7 = New VBLibrary.VB6Label
		Me.chkTpPessoa = New VBLibrary.VB6CheckBox
		Me.PL1 = New CRPLst80.PL
		Me.frOpcao = New VBLibrary.VB6Frame
		Me.optOpc_000 = New VBLibrary.VB6OptionButton
		Me.optOpc_001 = New VBLibrary.VB6OptionButton
		Me.optOpc_002 = New VBLibrary.VB6OptionButton
		Me.Frame3 = New VBLibrary.VB6Frame
		Me.cmdPlst_004 = New VBLibrary.VB6CommandButton
		Me.txLinhaCompl = New VBLibrary.VB6TextBox
		Me.opTpVale_001 = New VBLibrary.VB6OptionButton
		Me.opTpVale_000 = New VBLibrary.VB6OptionButton
		Me.Label2 = New VBLibrary.VB6Label
		Me.frIntervalo = New VBLibrary.VB6Frame
		Me.txeDataFinal = New VBLibrary.VB6MaskEdBox
		Me.txeDataInicio = New VBLibrary.VB6MaskEdBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.Label5 = New VBLibrary.VB6Label
		Me.Frame2 = New VBLibrary.VB6Frame
		Me.opRes_001 = New VBLibrary.VB6OptionButton
		Me.opRes_000 = New VBLibrary.VB6OptionButton
		Me.Frame1 = New VBLibrary.VB6Frame
		Me.cmdFolhas = New VBLibrary.VB6CommandButton
		Me.opCrtApur_003 = New VBLibrary.VB6OptionButton
		Me.opCrtApur_002 = New VBLibrary.VB6OptionButton
		Me.chkFerias = New VBLibrary.VB6CheckBox
		Me.txNroDias = New VBLibrary.VB6TextBox
		Me.opCrtApur_001 = New VBLibrary.VB6OptionButton
		Me.opCrtApur_000 = New VBLibrary.VB6OptionButton
		Me.Label4 = New VBLibrary.VB6Label
		Me.cmdImprime = New VBLibrary.VB6CommandButton
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		CType(Me.picOk, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frFolhaBenef.SuspendLayout()
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.Frame5.SuspendLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.frOpcao.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.frIntervalo.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'picOk
		'
		Me.picOk.Appearance = 0
		Me.picOk.BackColor = System.Drawing.SystemColors.Window
		Me.picOk.BackgroundImage = CType(resources.GetObject("picOk.BackgroundImage"), System.Drawing.Image)
		Me.picOk.BorderStyle = 1
		Me.picOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.picOk.ForeColor = System.Drawing.SystemColors.WindowText
		Me.picOk.Location = New System.Drawing.Point(596, 476)
		Me.picOk.Name = "picOk"
		Me.picOk.Size = New System.Drawing.Size(25, 17)
		Me.picOk.TabIndex = 56
        Me.picOk.Visible = False
		'
		'frFolhaBenef
		'
		Me.frFolhaBenef.BackColor = System.Drawing.SystemColors.Control
		Me.frFolhaBenef.Controls.Add(Me.grCot)
		Me.frFolhaBenef.Enabled = False
		Me.frFolhaBenef.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frFolhaBenef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frFolhaBenef.Location = New System.Drawing.Point(236, 296)
		Me.frFolhaBenef.Name = "frFolhaBenef"
		Me.frFolhaBenef.Size = New System.Drawing.Size(519, 129)
		Me.frFolhaBenef.TabIndex = 53
		Me.frFolhaBenef.TabStop = False
		Me.frFolhaBenef.Text = "Folhas de Benefícios (Assinale as folhas a serem processadas - Busca rubrica com v" & _
			"ínculo DiasVTrans)"
		'
		'grCot
		'
		Me.grCot.AllowBigSelection = False
		Me.grCot.AllowUserResizing = 1
		Me.grCot.Appearance = 0
		Me.grCot.BackColorBkg = System.Drawing.Color.Empty
		Me.grCot.BackColorFixed = System.Drawing.Color.Empty
		Me.grCot.BackColorSel = System.Drawing.Color.Empty
		Me.grCot.BorderStyle = 0
		Me.grCot.Cols = 6
		Me.grCot.FixedCols = 0
		Me.grCot.FocusRect = 2
		Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
		Me.grCot.ForeColorSel = System.Drawing.Color.Empty
		Me.grCot.FormatString = Nothing
		Me.grCot.GridColor = System.Drawing.Color.Empty
		Me.grCot.GridColorFixed = System.Drawing.Color.Empty
		Me.grCot.GridLines = 0
		Me.grCot.GridLinesFixed = 0
		Me.grCot.GridLineWidth = 0
		Me.grCot.HighLight = 2
		Me.grCot.Location = New System.Drawing.Point(18, 16)
		Me.grCot.Name = "grCot"
		Me.grCot.Redraw = False
		Me.grCot.Rows = 3
		Me.grCot.Size = New System.Drawing.Size(486, 105)
		Me.grCot.TabIndex = 54
		Me.grCot.WordWrap = True
		'
		'Picture1
		'
		Me.Picture1.AutoRedraw = True
		Me.Picture1.AutoSize = True
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = 1
		Me.Picture1.Controls.Add(Me.Label13)
		Me.Picture1.Controls.Add(Me.Label12)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(761, 49)
		Me.Picture1.TabIndex = 48
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.BackStyle = 0
		Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(8, 4)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(175, 13)
		Me.Label13.TabIndex = 50
		Me.Label13.Text = "Utilização de Vale Transporte"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.BackStyle = 0
		Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(24, 24)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(205, 13)
		Me.Label12.TabIndex = 49
		Me.Label12.Text = " Relatório de utilização do vale transporte."
		'
		'chkSetIndiv
		'
		Me.chkSetIndiv.BackColor = System.Drawing.SystemColors.Control
		Me.chkSetIndiv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSetIndiv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSetIndiv.Location = New System.Drawing.Point(184, 480)
		Me.chkSetIndiv.Name = "chkSetIndiv"
		Me.chkSetIndiv.Size = New System.Drawing.Size(240, 17)
		Me.chkSetIndiv.TabIndex = 47
		Me.chkSetIndiv.Text = "Ignora marcação individual de passagens"
		Me.ToolTip1.SetToolTip(Me.chkSetIndiv, "Despreza o assinalamento individual de passagens realizado no Cadastro de Pessoal" & _
				".")
		Me.chkSetIndiv.UseVisualStyleBackColor = False
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.txPrestF)
		Me.Frame4.Controls.Add(Me.cmdPlst_001)
		Me.Frame4.Controls.Add(Me.txPrestI)
		Me.Frame4.Controls.Add(Me.cmdPlst_000)
		Me.Frame4.Controls.Add(Me.Label9)
		Me.Frame4.Controls.Add(Me.Label11)
		Me.Frame4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(456, 168)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Size = New System.Drawing.Size(299, 73)
		Me.Frame4.TabIndex = 40
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Fornecedores de Serviço"
		'
		'txPrestF
		'
		Me.txPrestF.Enabled = False
		Me.txPrestF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txPrestF.Location = New System.Drawing.Point(44, 44)
        Me.txPrestF.MaxLength = 17
		Me.txPrestF.Name = "txPrestF"
		Me.txPrestF.Size = New System.Drawing.Size(219, 20)
		Me.txPrestF.TabIndex = 44
		'
		'cmdPlst_001
		'
		Me.cmdPlst_001.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_001.Location = New System.Drawing.Point(267, 43)
		Me.cmdPlst_001.Name = "cmdPlst_001"
		Me.cmdPlst_001.Picture = CType(resources.GetObject("cmdPlst_001.Picture"), System.Drawing.Image)
		Me.cmdPlst_001.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_001.TabIndex = 43
		Me.cmdPlst_001.Text = "..."
		Me.cmdPlst_001.UseVisualStyleBackColor = False
		'
		'txPrestI
		'
		Me.txPrestI.Enabled = False
		Me.txPrestI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txPrestI.Location = New System.Drawing.Point(44, 20)
        Me.txPrestI.MaxLength = 17
		Me.txPrestI.Name = "txPrestI"
		Me.txPrestI.Size = New System.Drawing.Size(219, 20)
		Me.txPrestI.TabIndex = 42
		'
		'cmdPlst_000
		'
		Me.cmdPlst_000.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_000.Location = New System.Drawing.Point(267, 19)
		Me.cmdPlst_000.Name = "cmdPlst_000"
		Me.cmdPlst_000.Picture = CType(resources.GetObject("cmdPlst_000.Picture"), System.Drawing.Image)
		Me.cmdPlst_000.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_000.TabIndex = 41
		Me.cmdPlst_000.Text = "..."
		Me.cmdPlst_000.UseVisualStyleBackColor = False
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.BackStyle = 0
		Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(12, 47)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(29, 13)
		Me.Label9.TabIndex = 46
		Me.Label9.Text = "Final"
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.BackStyle = 0
		Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(7, 23)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(34, 13)
		Me.Label11.TabIndex = 45
		Me.Label11.Text = "Inicial"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.cmdPlst_003)
		Me.Frame6.Controls.Add(Me.txNomeLotacaoF)
		Me.Frame6.Controls.Add(Me.txNomeLotacao)
		Me.Frame6.Controls.Add(Me.cmdPlst_002)
		Me.Frame6.Controls.Add(Me.Label10)
		Me.Frame6.Controls.Add(Me.Label8)
		Me.Frame6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(456, 92)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Size = New System.Drawing.Size(299, 73)
		Me.Frame6.TabIndex = 33
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Lotação"
		'
		'cmdPlst_003
		'
		Me.cmdPlst_003.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_003.Location = New System.Drawing.Point(267, 43)
		Me.cmdPlst_003.Name = "cmdPlst_003"
		Me.cmdPlst_003.Picture = CType(resources.GetObject("cmdPlst_003.Picture"), System.Drawing.Image)
		Me.cmdPlst_003.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_003.TabIndex = 37
		Me.cmdPlst_003.Text = "..."
		Me.cmdPlst_003.UseVisualStyleBackColor = False
		'
		'txNomeLotacaoF
		'
		Me.txNomeLotacaoF.Enabled = False
		Me.txNomeLotacaoF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeLotacaoF.Location = New System.Drawing.Point(44, 44)
		Me.txNomeLotacaoF.Name = "txNomeLotacaoF"
		Me.txNomeLotacaoF.Size = New System.Drawing.Size(219, 20)
		Me.txNomeLotacaoF.TabIndex = 36
		'
		'txNomeLotacao
		'
		Me.txNomeLotacao.Enabled = False
		Me.txNomeLotacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNomeLotacao.Location = New System.Drawing.Point(44, 20)
		Me.txNomeLotacao.Name = "txNomeLotacao"
		Me.txNomeLotacao.Size = New System.Drawing.Size(219, 20)
		Me.txNomeLotacao.TabIndex = 35
		'
		'cmdPlst_002
		'
		Me.cmdPlst_002.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_002.Location = New System.Drawing.Point(267, 19)
		Me.cmdPlst_002.Name = "cmdPlst_002"
		Me.cmdPlst_002.Picture = CType(resources.GetObject("cmdPlst_002.Picture"), System.Drawing.Image)
		Me.cmdPlst_002.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_002.TabIndex = 34
		Me.cmdPlst_002.Text = "..."
		Me.cmdPlst_002.UseVisualStyleBackColor = False
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.BackStyle = 0
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(12, 47)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(29, 13)
		Me.Label10.TabIndex = 39
		Me.Label10.Text = "Final"
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.BackStyle = 0
		Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(7, 23)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(34, 13)
		Me.Label8.TabIndex = 38
		Me.Label8.Text = "Inicial"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(Me.cbTpPess)
		Me.Frame5.Controls.Add(Me.cbFilial)
		Me.Frame5.Controls.Add(Me.Label6)
		Me.Frame5.Controls.Add(Me.Label7)
		Me.Frame5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(8, 92)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Size = New System.Drawing.Size(437, 73)
		Me.Frame5.TabIndex = 28
		Me.Frame5.TabStop = False
		'
		'cbTpPess
		'
		Me.cbTpPess.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbTpPess.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cbTpPess.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbTpPess.Location = New System.Drawing.Point(100, 16)
		Me.cbTpPess.Name = "cbTpPess"
		Me.cbTpPess.Size = New System.Drawing.Size(325, 21)
		Me.cbTpPess.Style = 2
		Me.cbTpPess.TabIndex = 30
		'
		'cbFilial
		'
		Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cbFilial.Location = New System.Drawing.Point(44, 44)
		Me.cbFilial.Name = "cbFilial"
		Me.cbFilial.Size = New System.Drawing.Size(381, 21)
		Me.cbFilial.Style = 2
		Me.cbFilial.TabIndex = 29
		'
		'Label6
		'
		Me.Label6.Appearance = 0
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Window
		Me.Label6.BackStyle = 0
		Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label6.Location = New System.Drawing.Point(12, 18)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(81, 13)
		Me.Label6.TabIndex = 32
		Me.Label6.Text = "Tipo de Pessoa"
		'
		'Label7
		'
		Me.Label7.Appearance = 0
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Window
		Me.Label7.BackStyle = 0
		Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label7.Location = New System.Drawing.Point(12, 47)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(27, 13)
		Me.Label7.TabIndex = 31
		Me.Label7.Text = "Filial"
		'
		'chkTpPessoa
		'
		Me.chkTpPessoa.BackColor = System.Drawing.SystemColors.Control
		Me.chkTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTpPessoa.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTpPessoa.Location = New System.Drawing.Point(8, 480)
		Me.chkTpPessoa.Name = "chkTpPessoa"
		Me.chkTpPessoa.Size = New System.Drawing.Size(168, 17)
		Me.chkTpPessoa.TabIndex = 25
		Me.chkTpPessoa.Text = "Todos os Tipos de Pessoa"
		Me.chkTpPessoa.UseVisualStyleBackColor = False
		'
		'PL1
		'
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(536, 472)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 57
		'
		'frOpcao
		'
		Me.frOpcao.BackColor = System.Drawing.SystemColors.Control
		Me.frOpcao.Controls.Add(Me.optOpc_000)
		Me.frOpcao.Controls.Add(Me.optOpc_001)
		Me.frOpcao.Controls.Add(Me.optOpc_002)
		Me.frOpcao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frOpcao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frOpcao.Location = New System.Drawing.Point(8, 432)
		Me.frOpcao.Name = "frOpcao"
		Me.frOpcao.Size = New System.Drawing.Size(506, 37)
		Me.frOpcao.TabIndex = 24
		Me.frOpcao.TabStop = False
		Me.frOpcao.Text = "Opções de Emissão"
		'
		'optOpc_000
		'
		Me.optOpc_000.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_000.Location = New System.Drawing.Point(17, 15)
		Me.optOpc_000.Name = "optOpc_000"
		Me.optOpc_000.Size = New System.Drawing.Size(97, 17)
		Me.optOpc_000.TabIndex = 3
		Me.optOpc_000.TabStop = True
		Me.optOpc_000.Text = "&Empresa"
		Me.optOpc_000.UseVisualStyleBackColor = False
		'
		'optOpc_001
		'
		Me.optOpc_001.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_001.Location = New System.Drawing.Point(153, 15)
		Me.optOpc_001.Name = "optOpc_001"
		Me.optOpc_001.Size = New System.Drawing.Size(127, 17)
		Me.optOpc_001.TabIndex = 21
		Me.optOpc_001.TabStop = True
		Me.optOpc_001.Text = "&Filial Específica"
		Me.optOpc_001.UseVisualStyleBackColor = False
		'
		'optOpc_002
		'
		Me.optOpc_002.BackColor = System.Drawing.SystemColors.Control
		Me.optOpc_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOpc_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOpc_002.Location = New System.Drawing.Point(317, 15)
		Me.optOpc_002.Name = "optOpc_002"
		Me.optOpc_002.Size = New System.Drawing.Size(147, 17)
		Me.optOpc_002.TabIndex = 22
		Me.optOpc_002.TabStop = True
		Me.optOpc_002.Text = "Lotação Específica"
		Me.optOpc_002.UseVisualStyleBackColor = False
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.cmdPlst_004)
		Me.Frame3.Controls.Add(Me.txLinhaCompl)
		Me.Frame3.Controls.Add(Me.opTpVale_001)
		Me.Frame3.Controls.Add(Me.opTpVale_000)
		Me.Frame3.Controls.Add(Me.Label2)
		Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(8, 168)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Size = New System.Drawing.Size(437, 73)
		Me.Frame3.TabIndex = 16
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Tipo de Vale"
		'
		'cmdPlst_004
		'
		Me.cmdPlst_004.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPlst_004.Enabled = False
		Me.cmdPlst_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPlst_004.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPlst_004.Location = New System.Drawing.Point(405, 39)
		Me.cmdPlst_004.Name = "cmdPlst_004"
		Me.cmdPlst_004.Picture = CType(resources.GetObject("cmdPlst_004.Picture"), System.Drawing.Image)
		Me.cmdPlst_004.Size = New System.Drawing.Size(24, 22)
		Me.cmdPlst_004.TabIndex = 23
		Me.cmdPlst_004.Text = "..."
		Me.cmdPlst_004.UseVisualStyleBackColor = False
		'
		'txLinhaCompl
		'
		Me.txLinhaCompl.Enabled = False
		Me.txLinhaCompl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txLinhaCompl.Location = New System.Drawing.Point(108, 40)
		Me.txLinhaCompl.Name = "txLinhaCompl"
		Me.txLinhaCompl.Size = New System.Drawing.Size(293, 20)
		Me.txLinhaCompl.TabIndex = 19
		'
		'opTpVale_001
		'
		Me.opTpVale_001.BackColor = System.Drawing.SystemColors.Control
		Me.opTpVale_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpVale_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpVale_001.Location = New System.Drawing.Point(13, 41)
		Me.opTpVale_001.Name = "opTpVale_001"
		Me.opTpVale_001.Size = New System.Drawing.Size(93, 17)
		Me.opTpVale_001.TabIndex = 18
		Me.opTpVale_001.TabStop = True
		Me.opTpVale_001.Text = "Complementar"
		Me.opTpVale_001.UseVisualStyleBackColor = False
		'
		'opTpVale_000
		'
		Me.opTpVale_000.BackColor = System.Drawing.SystemColors.Control
		Me.opTpVale_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opTpVale_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opTpVale_000.Location = New System.Drawing.Point(13, 20)
		Me.opTpVale_000.Name = "opTpVale_000"
		Me.opTpVale_000.Size = New System.Drawing.Size(65, 17)
		Me.opTpVale_000.TabIndex = 17
		Me.opTpVale_000.TabStop = True
		Me.opTpVale_000.Text = "Normal"
		Me.opTpVale_000.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.BackStyle = 0
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.Color.Blue
		Me.Label2.Location = New System.Drawing.Point(181, 21)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(89, 13)
		Me.Label2.TabIndex = 20
		Me.Label2.Text = "(Escolha a Linha)"
		'
		'frIntervalo
		'
		Me.frIntervalo.BackColor = System.Drawing.SystemColors.Control
		Me.frIntervalo.Controls.Add(Me.txeDataFinal)
		Me.frIntervalo.Controls.Add(Me.txeDataInicio)
		Me.frIntervalo.Controls.Add(Me.Label3)
		Me.frIntervalo.Controls.Add(Me.Label1)
		Me.frIntervalo.Controls.Add(Me.Label5)
		Me.frIntervalo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frIntervalo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frIntervalo.Location = New System.Drawing.Point(8, 244)
		Me.frIntervalo.Name = "frIntervalo"
		Me.frIntervalo.Size = New System.Drawing.Size(747, 45)
		Me.frIntervalo.TabIndex = 12
		Me.frIntervalo.TabStop = False
		Me.frIntervalo.Text = "Período de Referência"
		'
		'txeDataFinal
		'
		Me.txeDataFinal.AllowPromptAsInput = False
		Me.txeDataFinal.ClipMode = 1
		Me.txeDataFinal.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataFinal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataFinal.HidePromptOnLeave = True
		Me.txeDataFinal.Location = New System.Drawing.Point(184, 20)
		Me.txeDataFinal.Name = "txeDataFinal"
		Me.txeDataFinal.ResetOnPrompt = False
		Me.txeDataFinal.ResetOnSpace = False
		Me.txeDataFinal.Size = New System.Drawing.Size(81, 20)
		Me.txeDataFinal.TabIndex = 1
		Me.txeDataFinal.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'txeDataInicio
		'
		Me.txeDataInicio.AllowPromptAsInput = False
		Me.txeDataInicio.ClipMode = 1
		Me.txeDataInicio.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
		Me.txeDataInicio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txeDataInicio.HidePromptOnLeave = True
		Me.txeDataInicio.Location = New System.Drawing.Point(64, 20)
		Me.txeDataInicio.Name = "txeDataInicio"
		Me.txeDataInicio.ResetOnPrompt = False
		Me.txeDataInicio.ResetOnSpace = False
		Me.txeDataInicio.Size = New System.Drawing.Size(81, 20)
		Me.txeDataInicio.TabIndex = 0
		Me.txeDataInicio.TextMaskFormat = System.Windows.Forms.MaskFormat.IncludePromptAndLiterals
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = 0
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(158, 23)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(23, 13)
		Me.Label3.TabIndex = 15
		Me.Label3.Text = "Fim"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = 0
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(27, 23)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(34, 13)
		Me.Label1.TabIndex = 14
		Me.Label1.Text = "Início"
		'
		'Label5
		'
		Me.Label5.Appearance = 0
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Window
		Me.Label5.BackStyle = 0
		Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.Color.Blue
		Me.Label5.Location = New System.Drawing.Point(284, 22)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(318, 13)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "(Em caso de complemento deve corresponder ao período original)"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.opRes_001)
		Me.Frame2.Controls.Add(Me.opRes_000)
		Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(520, 432)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Size = New System.Drawing.Size(235, 37)
		Me.Frame2.TabIndex = 9
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Resumos por:"
		'
		'opRes_001
		'
		Me.opRes_001.BackColor = System.Drawing.SystemColors.Control
		Me.opRes_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRes_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRes_001.Location = New System.Drawing.Point(116, 15)
		Me.opRes_001.Name = "opRes_001"
		Me.opRes_001.Size = New System.Drawing.Size(102, 17)
		Me.opRes_001.TabIndex = 11
		Me.opRes_001.TabStop = True
		Me.opRes_001.Text = "&Lotação"
		Me.opRes_001.UseVisualStyleBackColor = False
		'
		'opRes_000
		'
		Me.opRes_000.BackColor = System.Drawing.SystemColors.Control
		Me.opRes_000.Checked = True
		Me.opRes_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opRes_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opRes_000.Location = New System.Drawing.Point(24, 15)
		Me.opRes_000.Name = "opRes_000"
		Me.opRes_000.Size = New System.Drawing.Size(82, 17)
		Me.opRes_000.TabIndex = 10
		Me.opRes_000.TabStop = True
		Me.opRes_000.Text = "&Filial"
		Me.opRes_000.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.cmdFolhas)
		Me.Frame1.Controls.Add(Me.opCrtApur_003)
		Me.Frame1.Controls.Add(Me.opCrtApur_002)
		Me.Frame1.Controls.Add(Me.chkFerias)
		Me.Frame1.Controls.Add(Me.txNroDias)
		Me.Frame1.Controls.Add(Me.opCrtApur_001)
		Me.Frame1.Controls.Add(Me.opCrtApur_000)
		Me.Frame1.Controls.Add(Me.Label4)
		Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(8, 296)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Size = New System.Drawing.Size(221, 129)
		Me.Frame1.TabIndex = 4
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Critério de Apuração"
		'
		'cmdFolhas
		'
		Me.cmdFolhas.BackColor = System.Drawing.SystemColors.Control
		Me.cmdFolhas.Enabled = False
		Me.cmdFolhas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdFolhas.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdFolhas.Location = New System.Drawing.Point(144, 103)
		Me.cmdFolhas.Name = "cmdFolhas"
		Me.cmdFolhas.Size = New System.Drawing.Size(69, 22)
		Me.cmdFolhas.TabIndex = 55
		Me.cmdFolhas.Text = "Folhas"
		Me.cmdFolhas.UseVisualStyleBackColor = False
		'
		'opCrtApur_003
		'
		Me.opCrtApur_003.BackColor = System.Drawing.SystemColors.Control
		Me.opCrtApur_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opCrtApur_003.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opCrtApur_003.Location = New System.Drawing.Point(16, 104)
		Me.opCrtApur_003.Name = "opCrtApur_003"
		Me.opCrtApur_003.Size = New System.Drawing.Size(129, 17)
		Me.opCrtApur_003.TabIndex = 52
		Me.opCrtApur_003.TabStop = True
		Me.opCrtApur_003.Text = "Folha de Benefícios"
		Me.opCrtApur_003.UseVisualStyleBackColor = False
		'
		'opCrtApur_002
		'
		Me.opCrtApur_002.BackColor = System.Drawing.SystemColors.Control
		Me.opCrtApur_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opCrtApur_002.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opCrtApur_002.Location = New System.Drawing.Point(16, 76)
		Me.opCrtApur_002.Name = "opCrtApur_002"
		Me.opCrtApur_002.Size = New System.Drawing.Size(173, 17)
		Me.opCrtApur_002.TabIndex = 27
		Me.opCrtApur_002.TabStop = True
		Me.opCrtApur_002.Text = "Dias Vl. Transp. Cad. Horários"
		Me.opCrtApur_002.UseVisualStyleBackColor = False
		'
		'chkFerias
		'
		Me.chkFerias.BackColor = System.Drawing.SystemColors.Control
		Me.chkFerias.Checked = True
		Me.chkFerias.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkFerias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkFerias.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkFerias.Location = New System.Drawing.Point(98, 24)
		Me.chkFerias.Name = "chkFerias"
		Me.chkFerias.Size = New System.Drawing.Size(120, 17)
		Me.chkFerias.TabIndex = 26
		Me.chkFerias.Text = "Férias Proporcional"
		Me.chkFerias.UseVisualStyleBackColor = False
		'
		'txNroDias
		'
		Me.txNroDias.Enabled = False
		Me.txNroDias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txNroDias.Location = New System.Drawing.Point(164, 48)
        Me.txNroDias.MaxLength = 2
		Me.txNroDias.Name = "txNroDias"
		Me.txNroDias.Size = New System.Drawing.Size(37, 20)
		Me.txNroDias.TabIndex = 7
		'
		'opCrtApur_001
		'
		Me.opCrtApur_001.BackColor = System.Drawing.SystemColors.Control
		Me.opCrtApur_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opCrtApur_001.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opCrtApur_001.Location = New System.Drawing.Point(16, 49)
		Me.opCrtApur_001.Name = "opCrtApur_001"
		Me.opCrtApur_001.Size = New System.Drawing.Size(89, 17)
		Me.opCrtApur_001.TabIndex = 6
		Me.opCrtApur_001.TabStop = True
		Me.opCrtApur_001.Text = "Qtde Dias Fixo"
		Me.opCrtApur_001.UseVisualStyleBackColor = False
		'
		'opCrtApur_000
		'
		Me.opCrtApur_000.BackColor = System.Drawing.SystemColors.Control
		Me.opCrtApur_000.Checked = True
		Me.opCrtApur_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.opCrtApur_000.ForeColor = System.Drawing.SystemColors.ControlText
		Me.opCrtApur_000.Location = New System.Drawing.Point(16, 24)
		Me.opCrtApur_000.Name = "opCrtApur_000"
		Me.opCrtApur_000.Size = New System.Drawing.Size(79, 16)
		Me.opCrtApur_000.TabIndex = 5
		Me.opCrtApur_000.TabStop = True
		Me.opCrtApur_000.Text = "Calendário"
		Me.opCrtApur_000.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.Appearance = 0
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Window
		Me.Label4.BackStyle = 0
		Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Label4.Location = New System.Drawing.Point(110, 51)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(51, 13)
		Me.Label4.TabIndex = 8
		Me.Label4.Text = "Nro. Dias"
		'
		'cmdImprime
		'
		Me.cmdImprime.BackColor = System.Drawing.SystemColors.Control
		Me.cmdImprime.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdImprime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdImprime.Location = New System.Drawing.Point(436, 474)
		Me.cmdImprime.Name = "cmdImprime"
		Me.cmdImprime.Size = New System.Drawing.Size(79, 22)
		Me.cmdImprime.TabIndex = 2
		Me.cmdImprime.Text = "&Imprime"
		Me.cmdImprime.UseVisualStyleBackColor = False
		Me.cmdImprime.Visible = False
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = 1
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(761, 39)
		Me.CRTBAR1.TabIndex = 51
		'
		'f77VTUtilizacaoVale
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = 1
		Me.ClientSize = New System.Drawing.Size(761, 507)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.picOk)
		Me.Controls.Add(Me.frFolhaBenef)
		Me.Controls.Add(Me.chkSetIndiv)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Frame6)
		Me.Controls.Add(Me.Frame5)
		Me.Controls.Add(Me.chkTpPessoa)
		Me.Controls.Add(Me.PL1)
		Me.Controls.Add(Me.frOpcao)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.frIntervalo)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.cmdImprime)
		Me.HelpContextID = 30303000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(27, 61)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f77VTUtilizacaoVale"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Utilização de Vale Transporte"
		CType(Me.picOk, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frFolhaBenef.ResumeLayout(False)
		CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.frOpcao.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.frIntervalo.ResumeLayout(False)
		Me.frIntervalo.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents picOk As VBLibrary.VB6PictureBox
	Public WithEvents frFolhaBenef As VBLibrary.VB6Frame
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label12 As VBLibrary.VB6Label
	Public WithEvents chkSetIndiv As VBLibrary.VB6CheckBox
    Public WithEvents Frame4 As VBLibrary.VB6Frame
    Public WithEvents txPrestF As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_001 As VBLibrary.VB6CommandButton
    Public WithEvents txPrestI As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_000 As VBLibrary.VB6CommandButton
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents Frame6 As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_003 As VBLibrary.VB6CommandButton
    Public WithEvents txNomeLotacaoF As VBLibrary.VB6TextBox
    Public WithEvents txNomeLotacao As VBLibrary.VB6TextBox
    Public WithEvents cmdPlst_002 As VBLibrary.VB6CommandButton
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Frame5 As VBLibrary.VB6Frame
    Public WithEvents cbTpPess As VBLibrary.VB6ComboBox
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents chkTpPessoa As VBLibrary.VB6CheckBox
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents frOpcao As VBLibrary.VB6Frame
    Public WithEvents optOpc_000 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_001 As VBLibrary.VB6OptionButton
    Public WithEvents optOpc_002 As VBLibrary.VB6OptionButton
    Public WithEvents Frame3 As VBLibrary.VB6Frame
    Public WithEvents cmdPlst_004 As VBLibrary.VB6CommandButton
    Public WithEvents txLinhaCompl As VBLibrary.VB6TextBox
    Public WithEvents opTpVale_001 As VBLibrary.VB6OptionButton
    Public WithEvents opTpVale_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents frIntervalo As VBLibrary.VB6Frame
    Public WithEvents txeDataFinal As VBLibrary.VB6MaskEdBox
    Public WithEvents txeDataInicio As VBLibrary.VB6MaskEdBox
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Frame2 As VBLibrary.VB6Frame
    Public WithEvents opRes_001 As VBLibrary.VB6OptionButton
    Public WithEvents opRes_000 As VBLibrary.VB6OptionButton
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents cmdFolhas As VBLibrary.VB6CommandButton
    Public WithEvents opCrtApur_003 As VBLibrary.VB6OptionButton
    Public WithEvents opCrtApur_002 As VBLibrary.VB6OptionButton
    Public WithEvents chkFerias As VBLibrary.VB6CheckBox
    Public WithEvents txNroDias As VBLibrary.VB6TextBox
    Public WithEvents opCrtApur_001 As VBLibrary.VB6OptionButton
    Public WithEvents opCrtApur_000 As VBLibrary.VB6OptionButton
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents cmdImprime As VBLibrary.VB6CommandButton
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public cmdPlst As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
	Public optOpc As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opTpVale As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opRes As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public opCrtApur As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
End Class
