<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76TabRefNiveisNv
     Inherits VBLibrary.VB6Form
    
    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Overloads Sub Dispose(ByVal disposing As Boolean)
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
    
    'Observação: o procedimento a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76TabRefNiveisNv))
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.optDelta_002 = New VBLibrary.VB6OptionButton
        Me.txDelta = New VBLibrary.VB6TextBox
        Me.optDelta_000 = New VBLibrary.VB6OptionButton
        Me.optDelta_001 = New VBLibrary.VB6OptionButton
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.frGeracao = New VBLibrary.VB6Frame
        Me.cmdOpcArred = New VBLibrary.VB6CommandButton
        Me.cmdGera = New VBLibrary.VB6CommandButton
        Me.txNroNiveis = New VBLibrary.VB6TextBox
        Me.txValorInicial = New VBLibrary.VB6TextBox
        Me.Label10 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label6 = New VBLibrary.VB6Label
        Me.cmdParametros = New VBLibrary.VB6CommandButton
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.cbClasses = New VBLibrary.VB6ComboBox
        Me.txNivel = New VBLibrary.VB6TextBox
        Me.txValor = New VBLibrary.VB6TextBox
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label5 = New VBLibrary.VB6Label
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.lblNroNiveis = New VBLibrary.VB6Label
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frGeracao.SuspendLayout()
        Me.frEdicao.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optDelta_002)
        Me.Frame1.Controls.Add(Me.txDelta)
        Me.Frame1.Controls.Add(Me.optDelta_000)
        Me.Frame1.Controls.Add(Me.optDelta_001)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(440, 248)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(185, 129)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Delta"
        '
        'optDelta_002
        '
        Me.optDelta_002.BackColor = System.Drawing.SystemColors.Control
        Me.optDelta_002.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDelta_002.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDelta_002.Location = New System.Drawing.Point(24, 76)
        Me.optDelta_002.Name = "optDelta_002"
        Me.optDelta_002.Size = New System.Drawing.Size(147, 17)
        Me.optDelta_002.TabIndex = 27
        Me.optDelta_002.TabStop = True
        Me.optDelta_002.Text = "Percentual RTG"
        Me.optDelta_002.UseVisualStyleBackColor = False
        '
        'txDelta
        '
        Me.txDelta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDelta.Location = New System.Drawing.Point(48, 100)
        Me.txDelta.MaxLength = 6
        Me.txDelta.Multiline = True
        Me.txDelta.Name = "txDelta"
        Me.txDelta.Size = New System.Drawing.Size(89, 19)
        Me.txDelta.TabIndex = 25
        Me.txDelta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optDelta_000
        '
        Me.optDelta_000.BackColor = System.Drawing.SystemColors.Control
        Me.optDelta_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDelta_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDelta_000.Location = New System.Drawing.Point(24, 36)
        Me.optDelta_000.Name = "optDelta_000"
        Me.optDelta_000.Size = New System.Drawing.Size(135, 17)
        Me.optDelta_000.TabIndex = 23
        Me.optDelta_000.TabStop = True
        Me.optDelta_000.Text = "Valor"
        Me.optDelta_000.UseVisualStyleBackColor = False
        '
        'optDelta_001
        '
        Me.optDelta_001.BackColor = System.Drawing.SystemColors.Control
        Me.optDelta_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDelta_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDelta_001.Location = New System.Drawing.Point(24, 56)
        Me.optDelta_001.Name = "optDelta_001"
        Me.optDelta_001.Size = New System.Drawing.Size(147, 17)
        Me.optDelta_001.TabIndex = 22
        Me.optDelta_001.TabStop = True
        Me.optDelta_001.Text = "Percentual (0,NN)"
        Me.optDelta_001.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(13, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Delta"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(16, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "Delta expresso em:"
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(632, 39)
        Me.CRTBAR1.TabIndex = 20
        '
        'frGeracao
        '
        Me.frGeracao.BackColor = System.Drawing.SystemColors.Control
        Me.frGeracao.Controls.Add(Me.cmdOpcArred)
        Me.frGeracao.Controls.Add(Me.cmdGera)
        Me.frGeracao.Controls.Add(Me.txNroNiveis)
        Me.frGeracao.Controls.Add(Me.txValorInicial)
        Me.frGeracao.Controls.Add(Me.Label10)
        Me.frGeracao.Controls.Add(Me.Label7)
        Me.frGeracao.Controls.Add(Me.Label6)
        Me.frGeracao.Enabled = False
        Me.frGeracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frGeracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frGeracao.Location = New System.Drawing.Point(440, 384)
        Me.frGeracao.Name = "frGeracao"
        Me.frGeracao.Size = New System.Drawing.Size(185, 153)
        Me.frGeracao.TabIndex = 14
        Me.frGeracao.TabStop = False
        Me.frGeracao.Text = "Geração Automática"
        '
        'cmdOpcArred
        '
        Me.cmdOpcArred.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpcArred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpcArred.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpcArred.Location = New System.Drawing.Point(8, 76)
        Me.cmdOpcArred.Name = "cmdOpcArred"
        Me.cmdOpcArred.Size = New System.Drawing.Size(96, 21)
        Me.cmdOpcArred.TabIndex = 29
        Me.cmdOpcArred.Text = "&Arredondamento"
        Me.cmdOpcArred.UseVisualStyleBackColor = False
        '
        'cmdGera
        '
        Me.cmdGera.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGera.Enabled = False
        Me.cmdGera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGera.Location = New System.Drawing.Point(108, 76)
        Me.cmdGera.Name = "cmdGera"
        Me.cmdGera.Size = New System.Drawing.Size(69, 21)
        Me.cmdGera.TabIndex = 19
        Me.cmdGera.Text = "&Gera Níveis"
        Me.cmdGera.UseVisualStyleBackColor = False
        '
        'txNroNiveis
        '
        Me.txNroNiveis.Enabled = False
        Me.txNroNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroNiveis.Location = New System.Drawing.Point(72, 44)
        Me.txNroNiveis.Multiline = True
        Me.txNroNiveis.Name = "txNroNiveis"
        Me.txNroNiveis.Size = New System.Drawing.Size(45, 19)
        Me.txNroNiveis.TabIndex = 18
        Me.txNroNiveis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValorInicial
        '
        Me.txValorInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorInicial.Location = New System.Drawing.Point(72, 20)
        Me.txValorInicial.Multiline = True
        Me.txValorInicial.Name = "txValorInicial"
        Me.txValorInicial.Size = New System.Drawing.Size(89, 19)
        Me.txValorInicial.TabIndex = 16
        Me.txValorInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label10.BackColor = System.Drawing.SystemColors.Window
        Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(8, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(174, 44)
        Me.Label10.TabIndex = 28
        Me.Label10.Text = "Na criação dos níveis conforme o RTG, o valor inicial corresponde ao percentual d" & _
            "e 100%."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Nro. Níveis"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Valor Inicial"
        '
        'cmdParametros
        '
        Me.cmdParametros.BackColor = System.Drawing.SystemColors.Control
        Me.cmdParametros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdParametros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdParametros.Location = New System.Drawing.Point(450, 110)
        Me.cmdParametros.Name = "cmdParametros"
        Me.cmdParametros.Size = New System.Drawing.Size(167, 23)
        Me.cmdParametros.TabIndex = 12
        Me.cmdParametros.Text = "&Parâmetros para RTG"
        Me.cmdParametros.UseVisualStyleBackColor = False
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.cbClasses)
        Me.frEdicao.Controls.Add(Me.txNivel)
        Me.frEdicao.Controls.Add(Me.txValor)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label4)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(440, 136)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(185, 105)
        Me.frEdicao.TabIndex = 6
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'cbClasses
        '
        Me.cbClasses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClasses.Location = New System.Drawing.Point(48, 16)
        Me.cbClasses.Name = "cbClasses"
        Me.cbClasses.Size = New System.Drawing.Size(113, 21)
        Me.cbClasses.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbClasses.TabIndex = 13
        '
        'txNivel
        '
        Me.txNivel.Enabled = False
        Me.txNivel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNivel.Location = New System.Drawing.Point(48, 48)
        Me.txNivel.MaxLength = 4
        Me.txNivel.Multiline = True
        Me.txNivel.Name = "txNivel"
        Me.txNivel.Size = New System.Drawing.Size(41, 19)
        Me.txNivel.TabIndex = 8
        Me.txNivel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValor
        '
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(48, 76)
        Me.txValor.MaxLength = 18
        Me.txValor.Multiline = True
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(109, 19)
        Me.txValor.TabIndex = 7
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(7, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Classe"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Nível"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(14, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Valor"
        '
        'Picture1
        '
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label1)
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(632, 49)
        Me.Picture1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(180, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Níveis Salariais de Referência"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(259, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Níveis salariais distribuídos por classes de referência."
        '
        'stBar
        '
        Me.stBar.Location = New System.Drawing.Point(0, 87)
        Me.stBar.Name = "stBar"
        Me.stBar.Size = New System.Drawing.Size(2, 2)
        Me.stBar.StatusStrip = Me.stBar_Control
        '
        'stBar_Control
        '
        Me.stBar_Control.BackColor = System.Drawing.SystemColors.Control
        Me.stBar_Control.Dock = System.Windows.Forms.DockStyle.None
        Me.stBar_Control.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 87)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(311, 22)
        Me.stBar_Control.TabIndex = 3
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel1.DoubleClickEnabled = True
        Me.stBar_Panel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.Name = "stBar_Panel1"
        Me.stBar_Panel1.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel1.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1095" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel1.ToolTipText = "Código da Tabela"
        '
        'stBar_Panel2
        '
        Me.stBar_Panel2.AutoSize = False
        Me.stBar_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel2.DoubleClickEnabled = True
        Me.stBar_Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.Name = "stBar_Panel2"
        Me.stBar_Panel2.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel2.Tag = "AutoSize" & Global.Microsoft.VisualBasic.ChrW(13) & "1" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel2.ToolTipText = "Nome da Tabela"
        '
        'stBar_Panel3
        '
        Me.stBar_Panel3.AutoSize = False
        Me.stBar_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.stBar_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel3.DoubleClickEnabled = True
        Me.stBar_Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.Name = "stBar_Panel3"
        Me.stBar_Panel3.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel3.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "1095" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel3.ToolTipText = "Data de Vigência"
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Red
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 136)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(427, 405)
        Me.grCot.TabIndex = 5
        '
        'lblNroNiveis
        '
        Me.lblNroNiveis.BackColor = System.Drawing.SystemColors.Control
        Me.lblNroNiveis.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.lblNroNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNroNiveis.ForeColor = System.Drawing.Color.Blue
        Me.lblNroNiveis.Location = New System.Drawing.Point(8, 112)
        Me.lblNroNiveis.Name = "lblNroNiveis"
        Me.lblNroNiveis.Size = New System.Drawing.Size(427, 17)
        Me.lblNroNiveis.TabIndex = 4
        '
        'f76TabRefNiveisNv
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(632, 548)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frGeracao)
        Me.Controls.Add(Me.cmdParametros)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.lblNroNiveis)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 30104100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76TabRefNiveisNv"
        Me.Text = "Tabela Salarial de Referência"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frGeracao.ResumeLayout(False)
        Me.frGeracao.PerformLayout()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame1 As VBLibrary.VB6Frame
    Public WithEvents optDelta_002 As VBLibrary.VB6OptionButton
    Public WithEvents txDelta As VBLibrary.VB6TextBox
    Public WithEvents optDelta_000 As VBLibrary.VB6OptionButton
    Public WithEvents optDelta_001 As VBLibrary.VB6OptionButton
    Public optDelta As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frGeracao As VBLibrary.VB6Frame
    Public WithEvents cmdOpcArred As VBLibrary.VB6CommandButton
    Public WithEvents cmdGera As VBLibrary.VB6CommandButton
    Public WithEvents txNroNiveis As VBLibrary.VB6TextBox
    Public WithEvents txValorInicial As VBLibrary.VB6TextBox
    Public WithEvents Label10 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents cmdParametros As VBLibrary.VB6CommandButton
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents cbClasses As VBLibrary.VB6ComboBox
    Public WithEvents txNivel As VBLibrary.VB6TextBox
    Public WithEvents txValor As VBLibrary.VB6TextBox
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents lblNroNiveis As VBLibrary.VB6Label
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
End Class
