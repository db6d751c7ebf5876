<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class f76Grupos
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponents()
	End Sub
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub InitializeComponents()
		MyBase.ObjectIsInitializing = True
		InitializeComponent()
		MyBase.ObjectIsInitializing = False
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
	Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
	Public WithEvents Picture1 As VBLibrary.VB6PictureBox
	Public WithEvents Label4 As VBLibrary.VB6Label
	Public WithEvents Label3 As VBLibrary.VB6Label
	Public WithEvents frEdicao As VBLibrary.VB6Frame
	Public WithEvents cmdCargos As VBLibrary.VB6CommandButton
	Public WithEvents cmdClasses As VBLibrary.VB6CommandButton
	Public WithEvents txDenom As VBLibrary.VB6TextBox
	Public WithEvents txCodGrupo As VBLibrary.VB6TextBox
	Public WithEvents Label2 As VBLibrary.VB6Label
	Public WithEvents Label1 As VBLibrary.VB6Label
	Public WithEvents grGrade As VBLibrary.VB6MSFlexGrid
	'NOTE: The following procedure is required by the Visual Basic Form Designer
	'It can be modified using the Visual Basic Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PelmeRa.f76Grupos))
		Me.CRTBAR1 = New CRToolBar80.CRTBAR
		Me.Picture1 = New VBLibrary.VB6PictureBox
		Me.Label3 = New VBLibrary.VB6Label
		Me.Label4 = New VBLibrary.VB6Label
		Me.frEdicao = New VBLibrary.VB6Frame
		Me.cmdCargos = New VBLibrary.VB6CommandButton
		Me.cmdClasses = New VBLibrary.VB6CommandButton
		Me.txDenom = New VBLibrary.VB6TextBox
		Me.txCodGrupo = New VBLibrary.VB6TextBox
		Me.Label2 = New VBLibrary.VB6Label
		Me.Label1 = New VBLibrary.VB6Label
		Me.grGrade = New VBLibrary.VB6MSFlexGrid
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Picture1.SuspendLayout()
		Me.frEdicao.SuspendLayout()
		CType(Me.grGrade, System.ComponentModel.ISupportInitialize).BeginInit()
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
		Me.CRTBAR1.Size = New System.Drawing.Size(525, 39)
		Me.CRTBAR1.TabIndex = 11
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
		Me.Picture1.Size = New System.Drawing.Size(525, 49)
		Me.Picture1.TabIndex = 7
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
		Me.Label3.Size = New System.Drawing.Size(128, 13)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Grupos de Atividades"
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
		Me.Label4.Size = New System.Drawing.Size(247, 13)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "Grupos de Atividades para grupamento dos Cargos"
		'
		'frEdicao
		'
		Me.frEdicao.BackColor = System.Drawing.SystemColors.Control
		Me.frEdicao.Controls.Add(Me.cmdCargos)
		Me.frEdicao.Controls.Add(Me.cmdClasses)
		Me.frEdicao.Controls.Add(Me.txDenom)
		Me.frEdicao.Controls.Add(Me.txCodGrupo)
		Me.frEdicao.Controls.Add(Me.Label2)
		Me.frEdicao.Controls.Add(Me.Label1)
		Me.frEdicao.Enabled = False
		Me.frEdicao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frEdicao.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frEdicao.Location = New System.Drawing.Point(4, 304)
		Me.frEdicao.Name = "frEdicao"
		Me.frEdicao.Size = New System.Drawing.Size(513, 113)
		Me.frEdicao.TabIndex = 3
		Me.frEdicao.TabStop = False
		Me.frEdicao.Text = "<>"
		'
		'cmdCargos
		'
		Me.cmdCargos.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCargos.Enabled = False
		Me.cmdCargos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCargos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCargos.Location = New System.Drawing.Point(392, 84)
		Me.cmdCargos.Name = "cmdCargos"
		Me.cmdCargos.Size = New System.Drawing.Size(113, 23)
		Me.cmdCargos.TabIndex = 10
		Me.cmdCargos.Text = "C&argos do Grupo"
		Me.cmdCargos.UseVisualStyleBackColor = False
		'
		'cmdClasses
		'
		Me.cmdClasses.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClasses.Enabled = False
		Me.cmdClasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClasses.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClasses.Location = New System.Drawing.Point(273, 84)
		Me.cmdClasses.Name = "cmdClasses"
		Me.cmdClasses.Size = New System.Drawing.Size(116, 23)
		Me.cmdClasses.TabIndex = 6
		Me.cmdClasses.Text = "&Classes do Grupo"
		Me.cmdClasses.UseVisualStyleBackColor = False
		'
		'txDenom
		'
		Me.txDenom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txDenom.Location = New System.Drawing.Point(112, 56)
		Me.txDenom.MaxLength = 70
		Me.txDenom.Name = "txDenom"
		Me.txDenom.Size = New System.Drawing.Size(393, 20)
		Me.txDenom.TabIndex = 1
		'
		'txCodGrupo
		'
		Me.txCodGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txCodGrupo.Location = New System.Drawing.Point(112, 24)
		Me.txCodGrupo.MaxLength = 8
		Me.txCodGrupo.Name = "txCodGrupo"
		Me.txCodGrupo.Size = New System.Drawing.Size(77, 20)
		Me.txCodGrupo.TabIndex = 0
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(35, 59)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(73, 13)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "Denominação"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(20, 27)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(87, 13)
		Me.Label1.TabIndex = 4
		Me.Label1.Text = "Código do Grupo"
		'
		'grGrade
		'
		Me.grGrade.AllowBigSelection = False
		Me.grGrade.AllowUserResizing = VBLibrary.MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
		Me.grGrade.Appearance = VBLibrary.MSFlexGridLib.AppearanceSettings.flexFlat
		Me.grGrade.BackColorBkg = System.Drawing.Color.Empty
		Me.grGrade.BackColorFixed = System.Drawing.Color.Empty
		Me.grGrade.BackColorSel = System.Drawing.Color.Empty
		Me.grGrade.BorderStyle = VBLibrary.MSFlexGridLib.BorderStyleSettings.flexBorderNone
		Me.grGrade.FixedCols = 0
		Me.grGrade.FocusRect = VBLibrary.MSFlexGridLib.FocusRectSettings.flexFocusNone
		Me.grGrade.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grGrade.ForeColorFixed = System.Drawing.Color.Empty
		Me.grGrade.ForeColorSel = System.Drawing.Color.Red
		Me.grGrade.FormatString = Nothing
		Me.grGrade.GridColor = System.Drawing.Color.Empty
		Me.grGrade.GridColorFixed = System.Drawing.Color.Empty
		Me.grGrade.GridLines = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grGrade.GridLinesFixed = VBLibrary.MSFlexGridLib.GridLineSettings.flexGridNone
		Me.grGrade.GridLineWidth = 0
		Me.grGrade.HighLight = VBLibrary.MSFlexGridLib.HighLightSettings.flexHighlightNever
		Me.grGrade.Location = New System.Drawing.Point(4, 96)
		Me.grGrade.Name = "grGrade"
		Me.grGrade.Redraw = False
		Me.grGrade.ScrollBars = VBLibrary.MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
		Me.grGrade.SelectionMode = VBLibrary.MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
		Me.grGrade.Size = New System.Drawing.Size(517, 205)
		Me.grGrade.TabIndex = 2
		'
		'f76Grupos
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.AutoSize = True
		Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
		Me.BorderStyle = VBLibrary.VBRUN.FormBorderStyleConstants.vbFixedSingle
		Me.ClientSize = New System.Drawing.Size(525, 426)
		Me.Controls.Add(Me.CRTBAR1)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.frEdicao)
		Me.Controls.Add(Me.grGrade)
		Me.HelpContextID = 30101000
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(0, 4)
		Me.MaxButton = False
		Me.MDIChild = True
		Me.MinButton = False
		Me.MinimizeBox = False
		Me.Name = "f76Grupos"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Cadastros"
		CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Picture1.ResumeLayout(False)
		Me.Picture1.PerformLayout()
		Me.frEdicao.ResumeLayout(False)
		Me.frEdicao.PerformLayout()
		CType(Me.grGrade, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
