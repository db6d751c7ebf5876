<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76TabSalNiveis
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76TabSalNiveis))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.frGeracao = New VBLibrary.VB6Frame
        Me.cmdOpcArred = New VBLibrary.VB6CommandButton
        Me.cmdGera = New VBLibrary.VB6CommandButton
        Me.txValorInicial = New VBLibrary.VB6TextBox
        Me.txNroNiveis = New VBLibrary.VB6TextBox
        Me.txDelta = New VBLibrary.VB6TextBox
        Me.optDelta_000 = New VBLibrary.VB6OptionButton
        Me.optDelta_001 = New VBLibrary.VB6OptionButton
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label7 = New VBLibrary.VB6Label
        Me.Label8 = New VBLibrary.VB6Label
        Me.Label9 = New VBLibrary.VB6Label
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.chkAdmissional = New VBLibrary.VB6CheckBox
        Me.cbClasses = New VBLibrary.VB6ComboBox
        Me.txValor = New VBLibrary.VB6TextBox
        Me.txNivel = New VBLibrary.VB6TextBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.grCot = New VBLibrary.VB6MSFlexGrid
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label1 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.stBar = New VBLibrary.VB6StatusBar
        Me.stBar_Control = New System.Windows.Forms.StatusStrip
        Me.stBar_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.stBar_Panel4 = New System.Windows.Forms.ToolStripStatusLabel
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frGeracao.SuspendLayout()
        Me.frEdicao.SuspendLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.stBar_Control.SuspendLayout()
        Me.SuspendLayout()
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(543, 39)
        Me.CRTBAR1.TabIndex = 24
        '
        'frGeracao
        '
        Me.frGeracao.BackColor = System.Drawing.SystemColors.Control
        Me.frGeracao.Controls.Add(Me.cmdOpcArred)
        Me.frGeracao.Controls.Add(Me.cmdGera)
        Me.frGeracao.Controls.Add(Me.txValorInicial)
        Me.frGeracao.Controls.Add(Me.txNroNiveis)
        Me.frGeracao.Controls.Add(Me.txDelta)
        Me.frGeracao.Controls.Add(Me.optDelta_000)
        Me.frGeracao.Controls.Add(Me.optDelta_001)
        Me.frGeracao.Controls.Add(Me.Label6)
        Me.frGeracao.Controls.Add(Me.Label7)
        Me.frGeracao.Controls.Add(Me.Label8)
        Me.frGeracao.Controls.Add(Me.Label9)
        Me.frGeracao.Enabled = False
        Me.frGeracao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frGeracao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frGeracao.Location = New System.Drawing.Point(372, 248)
        Me.frGeracao.Name = "frGeracao"
        Me.frGeracao.Size = New System.Drawing.Size(165, 205)
        Me.frGeracao.TabIndex = 19
        Me.frGeracao.TabStop = False
        Me.frGeracao.Text = "Geração Automática"
        '
        'cmdOpcArred
        '
        Me.cmdOpcArred.BackColor = System.Drawing.SystemColors.Control
        Me.cmdOpcArred.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOpcArred.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpcArred.Location = New System.Drawing.Point(52, 176)
        Me.cmdOpcArred.Name = "cmdOpcArred"
        Me.cmdOpcArred.Size = New System.Drawing.Size(101, 21)
        Me.cmdOpcArred.TabIndex = 25
        Me.cmdOpcArred.Text = "&Arredondamento"
        Me.cmdOpcArred.UseVisualStyleBackColor = False
        '
        'cmdGera
        '
        Me.cmdGera.BackColor = System.Drawing.SystemColors.Control
        Me.cmdGera.Enabled = False
        Me.cmdGera.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGera.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdGera.Location = New System.Drawing.Point(52, 150)
        Me.cmdGera.Name = "cmdGera"
        Me.cmdGera.Size = New System.Drawing.Size(101, 21)
        Me.cmdGera.TabIndex = 9
        Me.cmdGera.Text = "&Gera Níveis"
        Me.cmdGera.UseVisualStyleBackColor = False
        '
        'txValorInicial
        '
        Me.txValorInicial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValorInicial.Location = New System.Drawing.Point(68, 20)
        Me.txValorInicial.MaxLength = 12
        Me.txValorInicial.Multiline = True
        Me.txValorInicial.Name = "txValorInicial"
        Me.txValorInicial.Size = New System.Drawing.Size(89, 19)
        Me.txValorInicial.TabIndex = 4
        Me.txValorInicial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txNroNiveis
        '
        Me.txNroNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroNiveis.Location = New System.Drawing.Point(68, 44)
        Me.txNroNiveis.Multiline = True
        Me.txNroNiveis.Name = "txNroNiveis"
        Me.txNroNiveis.Size = New System.Drawing.Size(45, 19)
        Me.txNroNiveis.TabIndex = 5
        Me.txNroNiveis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txDelta
        '
        Me.txDelta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDelta.Location = New System.Drawing.Point(68, 68)
        Me.txDelta.MaxLength = 6
        Me.txDelta.Multiline = True
        Me.txDelta.Name = "txDelta"
        Me.txDelta.Size = New System.Drawing.Size(89, 19)
        Me.txDelta.TabIndex = 6
        Me.txDelta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'optDelta_000
        '
        Me.optDelta_000.BackColor = System.Drawing.SystemColors.Control
        Me.optDelta_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDelta_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDelta_000.Location = New System.Drawing.Point(36, 109)
        Me.optDelta_000.Name = "optDelta_000"
        Me.optDelta_000.Size = New System.Drawing.Size(97, 17)
        Me.optDelta_000.TabIndex = 7
        Me.optDelta_000.TabStop = True
        Me.optDelta_000.Text = "Valor"
        Me.optDelta_000.UseVisualStyleBackColor = False
        '
        'optDelta_001
        '
        Me.optDelta_001.BackColor = System.Drawing.SystemColors.Control
        Me.optDelta_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDelta_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDelta_001.Location = New System.Drawing.Point(36, 128)
        Me.optDelta_001.Name = "optDelta_001"
        Me.optDelta_001.Size = New System.Drawing.Size(113, 17)
        Me.optDelta_001.TabIndex = 8
        Me.optDelta_001.TabStop = True
        Me.optDelta_001.Text = "Percentual (0,NN)"
        Me.optDelta_001.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Valor Inicial"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(4, 47)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Nro. Níveis"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(33, 71)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Delta"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 13)
        Me.Label9.TabIndex = 20
        Me.Label9.Text = "Delta expresso em:"
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.chkAdmissional)
        Me.frEdicao.Controls.Add(Me.cbClasses)
        Me.frEdicao.Controls.Add(Me.txValor)
        Me.frEdicao.Controls.Add(Me.txNivel)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Controls.Add(Me.Label4)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(372, 112)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(165, 133)
        Me.frEdicao.TabIndex = 14
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'chkAdmissional
        '
        Me.chkAdmissional.BackColor = System.Drawing.SystemColors.Control
        Me.chkAdmissional.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAdmissional.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAdmissional.Location = New System.Drawing.Point(48, 108)
        Me.chkAdmissional.Name = "chkAdmissional"
        Me.chkAdmissional.Size = New System.Drawing.Size(104, 16)
        Me.chkAdmissional.TabIndex = 3
        Me.chkAdmissional.Text = "Admissional"
        Me.chkAdmissional.UseVisualStyleBackColor = False
        '
        'cbClasses
        '
        Me.cbClasses.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbClasses.Location = New System.Drawing.Point(48, 20)
        Me.cbClasses.Name = "cbClasses"
        Me.cbClasses.Size = New System.Drawing.Size(109, 21)
        Me.cbClasses.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropdownList
        Me.cbClasses.TabIndex = 0
        '
        'txValor
        '
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(48, 76)
        Me.txValor.MaxLength = 18
        Me.txValor.Multiline = True
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(105, 19)
        Me.txValor.TabIndex = 2
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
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
        Me.txNivel.TabIndex = 1
        Me.txNivel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat3D
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(14, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Valor"
        '
        'Label4
        '
        Me.Label4.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat3D
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Window
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Nível"
        '
        'Label2
        '
        Me.Label2.Appearance = VBLibrary.VB6AppearanceConstants.vbFlat3D
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Window
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label2.Location = New System.Drawing.Point(7, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Classe"
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flat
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
        Me.grCot.GridLineWidth = 0
        Me.grCot.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(4, 116)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(361, 337)
        Me.grCot.TabIndex = 18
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
        Me.Picture1.Size = New System.Drawing.Size(543, 49)
        Me.Picture1.TabIndex = 10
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
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Níveis Salariais"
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
        Me.Label3.Size = New System.Drawing.Size(188, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Níveis salariais distriuídos por classes."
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
        Me.stBar_Control.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.stBar_Panel1, Me.stBar_Panel2, Me.stBar_Panel3, Me.stBar_Panel4})
        Me.stBar_Control.Location = New System.Drawing.Point(0, 87)
        Me.stBar_Control.Name = "stBar_Control"
        Me.stBar_Control.ShowItemToolTips = True
        Me.stBar_Control.Size = New System.Drawing.Size(409, 22)
        Me.stBar_Control.TabIndex = 13
        '
        'stBar_Panel1
        '
        Me.stBar_Panel1.AutoSize = False
        Me.stBar_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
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
        Me.stBar_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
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
        Me.stBar_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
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
        'stBar_Panel4
        '
        Me.stBar_Panel4.AutoSize = False
        Me.stBar_Panel4.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.stBar_Panel4.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.stBar_Panel4.DoubleClickEnabled = True
        Me.stBar_Panel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stBar_Panel4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.stBar_Panel4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.Name = "stBar_Panel4"
        Me.stBar_Panel4.Size = New System.Drawing.Size(98, 17)
        Me.stBar_Panel4.Tag = "MinWidth" & Global.Microsoft.VisualBasic.ChrW(13) & "450" & Global.Microsoft.VisualBasic.ChrW(10)
        Me.stBar_Panel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.stBar_Panel4.ToolTipText = "Base dos Valores: Mes/Hora"
        '
        'f76TabSalNiveis
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(543, 461)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.stBar)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frGeracao)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grCot)
        Me.Controls.Add(Me.stBar_Control)
        Me.HelpContextID = 30103100
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(135, 45)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76TabSalNiveis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Tabela Salarial"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frGeracao.ResumeLayout(False)
        Me.frGeracao.PerformLayout()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        CType(Me.stBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.stBar_Control.ResumeLayout(False)
        Me.stBar_Control.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public optDelta As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frGeracao As VBLibrary.VB6Frame
    Public WithEvents cmdOpcArred As VBLibrary.VB6CommandButton
    Public WithEvents cmdGera As VBLibrary.VB6CommandButton
    Public WithEvents txValorInicial As VBLibrary.VB6TextBox
    Public WithEvents txNroNiveis As VBLibrary.VB6TextBox
    Public WithEvents txDelta As VBLibrary.VB6TextBox
    Public WithEvents optDelta_000 As VBLibrary.VB6OptionButton
    Public WithEvents optDelta_001 As VBLibrary.VB6OptionButton
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label7 As VBLibrary.VB6Label
    Public WithEvents Label8 As VBLibrary.VB6Label
    Public WithEvents Label9 As VBLibrary.VB6Label
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents chkAdmissional As VBLibrary.VB6CheckBox
    Public WithEvents cbClasses As VBLibrary.VB6ComboBox
    Public WithEvents txValor As VBLibrary.VB6TextBox
    Public WithEvents txNivel As VBLibrary.VB6TextBox
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents grCot As VBLibrary.VB6MSFlexGrid
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents stBar As VBLibrary.VB6StatusBar
    Public WithEvents stBar_Control As System.Windows.Forms.StatusStrip
    Public WithEvents stBar_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents stBar_Panel4 As System.Windows.Forms.ToolStripStatusLabel
End Class
