<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ReajIndependente
    Inherits VBLibrary.VB6Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents opHistR615 As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents opConcAvo As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents cmdPlist As VBLibrary.VB6ControlArray(Of VBLibrary.VB6CommandButton)
    Public WithEvents optFormaReaj As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReajIndependente))
        Me.chkAdicDif = New VBLibrary.VB6CheckBox
        Me.frHistR615 = New VBLibrary.VB6Frame
        Me.opHistR615_001 = New VBLibrary.VB6OptionButton
        Me.opHistR615_000 = New VBLibrary.VB6OptionButton
        Me.frConcAvo = New VBLibrary.VB6Frame
        Me.opConcAvo_001 = New VBLibrary.VB6OptionButton
        Me.opConcAvo_000 = New VBLibrary.VB6OptionButton
        Me.cmdExcluiReajSelec = New VBLibrary.VB6CommandButton
        Me.chkPerVar = New VBLibrary.VB6CheckBox
        Me.chkSalAtual = New VBLibrary.VB6CheckBox
        Me.Command1 = New VBLibrary.VB6CommandButton
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txDescr = New VBLibrary.VB6TextBox
        Me.cmdPlist_004 = New VBLibrary.VB6CommandButton
        Me.txCdIdent = New VBLibrary.VB6TextBox
        Me.Label12 = New VBLibrary.VB6Label
        Me.Label13 = New VBLibrary.VB6Label
        Me.Label11 = New VBLibrary.VB6Label
        Me.PL1 = New CRPLst80.PL
        Me.cmdPlist_003 = New VBLibrary.VB6CommandButton
        Me.txTpSal = New VBLibrary.VB6TextBox
        Me.chkOpcaoTpSal = New VBLibrary.VB6CheckBox
        Me.lbIdentif = New VBLibrary.VB6Frame
        Me.txHistAdmissao = New VBLibrary.VB6TextBox
        Me.cmdPlist_001 = New VBLibrary.VB6CommandButton
        Me.cmdPlist_000 = New VBLibrary.VB6CommandButton
        Me.txeDtDissidio = New VBLibrary.VB6MaskEdBox
        Me.txHistDissidio = New VBLibrary.VB6TextBox
        Me.lblAdmissao = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.lblHist = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.chkDissProp = New VBLibrary.VB6CheckBox
        Me.chkDissidio = New VBLibrary.VB6CheckBox
        Me.chkOpcaoFil = New VBLibrary.VB6CheckBox
        Me.optFormaReaj_001 = New VBLibrary.VB6OptionButton
        Me.optFormaReaj_000 = New VBLibrary.VB6OptionButton
        Me.txeDataReajuste = New VBLibrary.VB6MaskEdBox
        Me.cmdEfetiva = New VBLibrary.VB6CommandButton
        Me.cmdVisualiza = New VBLibrary.VB6CommandButton
        Me.cmdOpcArred = New VBLibrary.VB6CommandButton
        Me.txPercent = New VBLibrary.VB6TextBox
        Me.cmdTabFx = New VBLibrary.VB6CommandButton
        Me.cmdReajusta = New VBLibrary.VB6CommandButton
        Me.cbFilial = New VBLibrary.VB6ComboBox
        Me.txeDataAdmissao = New VBLibrary.VB6MaskEdBox
        Me.SSTab1 = New VBLibrary.VB6SSTab
        Me.SSTab1_TabPage0 = New System.Windows.Forms.TabPage
        Me.chkOpcaoSind = New VBLibrary.VB6CheckBox
        Me.frSind = New VBLibrary.VB6Frame
        Me.lstSind = New VBLibrary.VB6ListBox
        Me.SSTab1_TabPage1 = New System.Windows.Forms.TabPage
        Me.chkOpcaoLotac = New VBLibrary.VB6CheckBox
        Me.frLotac = New VBLibrary.VB6Frame
        Me.lstLotac = New VBLibrary.VB6ListBox
        Me.SSTab1_TabPage2 = New System.Windows.Forms.TabPage
        Me.frTipoPessoa = New VBLibrary.VB6Frame
        Me.lstTpPes = New VBLibrary.VB6CheckedListBox
        Me.chkOpcaoTpPessoa = New VBLibrary.VB6CheckBox
        Me.SSTab1_TabPage3 = New System.Windows.Forms.TabPage
        Me.chkOpcaoCargo = New VBLibrary.VB6CheckBox
        Me.frCargo = New VBLibrary.VB6Frame
        Me.lstCargo = New VBLibrary.VB6ListBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.txeDataAltOriginal = New VBLibrary.VB6MaskEdBox
        Me.lblDataAltOriginal = New VBLibrary.VB6Label
        Me.Label14 = New VBLibrary.VB6Label
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.Shape1 = New VBLibrary.VB6Shape
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.frHistR615.SuspendLayout()
        Me.frConcAvo.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lbIdentif.SuspendLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SSTab1.SuspendLayout()
        Me.SSTab1_TabPage0.SuspendLayout()
        Me.frSind.SuspendLayout()
        Me.SSTab1_TabPage1.SuspendLayout()
        Me.frLotac.SuspendLayout()
        Me.SSTab1_TabPage2.SuspendLayout()
        Me.frTipoPessoa.SuspendLayout()
        Me.SSTab1_TabPage3.SuspendLayout()
        Me.frCargo.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkAdicDif
        '
        Me.chkAdicDif.BackColor = System.Drawing.SystemColors.Control
        Me.chkAdicDif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdicDif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdicDif.Location = New System.Drawing.Point(8, 313)
        Me.chkAdicDif.Name = "chkAdicDif"
        Me.chkAdicDif.Size = New System.Drawing.Size(407, 16)
        Me.chkAdicDif.TabIndex = 70
        Me.chkAdicDif.Text = "Adicionar acréscimo do cálculo do reajuste salarial ao salário atual."
        Me.chkAdicDif.UseVisualStyleBackColor = False
        '
        'frHistR615
        '
        Me.frHistR615.BackColor = System.Drawing.SystemColors.Control
        Me.frHistR615.Controls.Add(Me.opHistR615_001)
        Me.frHistR615.Controls.Add(Me.opHistR615_000)
        Me.frHistR615.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frHistR615.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frHistR615.Location = New System.Drawing.Point(8, 176)
        Me.frHistR615.Name = "frHistR615"
        Me.frHistR615.Size = New System.Drawing.Size(300, 41)
        Me.frHistR615.TabIndex = 67
        Me.frHistR615.TabStop = False
        Me.frHistR615.Text = "Base de Cálculo Histórico ou Rubrica 615"
        '
        'opHistR615_001
        '
        Me.opHistR615_001.BackColor = System.Drawing.SystemColors.Control
        Me.opHistR615_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opHistR615_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opHistR615_001.Location = New System.Drawing.Point(117, 18)
        Me.opHistR615_001.Name = "opHistR615_001"
        Me.opHistR615_001.Size = New System.Drawing.Size(180, 17)
        Me.opHistR615_001.TabIndex = 69
        Me.opHistR615_001.TabStop = True
        Me.opHistR615_001.Text = "Rubrica 615 Compet. Reajuste"
        Me.opHistR615_001.UseVisualStyleBackColor = False
        '
        'opHistR615_000
        '
        Me.opHistR615_000.BackColor = System.Drawing.SystemColors.Control
        Me.opHistR615_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opHistR615_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opHistR615_000.Location = New System.Drawing.Point(5, 18)
        Me.opHistR615_000.Name = "opHistR615_000"
        Me.opHistR615_000.Size = New System.Drawing.Size(110, 17)
        Me.opHistR615_000.TabIndex = 68
        Me.opHistR615_000.TabStop = True
        Me.opHistR615_000.Text = "Histórico Salarial"
        Me.opHistR615_000.UseVisualStyleBackColor = False
        '
        'frConcAvo
        '
        Me.frConcAvo.BackColor = System.Drawing.SystemColors.Control
        Me.frConcAvo.Controls.Add(Me.opConcAvo_001)
        Me.frConcAvo.Controls.Add(Me.opConcAvo_000)
        Me.frConcAvo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frConcAvo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frConcAvo.Location = New System.Drawing.Point(312, 176)
        Me.frConcAvo.Name = "frConcAvo"
        Me.frConcAvo.Size = New System.Drawing.Size(257, 42)
        Me.frConcAvo.TabIndex = 64
        Me.frConcAvo.TabStop = False
        Me.frConcAvo.Text = "Concessão de Avo"
        '
        'opConcAvo_001
        '
        Me.opConcAvo_001.BackColor = System.Drawing.SystemColors.Control
        Me.opConcAvo_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opConcAvo_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opConcAvo_001.Location = New System.Drawing.Point(145, 18)
        Me.opConcAvo_001.Name = "opConcAvo_001"
        Me.opConcAvo_001.Size = New System.Drawing.Size(110, 17)
        Me.opConcAvo_001.TabIndex = 66
        Me.opConcAvo_001.TabStop = True
        Me.opConcAvo_001.Text = "1 Dia Trabalhado"
        Me.opConcAvo_001.UseVisualStyleBackColor = False
        '
        'opConcAvo_000
        '
        Me.opConcAvo_000.BackColor = System.Drawing.SystemColors.Control
        Me.opConcAvo_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opConcAvo_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opConcAvo_000.Location = New System.Drawing.Point(9, 18)
        Me.opConcAvo_000.Name = "opConcAvo_000"
        Me.opConcAvo_000.Size = New System.Drawing.Size(132, 17)
        Me.opConcAvo_000.TabIndex = 65
        Me.opConcAvo_000.TabStop = True
        Me.opConcAvo_000.Text = "15 Dias Trabalhados"
        Me.opConcAvo_000.UseVisualStyleBackColor = False
        '
        'cmdExcluiReajSelec
        '
        Me.cmdExcluiReajSelec.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExcluiReajSelec.Enabled = False
        Me.cmdExcluiReajSelec.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExcluiReajSelec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExcluiReajSelec.Location = New System.Drawing.Point(480, 109)
        Me.cmdExcluiReajSelec.Name = "cmdExcluiReajSelec"
        Me.cmdExcluiReajSelec.Size = New System.Drawing.Size(94, 37)
        Me.cmdExcluiReajSelec.TabIndex = 61
        Me.cmdExcluiReajSelec.Text = "Exclui Reajuste Selecionado"
        Me.ToolTip1.SetToolTip(Me.cmdExcluiReajSelec, "O cálculo de reajuste selecionado será excluído.")
        Me.cmdExcluiReajSelec.UseVisualStyleBackColor = False
        '
        'chkPerVar
        '
        Me.chkPerVar.BackColor = System.Drawing.SystemColors.Control
        Me.chkPerVar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPerVar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPerVar.Location = New System.Drawing.Point(439, 156)
        Me.chkPerVar.Name = "chkPerVar"
        Me.chkPerVar.Size = New System.Drawing.Size(137, 17)
        Me.chkPerVar.TabIndex = 46
        Me.chkPerVar.Text = "Percentuais Variáveis"
        Me.ToolTip1.SetToolTip(Me.chkPerVar, "Utilizado quando os percentuais de reajuste entre um avo e outro não são constant" & _
                "es, obrigando que os valores sejam determinados em tabelas.")
        Me.chkPerVar.UseVisualStyleBackColor = False
        '
        'chkSalAtual
        '
        Me.chkSalAtual.BackColor = System.Drawing.SystemColors.Control
        Me.chkSalAtual.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSalAtual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSalAtual.Location = New System.Drawing.Point(93, 156)
        Me.chkSalAtual.Name = "chkSalAtual"
        Me.chkSalAtual.Size = New System.Drawing.Size(207, 16)
        Me.chkSalAtual.TabIndex = 44
        Me.chkSalAtual.Text = "Salário atual como base de cálculo"
        Me.chkSalAtual.UseVisualStyleBackColor = False
        '
        'Command1
        '
        Me.Command1.BackColor = System.Drawing.SystemColors.Control
        Me.Command1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Command1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Command1.Location = New System.Drawing.Point(332, 552)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(159, 22)
        Me.Command1.TabIndex = 43
        Me.Command1.Text = "Exclui Cálculos de Reajuste"
        Me.ToolTip1.SetToolTip(Me.Command1, "Todos os cálculos de reajuste serão excluídos.")
        Me.Command1.UseVisualStyleBackColor = False
        '
        'Picture1
        '
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label6)
        Me.Picture1.Controls.Add(Me.Label8)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(577, 49)
        Me.Picture1.TabIndex = 38
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 4)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(212, 13)
        Me.Label6.TabIndex = 40
        Me.Label6.Text = "Reajuste de Salários Independentes"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(391, 13)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Rotina de reajuste dos salários de Colaboradores com Cargos sem Tabela Salarial"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txDescr)
        Me.Frame1.Controls.Add(Me.cmdPlist_004)
        Me.Frame1.Controls.Add(Me.txCdIdent)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(470, 65)
        Me.Frame1.TabIndex = 33
        Me.Frame1.TabStop = False
        '
        'txDescr
        '
        Me.txDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescr.Location = New System.Drawing.Point(118, 26)
        Me.txDescr.MaxLength = 50
        Me.txDescr.Name = "txDescr"
        Me.txDescr.Size = New System.Drawing.Size(341, 20)
        Me.txDescr.TabIndex = 37
        '
        'cmdPlist_004
        '
        Me.cmdPlist_004.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_004.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_004.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_004.Location = New System.Drawing.Point(91, 25)
        Me.cmdPlist_004.Name = "cmdPlist_004"
        Me.cmdPlist_004.Picture = CType(resources.GetObject("cmdPlist_004.Picture"), System.Drawing.Image)
        Me.cmdPlist_004.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_004.TabIndex = 35
        Me.cmdPlist_004.Text = "..."
        Me.cmdPlist_004.UseVisualStyleBackColor = False
        '
        'txCdIdent
        '
        Me.txCdIdent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCdIdent.Location = New System.Drawing.Point(7, 26)
        Me.txCdIdent.MaxLength = 10
        Me.txCdIdent.Name = "txCdIdent"
        Me.txCdIdent.Size = New System.Drawing.Size(81, 20)
        Me.txCdIdent.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(2, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(445, 13)
        Me.Label12.TabIndex = 42
        Me.Label12.Text = "Informe uma identificação para o reajuste ou busque uma  para a visualização ou e" & _
            "fetivação."
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(115, 10)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(55, 13)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Descrição"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(5, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "Identificação"
        '
        'PL1
        '
        Me.PL1.BackColor = System.Drawing.SystemColors.Control
        Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PL1.InvisibleAtRuntime = True
        Me.PL1.KeyPreview = True
        Me.PL1.Location = New System.Drawing.Point(152, 360)
        Me.PL1.Name = "PL1"
        Me.PL1.Size = New System.Drawing.Size(22, 22)
        Me.PL1.TabIndex = 71
        '
        'cmdPlist_003
        '
        Me.cmdPlist_003.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_003.DisabledPicture = CType(resources.GetObject("cmdPlist_003.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_003.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_003.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_003.Location = New System.Drawing.Point(58, 423)
        Me.cmdPlist_003.Name = "cmdPlist_003"
        Me.cmdPlist_003.Picture = CType(resources.GetObject("cmdPlist_003.Picture"), System.Drawing.Image)
        Me.cmdPlist_003.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_003.TabIndex = 24
        Me.cmdPlist_003.Text = "..."
        Me.cmdPlist_003.UseVisualStyleBackColor = False
        '
        'txTpSal
        '
        Me.txTpSal.Enabled = False
        Me.txTpSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txTpSal.Location = New System.Drawing.Point(8, 424)
        Me.txTpSal.Name = "txTpSal"
        Me.txTpSal.Size = New System.Drawing.Size(47, 20)
        Me.txTpSal.TabIndex = 23
        '
        'chkOpcaoTpSal
        '
        Me.chkOpcaoTpSal.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoTpSal.Checked = True
        Me.chkOpcaoTpSal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcaoTpSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoTpSal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoTpSal.Location = New System.Drawing.Point(8, 404)
        Me.chkOpcaoTpSal.Name = "chkOpcaoTpSal"
        Me.chkOpcaoTpSal.Size = New System.Drawing.Size(98, 16)
        Me.chkOpcaoTpSal.TabIndex = 22
        Me.chkOpcaoTpSal.Text = "Tipo Salário"
        Me.chkOpcaoTpSal.UseVisualStyleBackColor = False
        '
        'lbIdentif
        '
        Me.lbIdentif.BackColor = System.Drawing.SystemColors.Control
        Me.lbIdentif.Controls.Add(Me.txHistAdmissao)
        Me.lbIdentif.Controls.Add(Me.cmdPlist_001)
        Me.lbIdentif.Controls.Add(Me.cmdPlist_000)
        Me.lbIdentif.Controls.Add(Me.txeDtDissidio)
        Me.lbIdentif.Controls.Add(Me.txHistDissidio)
        Me.lbIdentif.Controls.Add(Me.lblAdmissao)
        Me.lbIdentif.Controls.Add(Me.Label5)
        Me.lbIdentif.Controls.Add(Me.lblHist)
        Me.lbIdentif.Controls.Add(Me.Label2)
        Me.lbIdentif.Controls.Add(Me.Label3)
        Me.lbIdentif.Controls.Add(Me.Label7)
        Me.lbIdentif.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbIdentif.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbIdentif.Location = New System.Drawing.Point(8, 220)
        Me.lbIdentif.Name = "lbIdentif"
        Me.lbIdentif.Size = New System.Drawing.Size(561, 89)
        Me.lbIdentif.TabIndex = 15
        Me.lbIdentif.TabStop = False
        Me.lbIdentif.Text = "Identifique o dissídio anterior dentro do histórico salarial:"
        '
        'txHistAdmissao
        '
        Me.txHistAdmissao.Enabled = False
        Me.txHistAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHistAdmissao.Location = New System.Drawing.Point(214, 52)
        Me.txHistAdmissao.Name = "txHistAdmissao"
        Me.txHistAdmissao.Size = New System.Drawing.Size(50, 20)
        Me.txHistAdmissao.TabIndex = 27
        '
        'cmdPlist_001
        '
        Me.cmdPlist_001.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_001.DisabledPicture = CType(resources.GetObject("cmdPlist_001.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_001.Location = New System.Drawing.Point(266, 51)
        Me.cmdPlist_001.Name = "cmdPlist_001"
        Me.cmdPlist_001.Picture = CType(resources.GetObject("cmdPlist_001.Picture"), System.Drawing.Image)
        Me.cmdPlist_001.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_001.TabIndex = 26
        Me.cmdPlist_001.Text = "..."
        Me.cmdPlist_001.UseVisualStyleBackColor = False
        '
        'cmdPlist_000
        '
        Me.cmdPlist_000.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlist_000.DisabledPicture = CType(resources.GetObject("cmdPlist_000.DisabledPicture"), System.Drawing.Image)
        Me.cmdPlist_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlist_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlist_000.Location = New System.Drawing.Point(64, 30)
        Me.cmdPlist_000.Name = "cmdPlist_000"
        Me.cmdPlist_000.Picture = CType(resources.GetObject("cmdPlist_000.Picture"), System.Drawing.Image)
        Me.cmdPlist_000.Size = New System.Drawing.Size(24, 22)
        Me.cmdPlist_000.TabIndex = 21
        Me.cmdPlist_000.Text = "..."
        Me.cmdPlist_000.UseVisualStyleBackColor = False
        '
        'txeDtDissidio
        '
        Me.txeDtDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtDissidio.HidePromptOnLeave = True
        Me.txeDtDissidio.Location = New System.Drawing.Point(457, 33)
        Me.txeDtDissidio.Mask = "##/##/####"
        Me.txeDtDissidio.Name = "txeDtDissidio"
        Me.txeDtDissidio.ResetOnPrompt = False
        Me.txeDtDissidio.ResetOnSpace = False
        Me.txeDtDissidio.Size = New System.Drawing.Size(89, 20)
        Me.txeDtDissidio.TabIndex = 19
        Me.txeDtDissidio.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'txHistDissidio
        '
        Me.txHistDissidio.Enabled = False
        Me.txHistDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txHistDissidio.Location = New System.Drawing.Point(12, 31)
        Me.txHistDissidio.Name = "txHistDissidio"
        Me.txHistDissidio.Size = New System.Drawing.Size(50, 20)
        Me.txHistDissidio.TabIndex = 16
        '
        'lblAdmissao
        '
        Me.lblAdmissao.BackColor = System.Drawing.SystemColors.Control
        Me.lblAdmissao.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdmissao.ForeColor = System.Drawing.Color.Blue
        Me.lblAdmissao.Location = New System.Drawing.Point(291, 56)
        Me.lblAdmissao.Name = "lblAdmissao"
        Me.lblAdmissao.Size = New System.Drawing.Size(267, 15)
        Me.lblAdmissao.TabIndex = 28
        Me.lblAdmissao.Text = "Label6"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(194, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Código do histórico salarial de admissão"
        '
        'lblHist
        '
        Me.lblHist.BackColor = System.Drawing.SystemColors.Control
        Me.lblHist.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblHist.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHist.ForeColor = System.Drawing.Color.Blue
        Me.lblHist.Location = New System.Drawing.Point(89, 35)
        Me.lblHist.Name = "lblHist"
        Me.lblHist.Size = New System.Drawing.Size(352, 15)
        Me.lblHist.TabIndex = 20
        Me.lblHist.Text = "Label5"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(9, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 13)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Histórico"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(453, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 13)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Data de Concessão"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Blue
        Me.Label7.Location = New System.Drawing.Point(7, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(435, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "O salário de admissão é utilizado quando a admissão ocorreu em data posterior ao d" & _
            "issídio."
        '
        'chkDissProp
        '
        Me.chkDissProp.BackColor = System.Drawing.SystemColors.Control
        Me.chkDissProp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDissProp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDissProp.Location = New System.Drawing.Point(304, 156)
        Me.chkDissProp.Name = "chkDissProp"
        Me.chkDissProp.Size = New System.Drawing.Size(133, 17)
        Me.chkDissProp.TabIndex = 14
        Me.chkDissProp.Text = "Cálculo proporcional"
        Me.chkDissProp.UseVisualStyleBackColor = False
        '
        'chkDissidio
        '
        Me.chkDissidio.BackColor = System.Drawing.SystemColors.Control
        Me.chkDissidio.Checked = True
        Me.chkDissidio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDissidio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDissidio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDissidio.Location = New System.Drawing.Point(12, 156)
        Me.chkDissidio.Name = "chkDissidio"
        Me.chkDissidio.Size = New System.Drawing.Size(75, 16)
        Me.chkDissidio.TabIndex = 13
        Me.chkDissidio.Text = "Dissídio"
        Me.chkDissidio.UseVisualStyleBackColor = False
        '
        'chkOpcaoFil
        '
        Me.chkOpcaoFil.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoFil.Checked = True
        Me.chkOpcaoFil.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcaoFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoFil.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoFil.Location = New System.Drawing.Point(8, 356)
        Me.chkOpcaoFil.Name = "chkOpcaoFil"
        Me.chkOpcaoFil.Size = New System.Drawing.Size(91, 15)
        Me.chkOpcaoFil.TabIndex = 12
        Me.chkOpcaoFil.Text = "Filial"
        Me.chkOpcaoFil.UseVisualStyleBackColor = False
        '
        'optFormaReaj_001
        '
        Me.optFormaReaj_001.BackColor = System.Drawing.SystemColors.Control
        Me.optFormaReaj_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormaReaj_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormaReaj_001.Location = New System.Drawing.Point(10, 520)
        Me.optFormaReaj_001.Name = "optFormaReaj_001"
        Me.optFormaReaj_001.Size = New System.Drawing.Size(125, 17)
        Me.optFormaReaj_001.TabIndex = 11
        Me.optFormaReaj_001.TabStop = True
        Me.optFormaReaj_001.Text = "Por faixa de valores"
        Me.optFormaReaj_001.UseVisualStyleBackColor = False
        '
        'optFormaReaj_000
        '
        Me.optFormaReaj_000.BackColor = System.Drawing.SystemColors.Control
        Me.optFormaReaj_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFormaReaj_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFormaReaj_000.Location = New System.Drawing.Point(10, 496)
        Me.optFormaReaj_000.Name = "optFormaReaj_000"
        Me.optFormaReaj_000.Size = New System.Drawing.Size(122, 17)
        Me.optFormaReaj_000.TabIndex = 10
        Me.optFormaReaj_000.TabStop = True
        Me.optFormaReaj_000.Text = "Percentual único"
        Me.optFormaReaj_000.UseVisualStyleBackColor = False
        '
        'txeDataReajuste
        '
        Me.txeDataReajuste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataReajuste.HidePromptOnLeave = True
        Me.txeDataReajuste.Location = New System.Drawing.Point(294, 492)
        Me.txeDataReajuste.Mask = "##/##/####"
        Me.txeDataReajuste.Name = "txeDataReajuste"
        Me.txeDataReajuste.ResetOnPrompt = False
        Me.txeDataReajuste.ResetOnSpace = False
        Me.txeDataReajuste.Size = New System.Drawing.Size(80, 20)
        Me.txeDataReajuste.TabIndex = 9
        Me.txeDataReajuste.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cmdEfetiva
        '
        Me.cmdEfetiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdEfetiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEfetiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEfetiva.Location = New System.Drawing.Point(493, 552)
        Me.cmdEfetiva.Name = "cmdEfetiva"
        Me.cmdEfetiva.Size = New System.Drawing.Size(76, 22)
        Me.cmdEfetiva.TabIndex = 7
        Me.cmdEfetiva.Text = "&Efetiva"
        Me.cmdEfetiva.UseVisualStyleBackColor = False
        '
        'cmdVisualiza
        '
        Me.cmdVisualiza.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVisualiza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVisualiza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdVisualiza.Location = New System.Drawing.Point(493, 524)
        Me.cmdVisualiza.Name = "cmdVisualiza"
        Me.cmdVisualiza.Size = New System.Drawing.Size(76, 22)
        Me.cmdVisualiza.TabIndex = 6
        Me.cmdVisualiza.Text = "&Visualiza"
        Me.cmdVisualiza.UseVisualStyleBackColor = False
        '
        'cmdOpcArred
        '
        Me.cmdOpcArred.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpcArred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpcArred.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpcArred.Location = New System.Drawing.Point(382, 524)
        Me.cmdOpcArred.Name = "cmdOpcArred"
        Me.cmdOpcArred.Size = New System.Drawing.Size(108, 22)
        Me.cmdOpcArred.TabIndex = 2
        Me.cmdOpcArred.Text = "&Arredondamento"
        Me.cmdOpcArred.UseVisualStyleBackColor = False
        '
        'txPercent
        '
        Me.txPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txPercent.Location = New System.Drawing.Point(136, 496)
        Me.txPercent.MaxLength = 8
        Me.txPercent.Multiline = True
        Me.txPercent.Name = "txPercent"
        Me.txPercent.Size = New System.Drawing.Size(85, 19)
        Me.txPercent.TabIndex = 4
        Me.txPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdTabFx
        '
        Me.cmdTabFx.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTabFx.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTabFx.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTabFx.Location = New System.Drawing.Point(136, 520)
        Me.cmdTabFx.Name = "cmdTabFx"
        Me.cmdTabFx.Size = New System.Drawing.Size(85, 22)
        Me.cmdTabFx.TabIndex = 3
        Me.cmdTabFx.Text = "Faixas"
        Me.cmdTabFx.UseVisualStyleBackColor = False
        '
        'cmdReajusta
        '
        Me.cmdReajusta.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReajusta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReajusta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReajusta.Location = New System.Drawing.Point(493, 496)
        Me.cmdReajusta.Name = "cmdReajusta"
        Me.cmdReajusta.Size = New System.Drawing.Size(76, 22)
        Me.cmdReajusta.TabIndex = 0
        Me.cmdReajusta.Text = "&Reajuste"
        Me.cmdReajusta.UseVisualStyleBackColor = False
        '
        'cbFilial
        '
        Me.cbFilial.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbFilial.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cbFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbFilial.Location = New System.Drawing.Point(8, 375)
        Me.cbFilial.Name = "cbFilial"
        Me.cbFilial.Size = New System.Drawing.Size(89, 21)
        Me.cbFilial.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboBoxDropDownList
        Me.cbFilial.TabIndex = 1
        '
        'txeDataAdmissao
        '
        Me.txeDataAdmissao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAdmissao.HidePromptOnLeave = True
        Me.txeDataAdmissao.Location = New System.Drawing.Point(104, 448)
        Me.txeDataAdmissao.Mask = "##/##/####"
        Me.txeDataAdmissao.Name = "txeDataAdmissao"
        Me.txeDataAdmissao.ResetOnPrompt = False
        Me.txeDataAdmissao.ResetOnSpace = False
        Me.txeDataAdmissao.Size = New System.Drawing.Size(77, 20)
        Me.txeDataAdmissao.TabIndex = 31
        Me.txeDataAdmissao.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me.SSTab1_TabPage3)
        Me.SSTab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(62, 20)
        Me.SSTab1.Location = New System.Drawing.Point(196, 336)
        Me.SSTab1.Multiline = True
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.ShowToolTips = True
        Me.SSTab1.Size = New System.Drawing.Size(376, 142)
        Me.SSTab1.SizeMode = System.Windows.Forms.TabSizeMode.FillToRight
        Me.SSTab1.Tab = 0
        Me.SSTab1.TabCaptionAlignment = System.Drawing.StringAlignment.Center
        Me.SSTab1.TabIndex = 47
        Me.SSTab1.TabMaxWidth = 0.0!
        '
        'SSTab1_TabPage0
        '
        Me.SSTab1_TabPage0.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage0.Controls.Add(Me.chkOpcaoSind)
        Me.SSTab1_TabPage0.Controls.Add(Me.frSind)
        Me.SSTab1_TabPage0.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage0.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage0.Name = "SSTab1_TabPage0"
        Me.SSTab1_TabPage0.Size = New System.Drawing.Size(368, 114)
        Me.SSTab1_TabPage0.TabIndex = 0
        Me.SSTab1_TabPage0.Text = "Sindicatos"
        '
        'chkOpcaoSind
        '
        Me.chkOpcaoSind.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoSind.Checked = True
        Me.chkOpcaoSind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcaoSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoSind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoSind.Location = New System.Drawing.Point(12, 4)
        Me.chkOpcaoSind.Name = "chkOpcaoSind"
        Me.chkOpcaoSind.Size = New System.Drawing.Size(92, 16)
        Me.chkOpcaoSind.TabIndex = 56
        Me.chkOpcaoSind.Text = "Sindicatos"
        Me.chkOpcaoSind.UseVisualStyleBackColor = False
        '
        'frSind
        '
        Me.frSind.BackColor = System.Drawing.SystemColors.Control
        Me.frSind.Controls.Add(Me.lstSind)
        Me.frSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frSind.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frSind.Location = New System.Drawing.Point(8, 19)
        Me.frSind.Name = "frSind"
        Me.frSind.Size = New System.Drawing.Size(353, 86)
        Me.frSind.TabIndex = 54
        Me.frSind.TabStop = False
        '
        'lstSind
        '
        Me.lstSind.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSind.ItemDataValues = "lstSind\r0"
        Me.lstSind.Location = New System.Drawing.Point(8, 12)
        Me.lstSind.Name = "lstSind"
        Me.lstSind.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstSind.Size = New System.Drawing.Size(337, 69)
        Me.lstSind.Sorted = True
        Me.lstSind.TabIndex = 55
        '
        'SSTab1_TabPage1
        '
        Me.SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage1.Controls.Add(Me.chkOpcaoLotac)
        Me.SSTab1_TabPage1.Controls.Add(Me.frLotac)
        Me.SSTab1_TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage1.Name = "SSTab1_TabPage1"
        Me.SSTab1_TabPage1.Size = New System.Drawing.Size(368, 114)
        Me.SSTab1_TabPage1.TabIndex = 1
        Me.SSTab1_TabPage1.Text = "Lotações"
        '
        'chkOpcaoLotac
        '
        Me.chkOpcaoLotac.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoLotac.Checked = True
        Me.chkOpcaoLotac.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcaoLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoLotac.Location = New System.Drawing.Point(12, 4)
        Me.chkOpcaoLotac.Name = "chkOpcaoLotac"
        Me.chkOpcaoLotac.Size = New System.Drawing.Size(88, 17)
        Me.chkOpcaoLotac.TabIndex = 51
        Me.chkOpcaoLotac.Text = "Lotações"
        Me.chkOpcaoLotac.UseVisualStyleBackColor = False
        '
        'frLotac
        '
        Me.frLotac.BackColor = System.Drawing.SystemColors.Control
        Me.frLotac.Controls.Add(Me.lstLotac)
        Me.frLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frLotac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frLotac.Location = New System.Drawing.Point(8, 19)
        Me.frLotac.Name = "frLotac"
        Me.frLotac.Size = New System.Drawing.Size(353, 86)
        Me.frLotac.TabIndex = 52
        Me.frLotac.TabStop = False
        '
        'lstLotac
        '
        Me.lstLotac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLotac.ItemDataValues = "lstLotac\r0"
        Me.lstLotac.Location = New System.Drawing.Point(8, 12)
        Me.lstLotac.Name = "lstLotac"
        Me.lstLotac.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstLotac.Size = New System.Drawing.Size(337, 69)
        Me.lstLotac.TabIndex = 53
        '
        'SSTab1_TabPage2
        '
        Me.SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage2.Controls.Add(Me.frTipoPessoa)
        Me.SSTab1_TabPage2.Controls.Add(Me.chkOpcaoTpPessoa)
        Me.SSTab1_TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage2.Name = "SSTab1_TabPage2"
        Me.SSTab1_TabPage2.Size = New System.Drawing.Size(368, 114)
        Me.SSTab1_TabPage2.TabIndex = 2
        Me.SSTab1_TabPage2.Text = "Tipos de Pessoa"
        '
        'frTipoPessoa
        '
        Me.frTipoPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.frTipoPessoa.Controls.Add(Me.lstTpPes)
        Me.frTipoPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frTipoPessoa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frTipoPessoa.Location = New System.Drawing.Point(8, 19)
        Me.frTipoPessoa.Name = "frTipoPessoa"
        Me.frTipoPessoa.Size = New System.Drawing.Size(353, 86)
        Me.frTipoPessoa.TabIndex = 48
        Me.frTipoPessoa.TabStop = False
        '
        'lstTpPes
        '
        Me.lstTpPes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstTpPes.Location = New System.Drawing.Point(8, 12)
        Me.lstTpPes.Name = "lstTpPes"
        Me.lstTpPes.Size = New System.Drawing.Size(337, 64)
        Me.lstTpPes.Sorted = True
        Me.lstTpPes.TabIndex = 49
        '
        'chkOpcaoTpPessoa
        '
        Me.chkOpcaoTpPessoa.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoTpPessoa.Checked = True
        Me.chkOpcaoTpPessoa.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcaoTpPessoa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoTpPessoa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoTpPessoa.Location = New System.Drawing.Point(12, 4)
        Me.chkOpcaoTpPessoa.Name = "chkOpcaoTpPessoa"
        Me.chkOpcaoTpPessoa.Size = New System.Drawing.Size(107, 17)
        Me.chkOpcaoTpPessoa.TabIndex = 50
        Me.chkOpcaoTpPessoa.Text = "Tipos  Pessoa"
        Me.chkOpcaoTpPessoa.UseVisualStyleBackColor = False
        '
        'SSTab1_TabPage3
        '
        Me.SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_TabPage3.Controls.Add(Me.chkOpcaoCargo)
        Me.SSTab1_TabPage3.Controls.Add(Me.frCargo)
        Me.SSTab1_TabPage3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1_TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.SSTab1_TabPage3.Name = "SSTab1_TabPage3"
        Me.SSTab1_TabPage3.Size = New System.Drawing.Size(368, 114)
        Me.SSTab1_TabPage3.TabIndex = 3
        Me.SSTab1_TabPage3.Text = "Cargos"
        '
        'chkOpcaoCargo
        '
        Me.chkOpcaoCargo.BackColor = System.Drawing.SystemColors.Control
        Me.chkOpcaoCargo.Checked = True
        Me.chkOpcaoCargo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOpcaoCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOpcaoCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOpcaoCargo.Location = New System.Drawing.Point(12, 4)
        Me.chkOpcaoCargo.Name = "chkOpcaoCargo"
        Me.chkOpcaoCargo.Size = New System.Drawing.Size(82, 17)
        Me.chkOpcaoCargo.TabIndex = 58
        Me.chkOpcaoCargo.Text = "Cargos"
        Me.chkOpcaoCargo.UseVisualStyleBackColor = False
        '
        'frCargo
        '
        Me.frCargo.BackColor = System.Drawing.SystemColors.Control
        Me.frCargo.Controls.Add(Me.lstCargo)
        Me.frCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frCargo.Location = New System.Drawing.Point(8, 19)
        Me.frCargo.Name = "frCargo"
        Me.frCargo.Size = New System.Drawing.Size(353, 87)
        Me.frCargo.TabIndex = 59
        Me.frCargo.TabStop = False
        '
        'lstCargo
        '
        Me.lstCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCargo.Location = New System.Drawing.Point(8, 12)
        Me.lstCargo.Name = "lstCargo"
        Me.lstCargo.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.lstCargo.Size = New System.Drawing.Size(337, 69)
        Me.lstCargo.Sorted = True
        Me.lstCargo.TabIndex = 60
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(577, 39)
        Me.CRTBAR1.TabIndex = 57
        '
        'txeDataAltOriginal
        '
        Me.txeDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDataAltOriginal.HidePromptOnLeave = True
        Me.txeDataAltOriginal.Location = New System.Drawing.Point(294, 524)
        Me.txeDataAltOriginal.Mask = "##/##/####"
        Me.txeDataAltOriginal.Name = "txeDataAltOriginal"
        Me.txeDataAltOriginal.ResetOnPrompt = False
        Me.txeDataAltOriginal.ResetOnSpace = False
        Me.txeDataAltOriginal.Size = New System.Drawing.Size(80, 20)
        Me.txeDataAltOriginal.TabIndex = 63
        Me.txeDataAltOriginal.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.ToolTip1.SetToolTip(Me.txeDataAltOriginal, "Data de concessão de fato do reajuste.")
        '
        'lblDataAltOriginal
        '
        Me.lblDataAltOriginal.BackColor = System.Drawing.SystemColors.Control
        Me.lblDataAltOriginal.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.lblDataAltOriginal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataAltOriginal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDataAltOriginal.Location = New System.Drawing.Point(241, 518)
        Me.lblDataAltOriginal.Name = "lblDataAltOriginal"
        Me.lblDataAltOriginal.Size = New System.Drawing.Size(50, 30)
        Me.lblDataAltOriginal.TabIndex = 62
        Me.lblDataAltOriginal.Text = "Data Original"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(7, 552)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(324, 43)
        Me.Label14.TabIndex = 45
        Me.Label14.Text = "Percentuais variáveis são utilizados quando os percentuais de reajuste entre um a" & _
            "vo e outro não são constantes, obrigando que os valores sejam determinados em ta" & _
            "belas."
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.Flat
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 468)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(182, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Admissão limite para enquadramento."
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(7, 451)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Data de Admissão"
        '
        'Shape1
        '
        Me.Shape1.Container = Me
        Me.Shape1.Height = 855.0!
        Me.Shape1.Left = 120.0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Name6 = "Shape1"
        Me.Shape1.ParentForm = Me
        Me.Shape1.Top = 7320.0!
        Me.Shape1.Width = 3315.0!
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(239, 486)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 29)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Data do Reajuste"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 335)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Opções de Seleção para reajuste:"
        '
        'f76ReajIndependente
        '
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(577, 597)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.chkAdicDif)
        Me.Controls.Add(Me.frHistR615)
        Me.Controls.Add(Me.frConcAvo)
        Me.Controls.Add(Me.cmdExcluiReajSelec)
        Me.Controls.Add(Me.chkPerVar)
        Me.Controls.Add(Me.chkSalAtual)
        Me.Controls.Add(Me.Command1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.PL1)
        Me.Controls.Add(Me.cmdPlist_003)
        Me.Controls.Add(Me.txTpSal)
        Me.Controls.Add(Me.chkOpcaoTpSal)
        Me.Controls.Add(Me.lbIdentif)
        Me.Controls.Add(Me.chkDissProp)
        Me.Controls.Add(Me.chkDissidio)
        Me.Controls.Add(Me.chkOpcaoFil)
        Me.Controls.Add(Me.optFormaReaj_001)
        Me.Controls.Add(Me.optFormaReaj_000)
        Me.Controls.Add(Me.txeDataReajuste)
        Me.Controls.Add(Me.cmdEfetiva)
        Me.Controls.Add(Me.cmdVisualiza)
        Me.Controls.Add(Me.cmdOpcArred)
        Me.Controls.Add(Me.txPercent)
        Me.Controls.Add(Me.cmdTabFx)
        Me.Controls.Add(Me.cmdReajusta)
        Me.Controls.Add(Me.cbFilial)
        Me.Controls.Add(Me.txeDataAdmissao)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.txeDataAltOriginal)
        Me.Controls.Add(Me.lblDataAltOriginal)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.HelpContextID = 30203100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(13, 71)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76ReajIndependente"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reajustes"
        Me.frHistR615.ResumeLayout(False)
        Me.frConcAvo.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lbIdentif.ResumeLayout(False)
        Me.lbIdentif.PerformLayout()
        CType(Me.SSTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.SSTab1_TabPage0.ResumeLayout(False)
        Me.frSind.ResumeLayout(False)
        Me.SSTab1_TabPage1.ResumeLayout(False)
        Me.frLotac.ResumeLayout(False)
        Me.SSTab1_TabPage2.ResumeLayout(False)
        Me.frTipoPessoa.ResumeLayout(False)
        Me.SSTab1_TabPage3.ResumeLayout(False)
        Me.frCargo.ResumeLayout(False)
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Shape1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents chkAdicDif As VBLibrary.VB6CheckBox
    Public WithEvents frHistR615 As VBLibrary.VB6Frame
    Public WithEvents opHistR615_001 As VBLibrary.VB6OptionButton
    Public WithEvents opHistR615_000 As VBLibrary.VB6OptionButton
    Public WithEvents frConcAvo As VBLibrary.VB6Frame
    Public WithEvents opConcAvo_001 As VBLibrary.VB6OptionButton
    Public WithEvents opConcAvo_000 As VBLibrary.VB6OptionButton
    Public WithEvents cmdExcluiReajSelec As VBLibrary.VB6CommandButton
    Public WithEvents chkPerVar As VBLibrary.VB6CheckBox
    Public WithEvents chkSalAtual As VBLibrary.VB6CheckBox
    Public WithEvents Command1 As VBLibrary.VB6CommandButton
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents txDescr As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_004 As VBLibrary.VB6CommandButton
    Public WithEvents txCdIdent As VBLibrary.VB6TextBox
    Public WithEvents Label12 As VBLibrary.VB6Label
    Public WithEvents Label13 As VBLibrary.VB6Label
    Public WithEvents Label11 As VBLibrary.VB6Label
    Public WithEvents PL1 As CRPLst80.PL
    Public WithEvents cmdPlist_003 As VBLibrary.VB6CommandButton
    Public WithEvents txTpSal As VBLibrary.VB6TextBox
    Public WithEvents chkOpcaoTpSal As VBLibrary.VB6CheckBox
    Public WithEvents lbIdentif As VBLibrary.VB6Frame
    Public WithEvents txHistAdmissao As VBLibrary.VB6TextBox
    Public WithEvents cmdPlist_001 As VBLibrary.VB6CommandButton
    Public WithEvents cmdPlist_000 As VBLibrary.VB6CommandButton
    Public WithEvents txeDtDissidio As VBLibrary.VB6MaskEdBox
    Public WithEvents txHistDissidio As VBLibrary.VB6TextBox
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents lblAdmissao As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents lblHist As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents chkDissProp As VBLibrary.VB6CheckBox
    Public WithEvents chkDissidio As VBLibrary.VB6CheckBox
    Public WithEvents chkOpcaoFil As VBLibrary.VB6CheckBox
    Public WithEvents optFormaReaj_001 As VBLibrary.VB6OptionButton
    Public WithEvents optFormaReaj_000 As VBLibrary.VB6OptionButton
    Public WithEvents txeDataReajuste As VBLibrary.VB6MaskEdBox
    Public WithEvents cmdEfetiva As VBLibrary.VB6CommandButton
    Public WithEvents cmdVisualiza As VBLibrary.VB6CommandButton
    Public WithEvents cmdOpcArred As VBLibrary.VB6CommandButton
    Public WithEvents txPercent As VBLibrary.VB6TextBox
    Public WithEvents cmdTabFx As VBLibrary.VB6CommandButton
    Public WithEvents cmdReajusta As VBLibrary.VB6CommandButton
    Public WithEvents cbFilial As VBLibrary.VB6ComboBox
    Public WithEvents txeDataAdmissao As VBLibrary.VB6MaskEdBox
    Public WithEvents SSTab1 As VBLibrary.VB6SSTab
    Public WithEvents SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents chkOpcaoSind As VBLibrary.VB6CheckBox
    Public WithEvents frSind As VBLibrary.VB6Frame
    Public WithEvents lstSind As VBLibrary.VB6ListBox
    Public WithEvents SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chkOpcaoLotac As VBLibrary.VB6CheckBox
    Public WithEvents frLotac As VBLibrary.VB6Frame
    Public WithEvents lstLotac As VBLibrary.VB6ListBox
    Public WithEvents SSTab1_TabPage2 As System.Windows.Forms.TabPage
    Public WithEvents frTipoPessoa As VBLibrary.VB6Frame
    Public WithEvents lstTpPes As VBLibrary.VB6CheckedListBox
    Public WithEvents chkOpcaoTpPessoa As VBLibrary.VB6CheckBox
    Public WithEvents SSTab1_TabPage3 As System.Windows.Forms.TabPage
    Public WithEvents chkOpcaoCargo As VBLibrary.VB6CheckBox
    Public WithEvents frCargo As VBLibrary.VB6Frame
    Public WithEvents lstCargo As VBLibrary.VB6ListBox
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents txeDataAltOriginal As VBLibrary.VB6MaskEdBox
    Public WithEvents lblDataAltOriginal As VBLibrary.VB6Label
    Public WithEvents Label14 As VBLibrary.VB6Label
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents Shape1 As VBLibrary.VB6Shape
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
End Class
