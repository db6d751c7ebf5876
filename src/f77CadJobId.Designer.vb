<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f77CadJobId
	Inherits VBLibrary.VB6Form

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

	Private components As System.ComponentModel.IContainer

	Public WithEvents PL1 As CRPLst80.PL
	Public WithEvents fraJobId As VBLibrary.VB6Frame
	Public WithEvents txDenominacao As VBLibrary.VB6TextBox
	Public WithEvents txDescricao As VBLibrary.VB6TextBox
	Public WithEvents txCodigoJobId As VBLibrary.VB6TextBox
	Public WithEvents chkExtraHourControl As VBLibrary.VB6CheckBox
	Public WithEvents Label10 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents grFilial As VBLibrary.VB6MSFlexGrid
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label20 As VBLibrary.VB6Label
	Public WithEvents Label17 As VBLibrary.VB6Label
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f77CadJobId))
		Me.PL1 = New CRPLst80.PL()
		Me.fraJobId = New VBLibrary.VB6Frame()
		Me.txDenominacao = New VBLibrary.VB6TextBox()
		Me.txDescricao = New VBLibrary.VB6TextBox()
		Me.txCodigoJobId = New VBLibrary.VB6TextBox()
		Me.chkExtraHourControl = New VBLibrary.VB6CheckBox()
		Me.Label10 = New VBLibrary.VB6Label()
		Me.Label1 = New VBLibrary.VB6Label()
		Me.Label3 = New VBLibrary.VB6Label()
		Me.grFilial = New VBLibrary.VB6MSFlexGrid()
		Me.Picture1 = New VBLibrary.VB6PictureBox()
		Me.Label20 = New VBLibrary.VB6Label()
		Me.Label17 = New VBLibrary.VB6Label()
		Me.CRTBAR1 = New CRToolBar80.CRTBAR()
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraJobId.SuspendLayout()
		CType(Me.grFilial, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'PL1
		'
		Me.PL1.AutoRedraw = True
		Me.PL1.BackColor = System.Drawing.SystemColors.Control
		Me.PL1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.PL1.InvisibleAtRuntime = True
		Me.PL1.KeyPreview = True
		Me.PL1.Location = New System.Drawing.Point(500, 72)
		Me.PL1.Name = "PL1"
		Me.PL1.Size = New System.Drawing.Size(22, 22)
		Me.PL1.TabIndex = 0
		'
		'fraJobId
		'
		Me.fraJobId.BackColor = System.Drawing.SystemColors.Control
		Me.fraJobId.Controls.Add(Me.txDenominacao)
		Me.fraJobId.Controls.Add(Me.txDescricao)
		Me.fraJobId.Controls.Add(Me.PL1)
		Me.fraJobId.Controls.Add(Me.txCodigoJobId)
		Me.fraJobId.Controls.Add(Me.chkExtraHourControl)
		Me.fraJobId.Controls.Add(Me.Label10)
		Me.fraJobId.Controls.Add(Me.Label1)
		Me.fraJobId.Controls.Add(Me.Label3)
		Me.fraJobId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraJobId.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraJobId.Location = New System.Drawing.Point(8, 344)
		Me.fraJobId.Name = "fraJobId"
		Me.fraJobId.Size = New System.Drawing.Size(541, 185)
		Me.fraJobId.TabIndex = 9
		Me.fraJobId.TabStop = False
		'
		'txDenominacao
		'
		Me.txDenominacao.Enabled = False
		Me.txDenominacao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenominacao.Location = New System.Drawing.Point(81, 46)
		Me.txDenominacao.MaxLength = 70
		Me.txDenominacao.Name = "txDenominacao"
		Me.txDenominacao.Size = New System.Drawing.Size(451, 20)
		Me.txDenominacao.TabIndex = 2
		Me.txDenominacao.Text = " "
		'
		'txDescricao
		'
		Me.txDescricao.Enabled = False
		Me.txDescricao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDescricao.Location = New System.Drawing.Point(6, 90)
		Me.txDescricao.MaxLength = 1490
		Me.txDescricao.Multiline = True
		Me.txDescricao.Name = "txDescricao"
		Me.txDescricao.ScrollBars = VBLibrary.VBRUN.ScrollBarConstants.vbVertical
		Me.txDescricao.Size = New System.Drawing.Size(527, 89)
		Me.txDescricao.TabIndex = 3
		Me.txDescricao.Text = " "
		'
		'txCodigoJobId
		'
		Me.txCodigoJobId.Enabled = False
		Me.txCodigoJobId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodigoJobId.Location = New System.Drawing.Point(81, 19)
		Me.txCodigoJobId.MaxLength = 4
		Me.txCodigoJobId.Multiline = True
		Me.txCodigoJobId.Name = "txCodigoJobId"
		Me.txCodigoJobId.Size = New System.Drawing.Size(51, 19)
		Me.txCodigoJobId.TabIndex = 0
		Me.txCodigoJobId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'chkExtraHourControl
		'
		Me.chkExtraHourControl.BackColor = System.Drawing.SystemColors.Control
		Me.chkExtraHourControl.Enabled = False
		Me.chkExtraHourControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkExtraHourControl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkExtraHourControl.Location = New System.Drawing.Point(142, 18)
		Me.chkExtraHourControl.Name = "chkExtraHourControl"
		Me.chkExtraHourControl.Size = New System.Drawing.Size(177, 21)
		Me.chkExtraHourControl.TabIndex = 1
		Me.chkExtraHourControl.Text = "Extra Hour Control"
		Me.chkExtraHourControl.UseVisualStyleBackColor = False
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(5, 49)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(73, 13)
		Me.Label10.TabIndex = 12
		Me.Label10.Text = "Denominação"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(4, 22)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(74, 13)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Código Job ID"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(3, 74)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(55, 13)
		Me.Label3.TabIndex = 10
		Me.Label3.Text = "Descrição"
		'
		'grFilial
		'
		Me.grFilial.AllowBigSelection = False
		Me.grFilial.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
		Me.grFilial.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
		Me.grFilial.BackColorBkg = System.Drawing.Color.Empty
		Me.grFilial.BackColorFixed = System.Drawing.Color.Empty
		Me.grFilial.BackColorSel = System.Drawing.Color.Empty
		Me.grFilial.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
		Me.grFilial.Cols = 3
		Me.grFilial.FixedCols = 0
		Me.grFilial.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
		Me.grFilial.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grFilial.ForeColorFixed = System.Drawing.Color.Empty
		Me.grFilial.ForeColorSel = System.Drawing.Color.Red
		Me.grFilial.FormatString = Nothing
		Me.grFilial.GridColor = System.Drawing.Color.Empty
		Me.grFilial.GridColorFixed = System.Drawing.Color.Empty
		Me.grFilial.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grFilial.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grFilial.GridLineWidth = CType(0, Short)
		Me.grFilial.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.grFilial.Location = New System.Drawing.Point(8, 92)
		Me.grFilial.Name = "grFilial"
		Me.grFilial.Redraw = False
		Me.grFilial.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
		Me.grFilial.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.grFilial.Size = New System.Drawing.Size(541, 249)
		Me.grFilial.TabIndex = 8
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.SystemColors.Window
		Me.Picture1.BorderStyle = VBLibrary.VB6BorderStyleConstants.vbFixedSingle
		Me.Picture1.Controls.Add(Me.Label20)
		Me.Picture1.Controls.Add(Me.Label17)
		Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Picture1.Location = New System.Drawing.Point(0, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.Size = New System.Drawing.Size(556, 49)
		Me.Picture1.TabIndex = 5
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(8, 4)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(44, 13)
		Me.Label20.TabIndex = 7
		Me.Label20.Text = "Job ID"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.BackStyle = VBLibrary.VB6BackStyleConstants.vbTransparent
		Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(32, 24)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(222, 13)
		Me.Label17.TabIndex = 6
		Me.Label17.Text = "Cadastro de Job ID a ser vinculado ao Cargo."
		'
		'CRTBAR1
		'
		Me.CRTBAR1.Align = VBLibrary.VBRUN.AlignConstants.vbAlignTop
		Me.CRTBAR1.AutoRedraw = True
		Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
		Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
		Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
		Me.CRTBAR1.Name = "CRTBAR1"
		Me.CRTBAR1.Size = New System.Drawing.Size(556, 39)
		Me.CRTBAR1.TabIndex = 4
		'
		'f77CadJobId
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(556, 536)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.fraJobId)
		Me.Controls.Add(Me.grFilial)
		Me.HelpContextID = 10104100
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(54, 73)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.Name = "f77CadJobId"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Tag = "1104000"
		Me.Text = "Cadastros"
		CType(Me.PL1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraJobId.ResumeLayout(False)
		Me.fraJobId.PerformLayout()
		CType(Me.grFilial, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
End Class
