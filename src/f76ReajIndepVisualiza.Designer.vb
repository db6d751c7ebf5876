<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76ReajIndepVisualiza
#Region "Windows Form Designer generated code "
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Frame3 As VBLibrary.VB6Frame
	Public WithEvents chkOrdCargo As VBLibrary.VB6CheckBox
	Public WithEvents Frame2 As VBLibrary.VB6Frame
	Public WithEvents opOrdem_001 As VBLibrary.VB6OptionButton
	Public WithEvents opOrdem_000 As VBLibrary.VB6OptionButton
    Public opOrdem As VBLibrary.VB6ControlArray(Of VBLibrary.VB6OptionButton)
	Public WithEvents Frame1 As VBLibrary.VB6Frame
	Public WithEvents txCdIdent As VBLibrary.VB6TextBox
	Public WithEvents txDescr As VBLibrary.VB6TextBox
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label5 As VBLibrary.VB6Label
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents frEdicao As VBLibrary.VB6Frame
	Public WithEvents txVariacao As VBLibrary.VB6TextBox
	Public WithEvents txValor As VBLibrary.VB6TextBox
    Public WithEvents txNome As VBLibrary.VB6TextBox
    Public WithEvents txMatric As VBLibrary.VB6TextBox
    Public WithEvents Label6 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents Label2 As VBLibrary.VB6Label
    Public WithEvents Label1 As VBLibrary.VB6Label
    Public WithEvents grDiss As VBLibrary.VB6MSFlexGrid
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76ReajIndepVisualiza))
        Me.Frame3 = New VBLibrary.VB6Frame
        Me.chkOrdCargo = New VBLibrary.VB6CheckBox
        Me.Frame2 = New VBLibrary.VB6Frame
        Me.opOrdem_001 = New VBLibrary.VB6OptionButton
        Me.opOrdem_000 = New VBLibrary.VB6OptionButton
        Me.Frame1 = New VBLibrary.VB6Frame
        Me.txCdIdent = New VBLibrary.VB6TextBox
        Me.txDescr = New VBLibrary.VB6TextBox
        Me.CRTBAR1 = New CRToolBar80.CRTBAR
        Me.Picture1 = New VBLibrary.VB6PictureBox
        Me.Label5 = New VBLibrary.VB6Label
        Me.Label4 = New VBLibrary.VB6Label
        Me.frEdicao = New VBLibrary.VB6Frame
        Me.txVariacao = New VBLibrary.VB6TextBox
        Me.txValor = New VBLibrary.VB6TextBox
        Me.txNome = New VBLibrary.VB6TextBox
        Me.txMatric = New VBLibrary.VB6TextBox
        Me.Label6 = New VBLibrary.VB6Label
        Me.Label3 = New VBLibrary.VB6Label
        Me.Label2 = New VBLibrary.VB6Label
        Me.Label1 = New VBLibrary.VB6Label
        Me.grDiss = New VBLibrary.VB6MSFlexGrid
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.frEdicao.SuspendLayout()
        CType(Me.grDiss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.chkOrdCargo)
        Me.Frame3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(605, 92)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Size = New System.Drawing.Size(126, 41)
        Me.Frame3.TabIndex = 20
        Me.Frame3.TabStop = False
        '
        'chkOrdCargo
        '
        Me.chkOrdCargo.BackColor = System.Drawing.SystemColors.Control
        Me.chkOrdCargo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOrdCargo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkOrdCargo.Location = New System.Drawing.Point(8, 20)
        Me.chkOrdCargo.Name = "chkOrdCargo"
        Me.chkOrdCargo.Size = New System.Drawing.Size(113, 18)
        Me.chkOrdCargo.TabIndex = 21
        Me.chkOrdCargo.Text = "Ordena por Cargo"
        Me.chkOrdCargo.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.opOrdem_001)
        Me.Frame2.Controls.Add(Me.opOrdem_000)
        Me.Frame2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(439, 92)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(162, 41)
        Me.Frame2.TabIndex = 17
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Ordem"
        '
        'opOrdem_001
        '
        Me.opOrdem_001.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_001.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_001.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_001.Location = New System.Drawing.Point(84, 20)
        Me.opOrdem_001.Name = "opOrdem_001"
        Me.opOrdem_001.Size = New System.Drawing.Size(75, 17)
        Me.opOrdem_001.TabIndex = 19
        Me.opOrdem_001.TabStop = True
        Me.opOrdem_001.Text = "Matrícula"
        Me.opOrdem_001.UseVisualStyleBackColor = False
        '
        'opOrdem_000
        '
        Me.opOrdem_000.BackColor = System.Drawing.SystemColors.Control
        Me.opOrdem_000.Checked = True
        Me.opOrdem_000.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.opOrdem_000.ForeColor = System.Drawing.SystemColors.ControlText
        Me.opOrdem_000.Location = New System.Drawing.Point(8, 20)
        Me.opOrdem_000.Name = "opOrdem_000"
        Me.opOrdem_000.Size = New System.Drawing.Size(75, 17)
        Me.opOrdem_000.TabIndex = 18
        Me.opOrdem_000.TabStop = True
        Me.opOrdem_000.Text = "Alfabética"
        Me.opOrdem_000.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txCdIdent)
        Me.Frame1.Controls.Add(Me.txDescr)
        Me.Frame1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(8, 92)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Size = New System.Drawing.Size(426, 41)
        Me.Frame1.TabIndex = 14
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Identificação do Reajuste"
        '
        'txCdIdent
        '
        Me.txCdIdent.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txCdIdent.Location = New System.Drawing.Point(8, 16)
        Me.txCdIdent.MaxLength = 10
        Me.txCdIdent.Name = "txCdIdent"
        Me.txCdIdent.Size = New System.Drawing.Size(81, 20)
        Me.txCdIdent.TabIndex = 16
        '
        'txDescr
        '
        Me.txDescr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDescr.Location = New System.Drawing.Point(92, 16)
        Me.txDescr.MaxLength = 50
        Me.txDescr.Name = "txDescr"
        Me.txDescr.Size = New System.Drawing.Size(329, 20)
        Me.txDescr.TabIndex = 15
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(740, 39)
        Me.CRTBAR1.TabIndex = 13
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
        Me.Picture1.Controls.Add(Me.Label5)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(740, 49)
        Me.Picture1.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(8, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(232, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Visualização de Reajuste Independente"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(316, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Exibe o LOG de reajuste independente e permite editar os valores"
        '
        'frEdicao
        '
        Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
        Me.frEdicao.Controls.Add(Me.txVariacao)
        Me.frEdicao.Controls.Add(Me.txValor)
        Me.frEdicao.Controls.Add(Me.txNome)
        Me.frEdicao.Controls.Add(Me.txMatric)
        Me.frEdicao.Controls.Add(Me.Label6)
        Me.frEdicao.Controls.Add(Me.Label3)
        Me.frEdicao.Controls.Add(Me.Label2)
        Me.frEdicao.Controls.Add(Me.Label1)
        Me.frEdicao.Enabled = False
        Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frEdicao.Location = New System.Drawing.Point(9, 384)
        Me.frEdicao.Name = "frEdicao"
        Me.frEdicao.Size = New System.Drawing.Size(723, 65)
        Me.frEdicao.TabIndex = 3
        Me.frEdicao.TabStop = False
        '
        'txVariacao
        '
        Me.txVariacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txVariacao.Location = New System.Drawing.Point(632, 28)
        Me.txVariacao.MaxLength = 8
        Me.txVariacao.Multiline = True
        Me.txVariacao.Name = "txVariacao"
        Me.txVariacao.Size = New System.Drawing.Size(77, 19)
        Me.txVariacao.TabIndex = 1
        Me.txVariacao.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txValor
        '
        Me.txValor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txValor.Location = New System.Drawing.Point(524, 28)
        Me.txValor.MaxLength = 12
        Me.txValor.Multiline = True
        Me.txValor.Name = "txValor"
        Me.txValor.Size = New System.Drawing.Size(93, 19)
        Me.txValor.TabIndex = 0
        Me.txValor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txNome
        '
        Me.txNome.Enabled = False
        Me.txNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txNome.Location = New System.Drawing.Point(104, 28)
        Me.txNome.Name = "txNome"
        Me.txNome.Size = New System.Drawing.Size(405, 20)
        Me.txNome.TabIndex = 6
        '
        'txMatric
        '
        Me.txMatric.Enabled = False
        Me.txMatric.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txMatric.Location = New System.Drawing.Point(12, 28)
        Me.txMatric.Name = "txMatric"
        Me.txMatric.Size = New System.Drawing.Size(81, 20)
        Me.txMatric.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(629, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Variação(%)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(521, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Valor Salário"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(101, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Nome"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Matrícula"
        '
        'grDiss
        '
        Me.grDiss.AllowBigSelection = False
        Me.grDiss.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grDiss.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grDiss.BackColor = System.Drawing.Color.White
        Me.grDiss.BackColorBkg = System.Drawing.Color.Empty
        Me.grDiss.BackColorFixed = System.Drawing.Color.Empty
        Me.grDiss.BackColorSel = System.Drawing.Color.Empty
        Me.grDiss.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grDiss.Cols = 5
        Me.grDiss.FixedCols = 0
        Me.grDiss.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grDiss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grDiss.ForeColorFixed = System.Drawing.Color.Empty
        Me.grDiss.ForeColorSel = System.Drawing.Color.Red
        Me.grDiss.FormatString = Nothing
        Me.grDiss.GridColor = System.Drawing.Color.Empty
        Me.grDiss.GridColorFixed = System.Drawing.Color.Empty
        Me.grDiss.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grDiss.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grDiss.GridLineWidth = CType(0, Short)
        Me.grDiss.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grDiss.Location = New System.Drawing.Point(8, 140)
        Me.grDiss.Name = "grDiss"
        Me.grDiss.Redraw = False
        Me.grDiss.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grDiss.Size = New System.Drawing.Size(724, 237)
        Me.grDiss.TabIndex = 2
        '
        'f76ReajIndepVisualiza
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(740, 456)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.frEdicao)
        Me.Controls.Add(Me.grDiss)
        Me.HelpContextID = 30203110
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 62)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.MinButton = False
        Me.MinimizeBox = False
        Me.Name = "f76ReajIndepVisualiza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Reajustes"
        Me.Frame3.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.frEdicao.ResumeLayout(False)
        Me.frEdicao.PerformLayout()
        CType(Me.grDiss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
