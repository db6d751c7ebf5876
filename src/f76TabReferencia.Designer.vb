<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76TabReferencia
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76TabReferencia))
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        Me.frEdicao = New VBLibrary.VB6Frame()
        Me.cmdAtiva = New VBLibrary.VB6CommandButton()
        Me.txNroNiveis = New VBLibrary.VB6TextBox()
        Me.txCodTabela = New VBLibrary.VB6TextBox()
        Me.txDenominacao = New VBLibrary.VB6TextBox()
        Me.cmdNiveis = New VBLibrary.VB6CommandButton()
        Me.cmdIncluiVigencia = New VBLibrary.VB6CommandButton()
        Me.txeDtVigencia = New VBLibrary.VB6MaskEdBox()
        Me.Label6 = New VBLibrary.VB6Label()
        Me.Label1 = New VBLibrary.VB6Label()
        Me.Label2 = New VBLibrary.VB6Label()
        Me.Label5 = New VBLibrary.VB6Label()
        Me.cbGrupos = New VBLibrary.VB6ComboBox()
        Me.Picture1 = New VBLibrary.VB6PictureBox()
        Me.Label3 = New VBLibrary.VB6Label()
        Me.Label4 = New VBLibrary.VB6Label()
        Me.tvTabSal = New VBLibrary.VB6TreeView()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frEdicao.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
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
        Me.CRTBAR1.Size = New System.Drawing.Size(564, 39)
        Me.CRTBAR1.TabIndex = 17
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.cmdAtiva)
        Me.frEdicao.Controls.Add(Me.txNroNiveis)
        Me.frEdicao.Controls.Add(Me.txCodTabela)
        Me.frEdicao.Controls.Add(Me.txDenominacao)
        Me.frEdicao.Controls.Add(Me.cmdNiveis)
        Me.frEdicao.Controls.Add(Me.cmdIncluiVigencia)
        Me.frEdicao.Controls.Add(Me.txeDtVigencia)
        Me.frEdicao.Controls.Add(Me.Label6)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label5)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(8, 328)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(549, 133)
        Me.frEdicao.TabIndex = 10
        Me.frEdicao.TabStop = False
        Me.frEdicao.Text = "<>"
        '
        'cmdAtiva
        '
        Me.cmdAtiva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAtiva.Enabled = False
        Me.cmdAtiva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAtiva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAtiva.Location = New System.Drawing.Point(432, 102)
        Me.cmdAtiva.Name = "cmdAtiva"
        Me.cmdAtiva.Size = New System.Drawing.Size(98, 23)
        Me.cmdAtiva.TabIndex = 16
        Me.cmdAtiva.Text = "Ativa"
        Me.cmdAtiva.UseVisualStyleBackColor = False
        '
        'txNroNiveis
        '
        Me.txNroNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNroNiveis.Location = New System.Drawing.Point(136, 68)
        Me.txNroNiveis.MaxLength = 3
        Me.txNroNiveis.Multiline = True
        Me.txNroNiveis.Name = "txNroNiveis"
        Me.txNroNiveis.Size = New System.Drawing.Size(61, 19)
        Me.txNroNiveis.TabIndex = 2
        Me.txNroNiveis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txCodTabela
        '
        Me.txCodTabela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCodTabela.Location = New System.Drawing.Point(136, 20)
        Me.txCodTabela.MaxLength = 8
        Me.txCodTabela.Name = "txCodTabela"
        Me.txCodTabela.Size = New System.Drawing.Size(97, 20)
        Me.txCodTabela.TabIndex = 0
        '
        'txDenominacao
        '
        Me.txDenominacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDenominacao.Location = New System.Drawing.Point(136, 44)
        Me.txDenominacao.Name = "txDenominacao"
        Me.txDenominacao.Size = New System.Drawing.Size(393, 20)
        Me.txDenominacao.TabIndex = 1
        '
        'cmdNiveis
        '
        Me.cmdNiveis.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNiveis.Enabled = False
        Me.cmdNiveis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNiveis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNiveis.HelpContextID = 402010
        Me.cmdNiveis.Location = New System.Drawing.Point(432, 70)
        Me.cmdNiveis.Name = "cmdNiveis"
        Me.cmdNiveis.Size = New System.Drawing.Size(98, 23)
        Me.cmdNiveis.TabIndex = 6
        Me.cmdNiveis.Text = "&Níveis Salariais "
        Me.cmdNiveis.UseVisualStyleBackColor = False
        '
        'cmdIncluiVigencia
        '
        Me.cmdIncluiVigencia.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIncluiVigencia.Enabled = False
        Me.cmdIncluiVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIncluiVigencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIncluiVigencia.Location = New System.Drawing.Point(222, 100)
        Me.cmdIncluiVigencia.Name = "cmdIncluiVigencia"
        Me.cmdIncluiVigencia.Size = New System.Drawing.Size(113, 21)
        Me.cmdIncluiVigencia.TabIndex = 5
        Me.cmdIncluiVigencia.Text = "&Inclui Vigência"
        Me.cmdIncluiVigencia.UseVisualStyleBackColor = False
        '
        'txeDtVigencia
        '
        Me.txeDtVigencia.ClipMode = VBLibrary.MSMask.ClipModeConstants.mskExcludeLiterals
        Me.txeDtVigencia.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.txeDtVigencia.Enabled = False
        Me.txeDtVigencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txeDtVigencia.HidePromptOnLeave = True
        Me.txeDtVigencia.Location = New System.Drawing.Point(136, 100)
        Me.txeDtVigencia.Mask = "##/##/####"
        Me.txeDtVigencia.Name = "txeDtVigencia"
        Me.txeDtVigencia.ResetOnPrompt = False
        Me.txeDtVigencia.ResetOnSpace = False
        Me.txeDtVigencia.Size = New System.Drawing.Size(81, 20)
        Me.txeDtVigencia.TabIndex = 4
        Me.txeDtVigencia.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(5, 71)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Nro. de Níveis por Classe"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(42, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Código da Tabela"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(60, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Denominação"
        '
        'Label5
        '
        Me.Label5.Appearance = VBLibrary.VB6AppearanceConstants.ezFlat
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Window
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label5.Location = New System.Drawing.Point(44, 103)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Data de Vigência"
        '
        'cbGrupos
        '
        Me.cbGrupos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbGrupos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbGrupos.Location = New System.Drawing.Point(8, 92)
        Me.cbGrupos.Name = "cbGrupos"
        Me.cbGrupos.Size = New System.Drawing.Size(549, 21)
        Me.cbGrupos.Style = VBLibrary.VBRUN.ComboBoxConstants.vbComboDropDownList
        Me.cbGrupos.TabIndex = 9
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(564, 49)
        Me.Picture1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(176, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Tabela Salarial de Referência"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(494, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Tabelas Salariais por Classes e Níveis de Salários Referência. São associadas a G" & _
    "rupos de Atividades."
        '
        'tvTabSal
        '
        Me.tvTabSal.Enabled = False
        Me.tvTabSal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvTabSal.Indent = 38
        Me.tvTabSal.LabelEdit = VBLibrary.MSComctlLib.LabelEditConstants.tvwManual
        Me.tvTabSal.Location = New System.Drawing.Point(8, 120)
        Me.tvTabSal.Name = "tvTabSal"
        Me.tvTabSal.ShowRootLines = False
        Me.tvTabSal.Size = New System.Drawing.Size(549, 201)
        Me.tvTabSal.TabIndex = 14
        '
        'f76TabReferencia
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(564, 467)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.cbGrupos)
        Me.Controls.Add(Me.tvTabSal)
        Me.HelpContextID = 30104000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(0, 4)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76TabReferencia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Cadastros"
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    Public WithEvents frEdicao As VBLibrary.VB6Frame
    Public WithEvents cmdAtiva As VBLibrary.VB6CommandButton
    Public WithEvents txNroNiveis As VBLibrary.VB6TextBox
    Public WithEvents txCodTabela As VBLibrary.VB6TextBox
    Public WithEvents txDenominacao As VBLibrary.VB6TextBox
    Public WithEvents cmdNiveis As VBLibrary.VB6CommandButton
    Public WithEvents cmdIncluiVigencia As VBLibrary.VB6CommandButton
    Public WithEvents txeDtVigencia As VBLibrary.VB6MaskEdBox
    Public WithEvents Label6 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label5 As VBLibrary.VB6Label
    Public WithEvents cbGrupos As VBLibrary.VB6ComboBox
    Public WithEvents Picture1 As VBLibrary.VB6PictureBox
    Public WithEvents Label4 As VBLibrary.VB6Label
    Public WithEvents Label3 As VBLibrary.VB6Label
    Public WithEvents tvTabSal As VBLibrary.VB6TreeView
End Class
