Imports VBLibrary

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class f76VTLinhaIndividual
#Region "Windows Form Designer generated code "
   <DebuggerNonUserCode()> _
	Public Sub New()
      MyBase.New()
      'This call is required by the Windows Form Designer.
      InitializeComponents()
   End Sub
   <DebuggerNonUserCode()> _
   Protected Overrides Sub InitializeComponents()
      Me.ObjectIsInitializing = True
      InitializeComponent()
      Me.ObjectIsInitializing = False
   End Sub
   'Form overrides dispose to clean up the component list.
   <DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
      Try
         If disposing Then
            If Not components Is Nothing Then
               components.Dispose()
            End If
         End If
      Finally
         MyBase.Dispose(disposing)
      End Try
   End Sub
   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer
   Public WithEvents Picture1 As VB6PictureBox
   Public WithEvents Label3 As VB6Label
   Public WithEvents Label4 As VB6Label
   Public WithEvents frDiasFixo As VB6Frame
   Public WithEvents cmdSalva As VB6CommandButton
   Public WithEvents txDVlTransp As VB6TextBox
   Public WithEvents Label1 As VB6Label
   Public WithEvents CRMATR1 As CRSelMat80.CRMATR
   Public WithEvents grCot As VB6MSFlexGrid
   Public WithEvents CRTBAR1 As CRToolBar80.CRTBAR
    'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(f76VTLinhaIndividual))
        Me.Picture1 = New VB6PictureBox()
        Me.Label3 = New VB6Label()
        Me.Label4 = New VB6Label()
        Me.frDiasFixo = New VB6Frame()
        Me.cmdSalva = New VB6CommandButton()
        Me.txDVlTransp = New VB6TextBox()
        Me.Label1 = New VB6Label()
        Me.CRMATR1 = New CRSelMat80.CRMATR()
        Me.grCot = New VB6MSFlexGrid()
        Me.CRTBAR1 = New CRToolBar80.CRTBAR()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Picture1.SuspendLayout()
        Me.frDiasFixo.SuspendLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picture1
        '
        Me.Picture1.AutoRedraw = True
        Me.Picture1.AutoSize = True
        Me.Picture1.BackColor = System.Drawing.SystemColors.Window
        Me.Picture1.BorderStyle = VB6BorderStyleConstants.FixedSingle
        Me.Picture1.Controls.Add(Me.Label3)
        Me.Picture1.Controls.Add(Me.Label4)
        Me.Picture1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Picture1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Picture1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Picture1.Location = New System.Drawing.Point(0, 0)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(741, 49)
        Me.Picture1.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Linhas por Pessoa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Cadastro de  linhas por pessoa."
        '
        'frDiasFixo
        '
        Me.frDiasFixo.BackColor = System.Drawing.SystemColors.Control
        Me.frDiasFixo.Controls.Add(Me.cmdSalva)
        Me.frDiasFixo.Controls.Add(Me.txDVlTransp)
        Me.frDiasFixo.Controls.Add(Me.Label1)
        Me.frDiasFixo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frDiasFixo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frDiasFixo.Location = New System.Drawing.Point(8, 376)
        Me.frDiasFixo.Name = "frDiasFixo"
        Me.frDiasFixo.Size = New System.Drawing.Size(341, 61)
        Me.frDiasFixo.TabIndex = 2
        Me.frDiasFixo.TabStop = False
        Me.frDiasFixo.Text = "Número Fixo de dias de VT"
        '
        'cmdSalva
        '
        Me.cmdSalva.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSalva.Enabled = False
        Me.cmdSalva.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSalva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSalva.Location = New System.Drawing.Point(253, 27)
        Me.cmdSalva.Name = "cmdSalva"
        Me.cmdSalva.Size = New System.Drawing.Size(73, 22)
        Me.cmdSalva.TabIndex = 4
        Me.cmdSalva.Text = "&Salva"
        Me.cmdSalva.UseVisualStyleBackColor = False
        '
        'txDVlTransp
        '
        Me.txDVlTransp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txDVlTransp.Location = New System.Drawing.Point(208, 28)
        Me.txDVlTransp.MaxLength = 2
        Me.txDVlTransp.Multiline = True
        Me.txDVlTransp.Name = "txDVlTransp"
        Me.txDVlTransp.Size = New System.Drawing.Size(40, 19)
        Me.txDVlTransp.TabIndex = 3
        Me.txDVlTransp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.BackStyle = VB6BackStyleConstants.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(191, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Número fixo de VT consumidos no mês"
        '
        'CRMATR1
        '
        Me.CRMATR1.AutoRedraw = True
        Me.CRMATR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRMATR1.BackStyle = VB6BackStyleConstants.Transparent
        Me.CRMATR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRMATR1.Location = New System.Drawing.Point(4, 88)
        Me.CRMATR1.MaximumSize = New System.Drawing.Size(694, 98)
        Me.CRMATR1.MinimumSize = New System.Drawing.Size(414, 76)
        Me.CRMATR1.Name = "CRMATR1"
        Me.CRMATR1.ScaleMode = VBRUN.ScaleModeConstants.vbPixels
        Me.CRMATR1.Size = New System.Drawing.Size(694, 76)
        Me.CRMATR1.TabIndex = 1
        '
        'grCot
        '
        Me.grCot.AllowBigSelection = False
        Me.grCot.AllowUserResizing = MSFlexGridLib.AllowUserResizeSettings.flexResizeColumns
        Me.grCot.Appearance = MSFlexGridLib.AppearanceSettings.flexFlat
        Me.grCot.BackColor = System.Drawing.Color.White
        Me.grCot.BackColorBkg = System.Drawing.Color.Empty
        Me.grCot.BackColorFixed = System.Drawing.Color.Empty
        Me.grCot.BackColorSel = System.Drawing.Color.Empty
        Me.grCot.BorderStyle = MSFlexGridLib.BorderStyleSettings.flexBorderNone
        Me.grCot.FixedCols = 0
        Me.grCot.FocusRect = MSFlexGridLib.FocusRectSettings.flexFocusNone
        Me.grCot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grCot.ForeColorFixed = System.Drawing.Color.Empty
        Me.grCot.ForeColorSel = System.Drawing.Color.Empty
        Me.grCot.FormatString = Nothing
        Me.grCot.GridColor = System.Drawing.Color.Empty
        Me.grCot.GridColorFixed = System.Drawing.Color.Empty
        Me.grCot.GridLines = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLinesFixed = MSFlexGridLib.GridLineSettings.flexGridNone
        Me.grCot.GridLineWidth = CType(0, Short)
        Me.grCot.HighLight = MSFlexGridLib.HighLightSettings.flexHighlightNever
        Me.grCot.Location = New System.Drawing.Point(8, 168)
        Me.grCot.Name = "grCot"
        Me.grCot.Redraw = False
        Me.grCot.ScrollBars = MSFlexGridLib.ScrollBarsSettings.flexScrollBarVertical
        Me.grCot.SelectionMode = MSFlexGridLib.SelectionModeSettings.flexSelectionByRow
        Me.grCot.Size = New System.Drawing.Size(727, 201)
        Me.grCot.TabIndex = 0
        '
        'CRTBAR1
        '
        Me.CRTBAR1.Align = VBRUN.AlignConstants.vbAlignTop
        Me.CRTBAR1.AutoRedraw = True
        Me.CRTBAR1.BackColor = System.Drawing.SystemColors.Control
        Me.CRTBAR1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CRTBAR1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CRTBAR1.Location = New System.Drawing.Point(0, 49)
        Me.CRTBAR1.Name = "CRTBAR1"
        Me.CRTBAR1.Size = New System.Drawing.Size(741, 39)
        Me.CRTBAR1.TabIndex = 9
        '
        'f76VTLinhaIndividual
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = VBRUN.FormBorderStyleConstants.vbFixedSingle
        Me.ClientSize = New System.Drawing.Size(741, 445)
        Me.Controls.Add(Me.CRTBAR1)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.frDiasFixo)
        Me.Controls.Add(Me.CRMATR1)
        Me.Controls.Add(Me.grCot)
        Me.HelpContextID = 30302000
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(191, 161)
        Me.MaxButton = False
        Me.MDIChild = True
        Me.Name = "f76VTLinhaIndividual"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Linhas por Pessoa"
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Picture1.ResumeLayout(False)
        Me.Picture1.PerformLayout()
        Me.frDiasFixo.ResumeLayout(False)
        Me.frDiasFixo.PerformLayout()
        CType(Me.CRMATR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grCot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CRTBAR1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
